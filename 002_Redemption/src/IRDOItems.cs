/*
 * Declares the COM view of an item collection holding RDOMail objects. Callers can enumerate it,
 * index it with a VARIANT, step through it with first/next/last/previous, search it with Find then
 * FindNext, narrow it with Restrict, order it with Sort, and add or remove items. All members are
 * forwarded to the COM object without managed bodies, and a failing HRESULT becomes an exception.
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

[ComImport, InterfaceType(ComInterfaceType.InterfaceIsDual), GuidAttribute("F8408EB8-6B65-4704-810C-29795E67C0DD"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOItems : IEnumerable
    {
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FDefaultCollelem), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
        /// <summary>
        /// Type is an optional VARIANT that callers may leave out; the result comes back as
        /// RDOMail.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail Add([Optional, MarshalAs(UnmanagedType.Struct), In] object Type);
        /// <summary>
        /// FHidden hides this from type-library browsers, but it can still be called; Index is a
        /// VARIANT, as in Item.
        /// </summary>
        [DispId(0x6002000D), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail _Restore([In, MarshalAs(UnmanagedType.Struct)] object Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002000E)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail Find([In, MarshalAs(UnmanagedType.BStr)] string Filter);
        /// <summary>
        /// FindNext takes no filter, so it continues from the state left by a prior Find call on
        /// the same object.
        /// </summary>
        [DispId(0x6002000F), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail FindNext();
        /// <summary>
        /// Restrict returns an RDOItems, so its result offers the same Find, Sort and enumeration
        /// members and can be restricted again.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020010)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOItems Restrict([In, MarshalAs(UnmanagedType.BStr)] string Filter);
        /// <summary>
        /// Property and the optional Descending are VARIANTs; Sort returns nothing, so its effect
        /// shows only in later reads of this collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020011)]
        void Sort([In, MarshalAs(UnmanagedType.Struct)] object Property, [MarshalAs(UnmanagedType.Struct), In, Optional] object Descending);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail GetFirst();
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail GetLast();
        /// <summary>
        /// GetNext and GetPrevious take no position and rely on where GetFirst, GetLast or earlier
        /// steps left the collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail GetNext();
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail GetPrevious();
        /// <summary>
        /// Index is an int here, unlike Item; DeleteFlags is an optional VARIANT that may be left
        /// out.
        /// </summary>
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([In] int Index, [MarshalAs(UnmanagedType.Struct), Optional, In] object DeleteFlags);
    }
}
