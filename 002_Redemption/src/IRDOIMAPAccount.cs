/*
 * Declares the dual COM interface for an IMAP account with the same shape as the HTTP account:
 * IRDOAccount plus parameterless Delete and Save and five hidden reserved methods. All calls are
 * forwarded to the COM object, and failures are raised as exceptions.
 */
namespace Redemption
{
    using System.CodeDom.Compiler;
    using System.Xml.Serialization;
    using System.Runtime;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

[GuidAttribute("9059EE9C-E410-4F05-9DE8-3C955BC281D5"), ComImport, InterfaceType(ComInterfaceType.InterfaceIsDual), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOIMAPAccount : IRDOAccount
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(12)]
        void Delete();
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Save();
        /// <summary>
        /// FHidden only hides these from browsers; they still hold their DispIds and their place in
        /// the interface.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void _ReservedMethod1();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x12)]
        void _ReservedMethod2();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x13)]
        void _ReservedMethod3();
        /// <summary>
        /// DispId(20) is written in decimal but equals 0x14, so the reserved ids still run 0x11 to
        /// 0x15 without a gap, matching the HTTP account interface.
        /// </summary>
        [DispId(20), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void _ReservedMethod4();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x15)]
        void _ReservedMethod5();
    }
}
