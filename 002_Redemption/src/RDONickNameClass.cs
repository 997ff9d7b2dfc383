/*
 * Wraps the nickname coclass: new creates the COM object by its class GUID, and GetAddressEntry is
 * forwarded to it under the same DispId that IRDONickName uses.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Redemption {

    [ComImport()]
    [Guid("922D363E-48E9-4B7D-BAA1-F869B05078D7")]
    [ClassInterface(ClassInterfaceType.None)]
    public class RDONickNameClass : IRDONickName, RDONickName {
    
        [DispId(1610743814)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOAddressEntry GetAddressEntry();
    }
}
