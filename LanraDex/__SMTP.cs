/*
 * Declares a dispatch-only COM interface whose six methods have the same signatures as the
 * delegates in __SMTP_EventHandlers. Because InterfaceIsIDispatch is set, calls go through
 * IDispatch::Invoke by DispId, numbered 1 to 6, so declaration order here does not matter.
 * PreserveSig turns off the translation of HRESULTs into exceptions.
 */
namespace LanraDex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("7BB6757C-0987-4873-B1EF-1908D79C57E8")]
    public interface __SMTP
    {
        [DispId(1), PreserveSig, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ConnectSMTP();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3), PreserveSig]
        void CloseSMTP();
        [DispId(6), PreserveSig, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MessageSaved();
        /// <summary>
        /// Number arrives as a 16-bit short. Description is passed In and Out by reference, so a
        /// string the receiver assigns is copied back to the caller after the call.
        /// </summary>
        [DispId(5), PreserveSig, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ErrorSMTP([In] short Number, [MarshalAs(UnmanagedType.BStr), In, Out] ref string Description);
        [DispId(4), PreserveSig, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StatusChanged([MarshalAs(UnmanagedType.BStr), In] string Status);
        [PreserveSig, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void SendSMTP();
    }
}
