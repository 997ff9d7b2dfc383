/*
 * Defines the callback side of folder-collection notifications. A dispatch-only sink interface has
 * four methods that the COM source calls by DispId, and there is one .NET delegate per method with
 * the same parameters, so handlers can be attached as ordinary events. Folder add and change pass
 * the RDOFolder itself, removal passes only a string key, and CollectionModified passes nothing.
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
    public delegate void IRDOFoldersEvents_CollectionModifiedEventHandler();

    [ComVisible(false)]
    public delegate void IRDOFoldersEvents_FolderAddEventHandler([In, MarshalAs(UnmanagedType.Interface)] RDOFolder Folder);

    [ComVisible(false)]
    public delegate void IRDOFoldersEvents_FolderChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] RDOFolder Folder);

    [ComVisible(false)]
    public delegate void IRDOFoldersEvents_FolderRemoveEventHandler([MarshalAs(UnmanagedType.BStr), In] string InstanceKey);

    /// <summary>
    /// Because the interface is InterfaceIsIDispatch, calls arrive through IDispatch by DispIds 1
    /// to 4, so those numbers, not member order, must match the source.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("45157DD1-CEF5-4EFC-99F8-7970934CC55D"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IRDOFoldersEvents
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void FolderChange([MarshalAs(UnmanagedType.Interface), In] RDOFolder Folder);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void FolderAdd([In, MarshalAs(UnmanagedType.Interface)] RDOFolder Folder);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        void FolderRemove([MarshalAs(UnmanagedType.BStr), In] string InstanceKey);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        void CollectionModified();
    }
}
