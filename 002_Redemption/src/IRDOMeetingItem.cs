/*
 * Declares the COM view of a meeting item as a ComImport dual interface, so .NET code can call the
 * native object through its vtable or by DispId through IDispatch. It extends IRDOMail, yet it
 * lists the mail members again in slot order, with the same names and DispIds that RDOMailClass
 * uses from GetIDsFromNames down to MarkRead, and then adds GetAssociatedAppointment. Members do
 * not use PreserveSig, so a failing HRESULT from any of them surfaces as an exception, and each
 * declared return type is the method's retval.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace Redemption
{
    /// <summary>
    /// The GUID must match the interface ID in the type library. The flags mark the interface as dual
    /// and dispatchable, so callers can reach members through the vtable and through IDispatch.
    /// Members are bound by their declared position, so reordering, inserting or removing any of
    /// them shifts every later call onto the wrong native slot.
    /// </summary>
    [Guid("3FE12D4F-CD08-4DAC-9DBB-D3107C63A169")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOMeetingItem : IRDOMail
    {
        /// <summary>
        /// GUID crosses as a BSTR that the marshaler allocates and frees, and ID crosses as a
        /// VARIANT, so any value a VARIANT can hold may be passed.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetIDsFromNames([In][MarshalAs(UnmanagedType.BStr)] string GUID, [In][MarshalAs(UnmanagedType.Struct)] object ID);
        /// <summary>
        /// UseUnicode is optional, and when it is left out it travels as a VARIANT marked as a
        /// missing parameter, so the server sees it as not supplied.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        PropList GetPropList([In] int Flags, [In][Optional][MarshalAs(UnmanagedType.Struct)] object UseUnicode);
        /// <summary>
        /// MAPIProp is passed as a bare IUnknown pointer rather than a VARIANT, so it has to be a
        /// COM object; the result comes back wrapped as a NamedProperty.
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
        /// <summary>
        /// DispIds do not follow slot order: Send has DispId 70 but sits in the slot right after
        /// Save, which has DispId 6, so the two kinds of binding have to be kept in step
        /// separately.
        /// </summary>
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
        /// Action crosses as the underlying integer of rdoMessageAction, so its values must stay in
        /// step with the server's enumeration.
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
        /// SuppressReceipt has no MarshalAs, so as a COM interop parameter it is marshaled as a
        /// VARIANT_BOOL.
        /// </summary>
        [DispId(1610809498)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MarkRead([In] bool SuppressReceipt);
        /// <summary>
        /// AddToCalendar is a VARIANT_BOOL like SuppressReceipt, and the appointment comes back as
        /// its own wrapped COM object, declared through RDOAppointmentItem.
        /// </summary>
        [DispId(1610874880)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RDOAppointmentItem GetAssociatedAppointment([In] bool AddToCalendar);
    }
}
