namespace LanraDex
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface: the session's properties and methods from SMTP___v0 and its events
    /// through __SMTP_Event. CoClass names SMTPClass as the class behind it.
    /// </summary>
    [ComImport, Guid("6EE37D63-FD62-47F5-934F-34201D4F9FA8"), CoClass(typeof(SMTPClass))]
    public interface SMTP : SMTP___v0, __SMTP_Event
    {
    }
}
