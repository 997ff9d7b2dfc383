/*
 * Wraps a COM collection of RDOFreeBusySlot objects that callers can walk with foreach or read by
 * integer index; both calls are forwarded to the COM object with no managed body.
 */
namespace Redemption
{
    using System;
    using System.Collections;
    using System.CodeDom.Compiler;
    using System.Xml.Serialization;
    using System.Runtime;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

[InterfaceType(ComInterfaceType.InterfaceIsDual), GuidAttribute("2F2F7C8C-FE44-49DF-9B24-AD22A9937652"), ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOFreeBusyRange : IEnumerable
    {
        /// <summary>
        /// DispId -4 marks the standard enumerator, and the custom marshaler turns the returned
        /// IEnumVARIANT into an IEnumerator for foreach.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
        [DispId(0x60020002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOFreeBusySlot Item([In] int Index);
    }
}
