/*
 * Declares the managed proxy for the note-item coclass. Its extern members are routed by DispId to
 * the server through IRDONoteItem and the other listed interfaces. Its member list is that of
 * RDOMeetingItemClass minus GetAssociatedAppointment, so code that needs the linked appointment
 * must hold a meeting item. It shares the mail event source, exposed to .NET through
 * IRDOMailEvents_Event.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Redemption {

    /// <summary>
    /// The note item carries the same mail member set and event source as RDOMailClass. The DispIds
    /// must stay identical across the three item classes, because calls are dispatched by id.
    /// </summary>
    [ComImport()]
    [Guid("4DA18158-5702-4874-8E0A-1285378B6E18")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("Redemption.IRDOMailEvents\0\0")]
    public class RDONoteItemClass : IRDONoteItem, RDONoteItem, IRDOMailEvents_Event {
    
        /// <summary>
        /// ID becomes a VARIANT based on its runtime type, so an int and a string reach the server
        /// as different VARIANT kinds under the same DispId.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetIDsFromNames(
            [In, MarshalAs(UnmanagedType.BStr)] string GUID, 
            [In, MarshalAs(UnmanagedType.Struct)] object ID);
    
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PropList GetPropList(
            [In] int Flags, 
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object UseUnicode);
    
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern NamedProperty GetNamesFromIDs(
            [In, MarshalAs(UnmanagedType.IUnknown)] object MAPIProp, 
            [In] int PropTag);
    
        /// <summary>
        /// DestObj is wrapped in a VARIANT, so it can carry a COM object of any interface type;
        /// whether a given destination is accepted is decided by the server.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CopyTo(
            [In, MarshalAs(UnmanagedType.Struct)] object DestObj);
    
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Save();
    
        [DispId(70)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Send();
    
        [DispId(71)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Import(
            [In, MarshalAs(UnmanagedType.BStr)] string Path, 
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);
    
        [DispId(72)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SaveAs(
            [In, MarshalAs(UnmanagedType.BStr)] string Path, 
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);
    
        /// <summary>
        /// DeleteFlags is optional. Any value that is given is converted to a VARIANT by its
        /// runtime type, so an int arrives as a numeric VARIANT.
        /// </summary>
        [DispId(55)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete(
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object DeleteFlags);
    
        /// <summary>
        /// A moved note comes back typed as RDOMail. To keep using the note interface, cast it to
        /// IRDONoteItem, which asks the server for that IID.
        /// </summary>
        [DispId(68)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOMail Move(
            [In, MarshalAs(UnmanagedType.Interface)] RDOFolder DestFolder);
    
        [DispId(74)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOMail Reply();
    
        [DispId(75)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOMail ReplyAll();
    
        [DispId(76)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOMail Forward();
    
        [DispId(83)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AbortSubmit();
    
        /// <summary>
        /// Modal and ParentWnd are separate optional VARIANTs. To pass only ParentWnd, Modal must
        /// still fill its position, either as Type.Missing or by using a named argument.
        /// </summary>
        [DispId(84)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Display(
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object Modal, 
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);
    
        [DispId(85)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PrintOut(
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);
    
        /// <summary>
        /// Action is marshalled as the enum's underlying integer value.
        /// </summary>
        [DispId(86)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DoAction(
            [In] rdoMessageAction Action, 
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);
    
        [DispId(87)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DesignForm(
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);
    
        /// <summary>
        /// ParentMessage goes across as an interface pointer, so any RDOMail reference works, such
        /// as one returned by Reply or Move, and SubjectPrefix is an optional VARIANT.
        /// </summary>
        [DispId(1610809505)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CreateConversationIndex(
            [In, MarshalAs(UnmanagedType.Interface)] RDOMail ParentMessage, 
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object SubjectPrefix);
    
        /// <summary>
        /// Because MarkRead is the last declared member, new members can be added after it without
        /// moving any existing DispId or vtable slot.
        /// </summary>
        [DispId(1610809498)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void MarkRead(
            [In] bool SuppressReceipt);
    }
}
