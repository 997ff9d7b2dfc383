/*
 * Matches IRDOMailEvents.OnMovedEx: old and new parent entry IDs, passed as BSTRs.
 */
using System.Runtime.InteropServices;
namespace Redemption
{
	[ComVisible(false)]
	public delegate void IRDOMailEvents_OnMovedExEventHandler([In, MarshalAs(UnmanagedType.BStr)] string OldParentEntryId, [In, MarshalAs(UnmanagedType.BStr)] string NewParentEntryID);
}
