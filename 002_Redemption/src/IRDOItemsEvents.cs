/*
 * Defines the notifications an item collection raises. A dispatch-only sink interface is called by
 * the COM source through DispIds 1 to 4, each sink method has a .NET delegate with the same
 * parameters, and an event interface lets .NET code subscribe with += and -=. Add and change pass
 * the RDOMail, removal passes only a string key, and CollectionModified passes nothing.
 */
namespace Redemption
{
    using System;
    using System.CodeDom.Compiler;
    using System.Xml.Serialization;
    using System.Runtime;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

[ComVisible(false)]
    public delegate void IRDOItemsEvents_CollectionModifiedEventHandler();

    [ComVisible(false)]
    public delegate void IRDOItemsEvents_ItemAddEventHandler([MarshalAs(UnmanagedType.Interface), In] RDOMail Item);

    [ComVisible(false)]
    public delegate void IRDOItemsEvents_ItemChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] RDOMail Item);

    [ComVisible(false)]
    public delegate void IRDOItemsEvents_ItemRemoveEventHandler([MarshalAs(UnmanagedType.BStr), In] string InstanceKey);

    /// <summary>
    /// Because the interface is InterfaceIsIDispatch, the source reaches these methods by DispId,
    /// so the ids must keep matching; member order does not matter here.
    /// </summary>
    [Guid("0E5B5CD0-7C63-4E3F-B806-5372C68243CA"), ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IRDOItemsEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void ItemChange([MarshalAs(UnmanagedType.Interface), In] RDOMail Item);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void ItemAdd([MarshalAs(UnmanagedType.Interface), In] RDOMail Item);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ItemRemove([MarshalAs(UnmanagedType.BStr), In] string InstanceKey);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CollectionModified();
    }

    /// <summary>
    /// .NET view of the items events. The runtime creates the provider named here for the source
    /// object and hands every add and remove to it.
    /// </summary>
    [ComEventInterface(typeof(IRDOItemsEvents), typeof(IRDOItemsEvents_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IRDOItemsEvents_Event
    {
        /// <summary>
        /// Each event uses the delegate whose parameters match the sink method of the same name, so
        /// a handler receives exactly what the COM source passes.
        /// </summary>
        event IRDOItemsEvents_ItemChangeEventHandler ItemChange;
        event IRDOItemsEvents_ItemAddEventHandler ItemAdd;
        event IRDOItemsEvents_ItemRemoveEventHandler ItemRemove;
        event IRDOItemsEvents_CollectionModifiedEventHandler CollectionModified;
    }
}
