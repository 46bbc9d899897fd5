namespace LanraDex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComSourceInterfaces names __SMTP as the event interface, which is why events arrive through
    /// __SMTP_SinkHelper.
    /// </summary>
    [ComImport, ComSourceInterfaces("LanraDex.__SMTP\x0000\x0000"), ClassInterface((short) 0), Guid("351E822B-F6D4-486E-A684-A91EFE102A6C"), TypeLibType((short) 32)]
    public class SMTPClass : _SMTP, SMTP, __SMTP_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030046)]
        public virtual extern void SendEmail();
        /// <summary>
        /// The file name is marshalled as a BSTR for the COM call.
        /// </summary>
        [DispId(0x60030047), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SaveToEML([In, MarshalAs(UnmanagedType.BStr)] string FILE_NAME);
    }
}
