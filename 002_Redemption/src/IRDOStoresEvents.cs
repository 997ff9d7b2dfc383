namespace Redemption
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

/// <summary>
/// Store event delegates are hidden from COM and used only by .NET handlers.
/// </summary>
[ComVisible(false)]
    public delegate void IRDOStoresEvents_CollectionModifiedEventHandler();

    [ComVisible(false)]
    public delegate void IRDOStoresEvents_StoreAddEventHandler([MarshalAs(UnmanagedType.Interface), In] RDOStore Store);

    [ComVisible(false)]
    public delegate void IRDOStoresEvents_StoreChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] RDOStore Store);

    /// <summary>
    /// A removed store arrives as its instance key string, since the object itself is gone.
    /// </summary>
    [ComVisible(false)]
    public delegate void IRDOStoresEvents_StoreRemoveEventHandler([MarshalAs(UnmanagedType.BStr), In] string InstanceKey);

    /// <summary>
    /// IDispatch-only source interface; its IID is the one IRDOStoresEvents_EventProvider.Init
    /// builds, and the COM side fires events by DispId 1 to 4.
    /// </summary>
    [Guid("002DACC3-FE8F-44CE-A877-24BA0CEB9057"), ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IRDOStoresEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void StoreChange([MarshalAs(UnmanagedType.Interface), In] RDOStore Store);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void StoreAdd([MarshalAs(UnmanagedType.Interface), In] RDOStore Store);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StoreRemove([MarshalAs(UnmanagedType.BStr), In] string InstanceKey);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CollectionModified();
    }

    /// <summary>
    /// .NET view of the store events. The runtime creates the provider named here for the source
    /// object and hands every add and remove to it.
    /// </summary>
    [ComEventInterface(typeof(IRDOStoresEvents), typeof(IRDOStoresEvents_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IRDOStoresEvents_Event
    {
        event IRDOStoresEvents_StoreChangeEventHandler StoreChange;
        event IRDOStoresEvents_StoreAddEventHandler StoreAdd;
        event IRDOStoresEvents_StoreRemoveEventHandler StoreRemove;
        event IRDOStoresEvents_CollectionModifiedEventHandler CollectionModified;
    }
}
