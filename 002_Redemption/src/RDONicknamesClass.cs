/*
 * Wraps the nickname collection coclass: its extern members are forwarded to the COM object, and
 * listing System.Collections.IEnumerable lets foreach enumerate an instance of the class directly.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Redemption {

    [ComImport()]
    [Guid("A450DBE6-D850-47BE-B94A-1A626449D693")]
    [ClassInterface(ClassInterfaceType.None)]
    public class RDONicknamesClass : IRDONicknames, RDONicknames, System.Collections.IEnumerable {
    
        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDONickName Item(
            [In] int Index);
    
        /// <summary>
        /// Uses the same DispId -4 and enumerator marshaler as IRDONicknames, so iterating through
        /// the class or through the interface behaves alike.
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
}
