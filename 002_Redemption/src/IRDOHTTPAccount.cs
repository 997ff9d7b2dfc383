/*
 * Declares the dual COM interface for an HTTP account. It extends IRDOAccount with parameterless
 * Delete and Save plus five hidden reserved methods. Each call is forwarded to the COM object, and
 * a failing HRESULT becomes an exception.
 */
namespace Redemption
{
    using System.CodeDom.Compiler;
    using System.Xml.Serialization;
    using System.Runtime;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

[ComImport, GuidAttribute("3A967384-6CAB-4A29-9F9F-E47C2626880A"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface IRDOHTTPAccount : IRDOAccount
    {
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Delete();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        void Save();
        /// <summary>
        /// The reserved members take and return nothing. FHidden keeps them out of type-library
        /// browsers, but their DispIds 0x11 to 0x15 (17 to 21) and their place in declaration order
        /// remain part of the dual interface, so they should not be removed or reordered.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x11), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void _ReservedMethod1();
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void _ReservedMethod2();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void _ReservedMethod3();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x14)]
        void _ReservedMethod4();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x15)]
        void _ReservedMethod5();
    }
}
