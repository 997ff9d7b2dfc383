/*
 * Wraps the Redemption mail coclass: creating it with new asks COM for the object with this class
 * GUID, and the runtime supplies each extern method by forwarding the call to that object. The
 * class declares no fields and uses the same members and DispIds as IRDOMeetingItem up to
 * MarkRead. Events reach .NET handlers through IRDOMailEvents_Event, which is tied to the
 * IRDOMailEvents source interface.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Redemption {

    /// <summary>
    /// ClassInterfaceType.None stops the runtime from generating a class interface, so only the
    /// listed interfaces are exposed. The source interface string ends in a double null, as the
    /// attribute's list format requires.
    /// </summary>
    [ComImport()]
    [Guid("02ABB20A-FB8A-4433-8D66-135C6CCD0F32")]
    [ComSourceInterfaces("Redemption.IRDOMailEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class RDOMailClass : IRDOMail, RDOMail, IRDOMailEvents_Event {
    
        /// <summary>
        /// Returns int directly: without PreserveSig, the native HRESULT is checked and thrown on
        /// failure, and the int is the method's retval.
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
    
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CopyTo(
            [In, MarshalAs(UnmanagedType.Struct)] object DestObj);
    
        /// <summary>
        /// Save, Send and the other void members still return an HRESULT natively, and a failure
        /// becomes a COMException instead of passing unnoticed.
        /// </summary>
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
        /// DeleteFlags is optional, so a C# call to Delete() with no argument passes Type.Missing,
        /// which reaches the server as a VARIANT marked as missing.
        /// </summary>
        [DispId(55)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete(
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object DeleteFlags);
    
        /// <summary>
        /// The moved mail comes back from the server's retval as a freshly wrapped RDOMail.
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
        /// Each of the two arguments is an optional VARIANT and can be left out independently of
        /// the other.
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
        /// ParentMessage must be a COM-backed RDOMail, because it is marshaled as an interface
        /// pointer; SubjectPrefix is an optional VARIANT.
        /// </summary>
        [DispId(1610809505)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CreateConversationIndex(
            [In, MarshalAs(UnmanagedType.Interface)] RDOMail ParentMessage, 
            [In, Optional, MarshalAs(UnmanagedType.Struct)] object SubjectPrefix);
    
        [DispId(1610809498)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void MarkRead(
            [In] bool SuppressReceipt);
    }
}
