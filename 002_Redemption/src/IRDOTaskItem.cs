/*
 * Declares the COM interface through which managed code calls a task item object. It extends the
 * mail item interface with task operations such as assigning, responding, completing and handling
 * recurrence. Every method is only a signature, with its dispatch ID and parameter marshaling
 * fixed by attributes. The runtime forwards each call to the underlying COM object, which does the
 * work.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Redemption
{
    /// <summary>
    /// ComImport with this GUID binds the interface to an existing COM interface identity. The dual
    /// flag lets the object be called through its vtable or through IDispatch, so early-bound calls
    /// rely on the members below being declared in the COM slot order.
    /// </summary>
    [ComImport]
    [Guid("19C7D2A9-DCF8-4459-A142-11AC87397917")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOTaskItem : IRDOMail
    {
        /// <summary>
        /// Members of the mail interface are declared again here because a ComImport interface gets
        /// its vtable slots only from its own declarations, not from its base interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        int GetIDsFromNames([In, MarshalAs(UnmanagedType.BStr)] string GUID, [In, MarshalAs(UnmanagedType.Struct)] object ID);

        /// <summary>
        /// Optional parameters marshaled as Struct travel as VARIANTs, so callers may leave
        /// UseUnicode out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        PropList GetPropList([In] int Flags, [In, Optional, MarshalAs(UnmanagedType.Struct)] object UseUnicode);

        /// <summary>
        /// The MAPIProp argument crosses as a raw IUnknown pointer rather than a typed interface,
        /// so any COM object can be passed without a cast.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        NamedProperty GetNamesFromIDs([In, MarshalAs(UnmanagedType.IUnknown)] object MAPIProp, [In] int PropTag);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CopyTo([In, MarshalAs(UnmanagedType.Struct)] object DestObj);

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Save();

        [DispId(70)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Send();

        [DispId(71)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Import([In, MarshalAs(UnmanagedType.BStr)] string Path, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);

        [DispId(72)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveAs([In, MarshalAs(UnmanagedType.BStr)] string Path, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);

        [DispId(55)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete([In, Optional, MarshalAs(UnmanagedType.Struct)] object DeleteFlags);

        /// <summary>
        /// Move returns an RDOMail reference, not a task reference, so callers who need task
        /// members on the result must cast it.
        /// </summary>
        [DispId(68)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail Move([In, MarshalAs(UnmanagedType.Interface)] RDOFolder DestFolder);

        [DispId(74)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail Reply();

        [DispId(75)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail ReplyAll();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(76)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOMail Forward();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(83)]
        void AbortSubmit();

        [DispId(84)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Display([In, Optional, MarshalAs(UnmanagedType.Struct)] object Modal, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(85)]
        void PrintOut([In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

        [DispId(86)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DoAction([In] rdoMessageAction Action, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(87)]
        void DesignForm([In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

        /// <summary>
        /// These dispatch IDs must stay exactly as declared, because calls made through IDispatch
        /// are routed by number rather than by name.
        /// </summary>
        [DispId(1610809505)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CreateConversationIndex([In, MarshalAs(UnmanagedType.Interface)] RDOMail ParentMessage, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SubjectPrefix);

        [DispId(1610809498)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MarkRead([In] bool SuppressReceipt);

        /// <summary>
        /// Assign and Respond return a task interface, unlike the mail-level Reply, ReplyAll and
        /// Forward, which return RDOMail.
        /// </summary>
        [DispId(1610874924)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOTaskItem Assign();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610874925)]
        void cancelResponseState();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610874926)]
        void ClearRecurrencePattern();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610874927)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDORecurrencePattern GetRecurrencePattern();

        [DispId(1610874928)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MarkComplete();

        /// <summary>
        /// Response picks the kind of reply from the rdoTaskResponse enum; the two optional VARIANT
        /// flags may be omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610874929)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOTaskItem Respond([In] rdoTaskResponse Response, [In, Optional, MarshalAs(UnmanagedType.Struct)] object fNoUI, [In, Optional, MarshalAs(UnmanagedType.Struct)] object fAdditionalTextDialog);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610874930)]
        void SkipRecurrence();

        /// <summary>
        /// The result is marshaled as a plain IDispatch object, so it is untyped and its members
        /// are reachable only by late binding or a cast.
        /// </summary>
        [DispId(1610874931)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object StatusReport();
    }
}
