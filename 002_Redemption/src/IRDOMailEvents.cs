/*
 * Declares the RDOMail event interface as a pure dispinterface. Calls to a sink arrive through
 * IDispatch::Invoke by DispId, so ids 1 to 5 must match the source, while declaration order does
 * not matter.
 */
using System.Runtime.InteropServices;
namespace Redemption
{
	/// <summary>Объявление RDOMailEvents</summary>
	[ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("0D00E38E-315D-49D5-9331-80BC1559C0E7"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface IRDOMailEvents
	{
		[DispId(1)]
		void OnModified();

		[DispId(2)]
		void OnDeleted();

		[DispId(3)]
		void OnMoved();

		[DispId(4)]
		void OnClose();

		[DispId(5)]
		void OnMovedEx([In, MarshalAs(UnmanagedType.BStr)] string OldParentEntryId, [In, MarshalAs(UnmanagedType.BStr)] string NewParentEntryID);
	}
}
