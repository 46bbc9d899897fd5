/*
 * A two-value enum whose zero, and therefore default, member is encBase64.
 */
namespace LanraDex
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("6FD5170E-C8AE-4FD8-88B7-07D5790ABCA3")]
    public enum encoding_type
    {
        enc7Bit = 1,
        encBase64 = 0
    }
}
