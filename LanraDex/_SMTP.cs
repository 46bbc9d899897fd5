/*
 * Declares a second COM interface that holds only the three vtable gaps and the SendEmail and
 * SaveToEML methods, with the same DispIds those methods have in SMTP___v0. The FDual and
 * FDispatchable flags allow both vtable and IDispatch calls, so late-bound callers resolve the
 * methods by those ids.
 */
namespace LanraDex
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("473A13B0-A44B-4025-B665-2E1FB3AA707E"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _SMTP
    {
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void _VtblGap7_482();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void _VtblGap490();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void _VtblGap493();
        [DispId(0x60030046), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SendEmail();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030047)]
        void SaveToEML([In, MarshalAs(UnmanagedType.BStr)] string FILE_NAME);
    }
}
