/*
 * Declares the COM dual interface of a message object, deriving from _MAPIProp. The first three
 * members redeclare property-access methods. The rest handle saving, sending, import and export by
 * path, deletion, moving, replies and forwarding, display, printing, actions and read state. Each
 * member is redeclared with `new` because a ComImport interface does not place inherited members
 * in its vtable. Declaration order therefore fixes the slots, while DispIds serve IDispatch
 * callers, and IRDOJournalItem copies this list unchanged.
 */
using System.Runtime.InteropServices;
namespace Redemption
{
	/// <summary>Объявление RDOMail</summary>
	[ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), Guid("D85047E0-7767-4D48-86B6-28BDB5728ABB")]
	public interface IRDOMail : _MAPIProp
	{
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

		[DispId(71)]
		new void Import([In, MarshalAs(UnmanagedType.BStr)] string Path, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);

		[DispId(72)]
		new void SaveAs([In, MarshalAs(UnmanagedType.BStr)] string Path, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);

		[DispId(55)]
		new void Delete([In, Optional, MarshalAs(UnmanagedType.Struct)] object DeleteFlags);

		/// <summary>
		/// Move, Reply, ReplyAll and Forward each return an RDOMail marshaled as an interface
		/// pointer.
		/// </summary>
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

		/// <summary>
		/// Display and the methods below take ParentWnd as an optional VARIANT, so a caller may
		/// pass a window value or leave it out.
		/// </summary>
		[DispId(84)]
		new void Display([In, Optional, MarshalAs(UnmanagedType.Struct)] object Modal, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

		[DispId(85)]
		new void PrintOut([In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

		[DispId(86)]
		new void DoAction([In] rdoMessageAction Action, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

		[DispId(87)]
		new void DesignForm([In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

		[DispId(1610809505)]
		new void CreateConversationIndex([In, MarshalAs(UnmanagedType.Interface)] RDOMail ParentMessage, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SubjectPrefix);

		/// <summary>
		/// SuppressReceipt crosses as a plain bool, unlike the VARIANT-typed optional arguments
		/// above.
		/// </summary>
		[DispId(1610809498)]
		new void MarkRead([In] bool SuppressReceipt);
	}
}
