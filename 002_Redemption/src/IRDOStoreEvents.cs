/*
 * Defines a handler type, hidden from COM, for a store event that passes two entry IDs as BSTR
 * strings.
 */
using System.Runtime.InteropServices;

namespace Redemption
{
    [ComVisible(false)]
    public delegate void IRDOStoreEvents_OnMessageModifiedExEventHandler([In, MarshalAs(UnmanagedType.BStr)] string EnrtryID, [In, MarshalAs(UnmanagedType.BStr)] string ParentEntryID);
}
