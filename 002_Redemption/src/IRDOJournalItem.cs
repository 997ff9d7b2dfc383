/*
 * Declares the COM dual interface of a journal item for early-bound .NET calls. It derives from
 * IRDOMail and redeclares every IRDOMail member with `new`, keeping the same signatures and
 * DispIds, and adds none of its own. Members inherited by a ComImport interface are not placed in
 * its vtable, so this redeclared list fixes the slots and must follow IRDOMail's order exactly.
 * Late-bound callers reach the same methods through IDispatch by DispId instead.
 */
using System.Runtime.InteropServices;
namespace Redemption
{
	/// <summary>Объявление RDOJournalItem</summary>
	[ComImport, Guid("82BD1792-2C5A-404F-895A-4B765B3FE344"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	public interface IRDOJournalItem : IRDOMail
	{
		/// <summary>
		/// These three property-access methods come first because IRDOMail lists them first. Their
		/// DispIds of 2, 4 and 1 are out of sequence, which shows that vtable order follows
		/// declaration order and not the ids.
		/// </summary>
		[DispId(2)]
		new int GetIDsFromNames([In, MarshalAs(UnmanagedType.BStr)] string GUID, [In, MarshalAs(UnmanagedType.Struct)] object ID);

		[DispId(4)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new PropList GetPropList([In] int Flags, [In, Optional, MarshalAs(UnmanagedType.Struct)] object UseUnicode);

		[DispId(1)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new NamedProperty GetNamesFromIDs([In, MarshalAs(UnmanagedType.IUnknown)] object MAPIProp, [In] int PropTag);

		[DispId(5)]
		new void CopyTo([In, MarshalAs(UnmanagedType.Struct)] object DestObj);

		[DispId(6)]
		new void Save();

		[DispId(70)]
		new void Send();

		/// <summary>
		/// Path crosses as a BSTR and the optional Type as a VARIANT, the same shape SaveAs uses
		/// below.
		/// </summary>
		[DispId(71)]
		new void Import([In, MarshalAs(UnmanagedType.BStr)] string Path, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);

		[DispId(72)]
		new void SaveAs([In, MarshalAs(UnmanagedType.BStr)] string Path, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);

		[DispId(55)]
		new void Delete([In, Optional, MarshalAs(UnmanagedType.Struct)] object DeleteFlags);

		[DispId(68)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new RDOMail Move([In, MarshalAs(UnmanagedType.Interface)] RDOFolder DestFolder);

		[DispId(74)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new RDOMail Reply();

		[DispId(75)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new RDOMail ReplyAll();

		[DispId(76)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new RDOMail Forward();

		[DispId(83)]
		new void AbortSubmit();

		[DispId(84)]
		new void Display([In, Optional, MarshalAs(UnmanagedType.Struct)] object Modal, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

		[DispId(85)]
		new void PrintOut([In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

		[DispId(86)]
		new void DoAction([In] rdoMessageAction Action, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

		[DispId(87)]
		new void DesignForm([In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

		/// <summary>
		/// These large DispIds must equal IRDOMail's exactly, because a late-bound call finds the
		/// member by id alone.
		/// </summary>
		[DispId(1610809505)]
		new void CreateConversationIndex([In, MarshalAs(UnmanagedType.Interface)] RDOMail ParentMessage, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SubjectPrefix);

		[DispId(1610809498)]
		new void MarkRead([In] bool SuppressReceipt);
	}
}
