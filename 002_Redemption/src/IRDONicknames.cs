/*
 * Declares the nickname collection as a dual COM interface that is also a .NET IEnumerable, so
 * foreach over it walks the native enumerator.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace Redemption
{
    [Guid("61B2B0C1-5F1C-4DB8-8FF4-CF9BCB7C834B")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDONicknames : IEnumerable
    {
        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDONickName Item([In] int Index);
        /// <summary>
        /// DispId -4 is the standard enumerator member, and the custom marshaler turns the returned
        /// IEnumVARIANT into an IEnumerator; new hides IEnumerable's method so that this
        /// declaration is the one bound.
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }
}
