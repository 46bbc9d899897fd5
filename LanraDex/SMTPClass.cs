/*
 * Exposes an SMTP mail component to managed code through COM interop. No member has a managed
 * body: each is extern with InternalCall and runtime-supplied code, so every call goes to the COM
 * object created from the class's Guid. The properties have no backing fields, so any value set on
 * them lives in the component and is read back from it. Events are attached through add_/remove_
 * pairs whose delegate types match the fields of __SMTP_SinkHelper, which forwards the component's
 * callbacks to them. The _VtblGap members only hold slot positions and are not for callers.
 */
namespace LanraDex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComSourceInterfaces names __SMTP as the event interface, which is why events arrive through
    /// __SMTP_SinkHelper.
    /// </summary>
    [ComImport, ComSourceInterfaces("LanraDex.__SMTP\x0000\x0000"), ClassInterface(ClassInterfaceType.None), Guid("351E822B-F6D4-486E-A684-A91EFE102A6C"), TypeLibType(TypeLibTypeFlags.FControl)]
    public class SMTPClass : _SMTP, SMTP, __SMTP_Event
    {
        /// <summary>
        /// There is no managed body here, so the runtime turns this call into a COM call bound to
        /// the DispId shown. It takes no arguments and returns nothing, so a failure reported by
        /// the component surfaces as an exception from the interop layer rather than as a return
        /// value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030046)]
        public virtual extern void SendEmail();
        /// <summary>
        /// The file name is marshalled as a BSTR for the COM call.
        /// </summary>
        [DispId(0x60030047), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SaveToEML([In, MarshalAs(UnmanagedType.BStr)] string FILE_NAME);
        /// <summary>
        /// A SpecialName _VtblGap member stands for interface slots that have no managed member. It
        /// keeps the members after it at their native positions, so deleting or moving it would
        /// misalign those later calls.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void _VtblGap7_482();
        /// <summary>
        /// A second slot placeholder; it must keep its place among the declarations for the same
        /// layout reason.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void _VtblGap490();
        /// <summary>
        /// The last of the three gap placeholders; the properties and event accessors below are
        /// laid out after the slots it reserves.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void _VtblGap493();
        /// <summary>
        /// Both accessors marshal the VBA.Collection as a COM interface pointer. A value assigned
        /// here must therefore be a COM collection object of that type, not a managed list.
        /// </summary>
        [DispId(0x40030046)]
        public virtual extern VBA.Collection Attachments { [DispId(0x40030046), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; [DispId(0x40030046), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        /// <summary>
        /// Uses the same interface marshalling as Attachments, and both accessors share the
        /// property's DispId.
        /// </summary>
        [DispId(0x40030047)]
        public virtual extern VBA.Collection CustomHeaders { [DispId(0x40030047), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; [DispId(0x40030047), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        /// <summary>
        /// The enum carries no MarshalAs, so it crosses as its underlying integer. An integer cast
        /// to the enum that matches none of its members is still passed on by the managed side.
        /// </summary>
        [DispId(0x68030045)]
        public virtual extern authentication_type AuthenticationType { [DispId(0x68030045), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x68030045), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
        /// <summary>
        /// String properties like this one marshal as BSTR in both directions, and a null managed
        /// string is sent as a null BSTR.
        /// </summary>
        [DispId(0x68030044)]
        public virtual extern string BCC { [DispId(0x68030044), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030044), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Marshalled the same way as BCC, under its own DispId.
        /// </summary>
        [DispId(0x68030043)]
        public virtual extern string CC { [DispId(0x68030043), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030043), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030042)]
        public virtual extern string Charset { [DispId(0x68030042), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030042), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// A free-form string; the managed side does not check its contents against any list of
        /// content types.
        /// </summary>
        [DispId(0x68030041)]
        public virtual extern string ContentType { [DispId(0x68030041), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030041), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030040)]
        public virtual extern string ContentTransferEncoding { [DispId(0x68030040), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030040), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Read and written as a BSTR like the other address properties, with no parsing on the
        /// managed side.
        /// </summary>
        [DispId(0x6803003f)]
        public virtual extern string MailFrom { [DispId(0x6803003f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803003f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// MessageHTML and MessageText are separate properties, each with its own DispId, so
        /// setting one does not touch the other on the managed side.
        /// </summary>
        [DispId(0x6803003e)]
        public virtual extern string MessageHTML { [DispId(0x6803003e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803003e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x6803003d)]
        public virtual extern string MessageSubject { [DispId(0x6803003d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803003d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x6803003c)]
        public virtual extern string MessageText { [DispId(0x6803003c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803003c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Stored in the component like every other property here, and marshalled as an ordinary
        /// BSTR.
        /// </summary>
        [DispId(0x6803003b)]
        public virtual extern string Password { [DispId(0x6803003b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803003b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x6803003a)]
        public virtual extern string POPServer { [DispId(0x6803003a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803003a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// A plain int crosses as a 32-bit value, and the managed side applies no range check. A
        /// value such as 70000 is passed through unchanged.
        /// </summary>
        [DispId(0x68030039)]
        public virtual extern int Port { [DispId(0x68030039), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x68030039), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
        /// <summary>
        /// A bool with no MarshalAs in a COM signature marshals as VARIANT_BOOL, so true is sent as
        /// -1 and false as 0.
        /// </summary>
        [DispId(0x68030038)]
        public virtual extern bool RaiseError { [DispId(0x68030038), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x68030038), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
        [DispId(0x68030037)]
        public virtual extern string SendTo { [DispId(0x68030037), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030037), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030036)]
        public virtual extern string Server { [DispId(0x68030036), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030036), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// This property has a setter as well as a getter, so callers can overwrite the value the
        /// component reports here.
        /// </summary>
        [DispId(0x68030035)]
        public virtual extern string Status { [DispId(0x68030035), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030035), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Another unchecked 32-bit integer; zero or a negative value goes to the component as
        /// given.
        /// </summary>
        [DispId(0x68030034)]
        public virtual extern int Timeout { [DispId(0x68030034), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x68030034), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
        /// <summary>
        /// Exposed as a string rather than a date type, so any formatting or parsing is up to the
        /// caller.
        /// </summary>
        [DispId(0x68030033)]
        public virtual extern string TimeStamp { [DispId(0x68030033), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030033), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030032)]
        public virtual extern string Username { [DispId(0x68030032), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030032), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// This property and the ones after it use a separate run of DispIds. Each accessor must
        /// keep the exact DispId it has, or the calls would bind to the wrong member.
        /// </summary>
        [DispId(0x6803004e)]
        public virtual extern string ClientHostName { [DispId(0x6803004e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803004e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x6803004d)]
        public virtual extern string ExpiresAfter { [DispId(0x6803004d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803004d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// An enum passed as its integer value, like AuthenticationType.
        /// </summary>
        [DispId(0x6803004c)]
        public virtual extern importance_level Importance { [DispId(0x6803004c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x6803004c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
        /// <summary>
        /// The property is writable, so a value read back may be one a caller stored rather than
        /// one the component set.
        /// </summary>
        [DispId(0x6803004b)]
        public virtual extern string LastSMTPCommand { [DispId(0x6803004b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803004b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x6803004a)]
        public virtual extern string ReplyTo { [DispId(0x6803004a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6803004a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Another enum crossing as its underlying integer, with no MarshalAs.
        /// </summary>
        [DispId(0x68030049)]
        public virtual extern notification_type Notification { [DispId(0x68030049), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x68030049), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
        /// <summary>
        /// Same enum marshalling as Importance and Notification.
        /// </summary>
        [DispId(0x68030048)]
        public virtual extern sensitivity_level Sensitivity { [DispId(0x68030048), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x68030048), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
        /// <summary>
        /// This is the accessor for subscribing to MessageSaved. The handler type is the one the
        /// sink helper stores in m_MessageSavedDelegate and invokes with no arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_MessageSaved(__SMTP_MessageSavedEventHandler handler);
        /// <summary>
        /// This is the counterpart accessor for detaching a MessageSaved handler; pass the same
        /// delegate instance that was added.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_MessageSaved(__SMTP_MessageSavedEventHandler handler);
        /// <summary>
        /// ErrorSMTP handlers get a short error number and the description by reference, matching
        /// the signature through which the sink forwards them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_ErrorSMTP(__SMTP_ErrorSMTPEventHandler handler);
        /// <summary>
        /// This detaches an ErrorSMTP handler added through add_ErrorSMTP.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_ErrorSMTP(__SMTP_ErrorSMTPEventHandler handler);
        /// <summary>
        /// StatusChanged handlers receive the status string exactly as the sink helper is given it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_StatusChanged(__SMTP_StatusChangedEventHandler handler);
        /// <summary>
        /// This detaches a StatusChanged handler; it has no managed body, like the rest of the
        /// event accessors.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_StatusChanged(__SMTP_StatusChangedEventHandler handler);
        /// <summary>
        /// CloseSMTP handlers take no arguments; the sink calls them only when its delegate field
        /// is set.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_CloseSMTP(__SMTP_CloseSMTPEventHandler handler);
        /// <summary>
        /// This detaches a CloseSMTP handler.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_CloseSMTP(__SMTP_CloseSMTPEventHandler handler);
        /// <summary>
        /// SendSMTP handlers take no arguments, like those of CloseSMTP and ConnectSMTP.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_SendSMTP(__SMTP_SendSMTPEventHandler handler);
        /// <summary>
        /// This detaches a SendSMTP handler.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_SendSMTP(__SMTP_SendSMTPEventHandler handler);
        /// <summary>
        /// ConnectSMTP handlers take no arguments and are forwarded through m_ConnectSMTPDelegate.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_ConnectSMTP(__SMTP_ConnectSMTPEventHandler handler);
        /// <summary>
        /// This detaches a ConnectSMTP handler and is the last of the six add/remove pairs, one
        /// pair for each delegate field in the sink helper.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_ConnectSMTP(__SMTP_ConnectSMTPEventHandler handler);
    }
}
