/*
 * Integer options for the Notification property; the default, 0, is NotificationNone.
 */
namespace LanraDex
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("BDD52DE2-DAE6-4EF9-883C-7D9305AF19A7")]
    public enum notification_type
    {
        NotificationDelivery = 1,
        /// <summary>
        /// Numerically equal to NotificationDelivery | NotificationRead.
        /// </summary>
        NotificationDeliveryAndRead = 3,
        NotificationNone = 0,
        NotificationRead = 2
    }
}
