namespace LanraDex
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The managed face of the __SMTP source interface. ComEventInterface names
    /// __SMTP_EventProvider, which turns each add and remove into an advise or unadvise on the
    /// component's connection point.
    /// </summary>
    [ComEventInterface(typeof(__SMTP), typeof(__SMTP_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __SMTP_Event
    {
        void add_MessageSaved(__SMTP_MessageSavedEventHandler handler);
        void remove_MessageSaved(__SMTP_MessageSavedEventHandler handler);
        void add_ErrorSMTP(__SMTP_ErrorSMTPEventHandler handler);
        void remove_ErrorSMTP(__SMTP_ErrorSMTPEventHandler handler);
        void add_StatusChanged(__SMTP_StatusChangedEventHandler handler);
        void remove_StatusChanged(__SMTP_StatusChangedEventHandler handler);
        void add_CloseSMTP(__SMTP_CloseSMTPEventHandler handler);
        void remove_CloseSMTP(__SMTP_CloseSMTPEventHandler handler);
        void add_SendSMTP(__SMTP_SendSMTPEventHandler handler);
        void remove_SendSMTP(__SMTP_SendSMTPEventHandler handler);
        void add_ConnectSMTP(__SMTP_ConnectSMTPEventHandler handler);
        void remove_ConnectSMTP(__SMTP_ConnectSMTPEventHandler handler);
    }
}
