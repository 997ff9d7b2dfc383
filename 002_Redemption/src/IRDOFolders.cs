/*
 * Declares the COM view of a folder collection: callers enumerate it with foreach, fetch a folder
 * by an index VARIANT, walk it with a first/next/last/previous cursor, add ordinary or search
 * folders, and remove one by integer position. Every member has no managed body, so the runtime
 * forwards each call to the COM object. No member uses PreserveSig, so a failing HRESULT surfaces
 * as an exception.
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

[GuidAttribute("E7707B13-1256-4BB0-A1AB-A59F1B6EEF9C"), ComImport, InterfaceType(ComInterfaceType.InterfaceIsDual), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOFolders : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the standard new-enumerator id, so late-bound and foreach callers reach
        /// this member; the custom marshaler wraps the returned IEnumVARIANT as an IEnumerator.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FDefaultCollelem), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOFolder Add([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOSearchFolder AddSearchFolder([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);
        /// <summary>
        /// Index travels as a VARIANT, so it is not limited to an integer, unlike Remove, which
        /// takes only an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOFolder Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOFolder GetFirst();
        /// <summary>
        /// GetNext and GetPrevious take no position argument, so they depend on where an earlier
        /// GetFirst, GetLast or step call left the collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOFolder GetNext();
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOFolder GetLast();
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOFolder GetPrevious();
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([In] int Index);
    }
}
