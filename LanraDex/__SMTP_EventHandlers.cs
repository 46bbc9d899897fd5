/*
 * Declares one delegate for each __SMTP method, with matching parameters and marshaling
 * attributes; ComVisible(false) keeps the delegates out of COM exposure.
 */
namespace LanraDex
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __SMTP_CloseSMTPEventHandler();

    [ComVisible(false)]
    public delegate void __SMTP_ConnectSMTPEventHandler();

    /// <summary>
    /// The only delegate with a ref parameter, so a handler can replace the description text.
    /// </summary>
    [ComVisible(false)]
    public delegate void __SMTP_ErrorSMTPEventHandler([In] short Number, [MarshalAs(UnmanagedType.BStr), In, Out] ref string Description);

    [ComVisible(false)]
    public delegate void __SMTP_MessageSavedEventHandler();

    [ComVisible(false)]
    public delegate void __SMTP_SendSMTPEventHandler();

    [ComVisible(false)]
    public delegate void __SMTP_StatusChangedEventHandler([MarshalAs(UnmanagedType.BStr), In] string Status);
}
