/*
 * Declares a dual COM interface for a nickname entry, whose only member, GetAddressEntry, hands
 * back the entry's address as a wrapped RDOAddressEntry.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace Redemption
{
    [Guid("CE2FA5A0-AC17-413A-AFC5-5E8A76CBAD61")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDONickName
    {
        [DispId(1610743814)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOAddressEntry GetAddressEntry();
    }
}
