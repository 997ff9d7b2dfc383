/*
 * Declares the COM interface for note items. It inherits IRDOMail but lists every mail member
 * again, with the same DispIds and in the same order as IRDOMeetingItem, because a managed COM
 * interface does not carry its base interface's methods into its own vtable. Its members match
 * IRDOMeetingItem except that GetAssociatedAppointment is absent, so the slot positions line up
 * for every member the two share.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace Redemption
{
    /// <summary>
    /// Casting a COM object to this interface asks the server for this IID. The cast fails on an
    /// object that does not implement the note interface, even if that object supports IRDOMail.
    /// </summary>
    [Guid("5BA25695-866B-4043-8387-5E523079EB9A")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDONoteItem : IRDOMail
    {
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetIDsFromNames([In][MarshalAs(UnmanagedType.BStr)] string GUID, [In][MarshalAs(UnmanagedType.Struct)] object ID);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        PropList GetPropList([In] int Flags, [In][Optional][MarshalAs(UnmanagedType.Struct)] object UseUnicode);
        /// <summary>
        /// MAPIProp crosses as a bare IUnknown pointer, unlike CopyTo's DestObj, which is wrapped
        /// in a VARIANT. PropTag is a plain 32-bit integer passed by value.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        NamedProperty GetNamesFromIDs([In][MarshalAs(UnmanagedType.IUnknown)] object MAPIProp, [In] int PropTag);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CopyTo([In][MarshalAs(UnmanagedType.Struct)] object DestObj);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Save();
        [DispId(70)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Send();
        [DispId(71)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Import([In][MarshalAs(UnmanagedType.BStr)] string Path, [In][Optional][MarshalAs(UnmanagedType.Struct)] object Type);
        [DispId(72)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveAs([In][MarshalAs(UnmanagedType.BStr)] string Path, [In][Optional][MarshalAs(UnmanagedType.Struct)] object Type);
        [DispId(55)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete([In][Optional][MarshalAs(UnmanagedType.Struct)] object DeleteFlags);
        /// <summary>
        /// On a note item the result is still typed RDOMail. Cast it to IRDONoteItem to keep using
        /// the note interface, and hold that reference instead of this one after the move.
        /// </summary>
        [DispId(68)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail Move([In][MarshalAs(UnmanagedType.Interface)] RDOFolder DestFolder);
        [DispId(74)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail Reply();
        [DispId(75)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail ReplyAll();
        [DispId(76)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail Forward();
        [DispId(83)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AbortSubmit();
        [DispId(84)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Display([In][MarshalAs(UnmanagedType.Struct)][Optional] object Modal, [In][MarshalAs(UnmanagedType.Struct)][Optional] object ParentWnd);
        [DispId(85)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PrintOut([In][MarshalAs(UnmanagedType.Struct)][Optional] object ParentWnd);
        /// <summary>
        /// Action is an enum and crosses as its underlying integer, so the server receives the
        /// numeric value even if it falls outside the declared members.
        /// </summary>
        [DispId(86)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DoAction([In] rdoMessageAction Action, [In][MarshalAs(UnmanagedType.Struct)][Optional] object ParentWnd);
        [DispId(87)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DesignForm([In][MarshalAs(UnmanagedType.Struct)][Optional] object ParentWnd);
        [DispId(1610809505)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CreateConversationIndex([In][MarshalAs(UnmanagedType.Interface)] RDOMail ParentMessage, [In][MarshalAs(UnmanagedType.Struct)][Optional] object SubjectPrefix);
        /// <summary>
        /// Appending a member below this one is the only change that leaves every existing slot
        /// where it is.
        /// </summary>
        [DispId(1610809498)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MarkRead([In] bool SuppressReceipt);
    }
}
