/*
 * Declares managed COM interop types for a Redemption server: a creatable folder class, an item
 * collection with cursor-style navigation, wrappers for several item kinds, recipient and
 * recipient-list interfaces, a table filter, and the mail item coclass. Every member is extern
 * with MethodCodeType.Runtime, so the runtime forwards each call to the COM object, by vtable slot
 * for early binding or by DispId through IDispatch for late binding. A caller creates SafeMailItem
 * with new, which the CoClass attribute turns into activation of SafeMailItemClass's CLSID. It
 * assigns the item to wrap through Item, then reads Body or calls Send, SaveAs, Import or CopyTo
 * on that same wrapper. Compiler warning 618, use of an obsolete member, is silenced for the file
 * and restored after the namespace.
 */
#pragma warning disable 618

namespace Redemption
{
    using System;
    using System.Collections;
    using System.CodeDom.Compiler;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with FCanCreate makes new MAPIFolderClass() activate the server registered under
    /// this CLSID rather than build a managed object. ClassInterfaceType.None means no class
    /// interface is generated, so callers reach it only through ISafeMAPIFolder or MAPIFolder.
    /// </summary>
    [Guid("03C4C5F4-1893-444C-B8D8-002F0034DA92"), ClassInterface(ClassInterfaceType.None), ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class MAPIFolderClass : ISafeMAPIFolder, MAPIFolder
    {
        /// <summary>
        /// The DispId matches GetIDsFromNames on every Safe interface here, so a late-bound call by
        /// that id reaches the same method on any of them. GUID goes out as a BSTR, and ID as a
        /// VARIANT, because UnmanagedType.Struct on an object parameter marshals it that way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245933)]
        public extern virtual int GetIDsFromNames([In, MarshalAs(UnmanagedType.BStr)] string GUID, [In, MarshalAs(UnmanagedType.Struct)] object ID);
        /// <summary>
        /// Marshaled as IUnknown, so the argument needs no IDispatch support; the runtime passes
        /// its IUnknown pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(3)]
        public extern virtual void SetMAPIOBJECT([In, MarshalAs(UnmanagedType.IUnknown)] object Folder);
    }

    /// <summary>
    /// No InterfaceType attribute is given, so the runtime treats this as a dual interface.
    /// Early-bound calls go by vtable slot in declaration order, so moving, inserting or deleting a
    /// member shifts every later slot and calls the wrong method.
    /// </summary>
    [Guid("D80AC53D-E102-4A55-A265-529A626515E5"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), DefaultMember("_Item"), ComImport]
    public interface ISafeItems
    {
        /// <summary>
        /// Type travels as a VARIANT, so a number, a string or a missing value can be passed; the
        /// result arrives as a typed interface pointer, not IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(95)]
        [return: MarshalAs(UnmanagedType.Interface)]
        MessageItem Add([In, MarshalAs(UnmanagedType.Struct)] object Type);
        /// <summary>
        /// Returned as IDispatch and typed object, so the caller has to cast the result or use it
        /// late-bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(86)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetFirst();
        /// <summary>
        /// GetLast has DispId 88 but comes before GetNext (87) in the vtable, so early-bound slot
        /// order and DispId order differ here; keep both as they are.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(88)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetLast();
        /// <summary>
        /// Late-bound callers reach this by DispId 87 whatever its position; early-bound callers
        /// reach it by its slot, third among the navigation calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(87)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetNext();
        /// <summary>
        /// Same IDispatch return convention as GetFirst, GetLast and GetNext.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(89)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetPrevious();
        /// <summary>
        /// Index is a VARIANT, so one method accepts any value the server allows as an index, a
        /// number or otherwise.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(81)]
        [return: MarshalAs(UnmanagedType.Interface)]
        MessageItem Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Unlike Item, Remove takes a plain int, so only a numeric position can be passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(84)]
        void Remove([In] int Index);
        /// <summary>
        /// DispId 0 is the default member id in IDispatch and matches DefaultMember("_Item"), so
        /// late-bound indexing of the collection lands here; the signature is the same as Item's.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        MessageItem _Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
    }
    /// <summary>
    /// Declares the same five members, with the same DispIds, as the mail, meeting, post, report
    /// and task item interfaces; only the IID differs.
    /// </summary>
    [Guid("E3EC74BB-5522-462D-A00F-2728C53FCA04"), ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface ISafeJournalItem : _ISafeItem
    {
        /// <summary>
        /// Same id and marshaling as GetIDsFromNames on MAPIFolderClass.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245933)]
        int GetIDsFromNames([In] [MarshalAs(UnmanagedType.BStr)] string GUID, [In] [MarshalAs(UnmanagedType.Struct)] object ID);
        /// <summary>
        /// Takes no arguments; it acts on the item set through the inherited Item property.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61557)]
        void Send();
        /// <summary>
        /// Type defaults to 3; C# puts that default into each call site, so callers that omit the
        /// argument pass 3 across COM.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245936)]
        void Import([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] int Type = 3);
        /// <summary>
        /// Type is [Optional] object without a default, so a C# call that omits it passes
        /// Type.Missing, which arrives as a VARIANT holding DISP_E_PARAMNOTFOUND.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61521)]
        void SaveAs([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object Type);
        /// <summary>
        /// The target is passed as a VARIANT, so any object or value can be handed over without an
        /// interface cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245938)]
        void CopyTo([In] [MarshalAs(UnmanagedType.Struct)] object Item);
    }
    /// <summary>
    /// Only two members are declared directly; the rest come from the base interface.
    /// </summary>
    [Guid("31CE2164-4D5C-4508-BCA7-B10E11D08E6B"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport]
    public interface ISafeMAPIFolder : _IBaseItem
    {
        /// <summary>
        /// Same declaration as the class member, so calls through this interface and through
        /// MAPIFolderClass share one signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245933)]
        int GetIDsFromNames([In] [MarshalAs(UnmanagedType.BStr)] string GUID, [In] [MarshalAs(UnmanagedType.Struct)] object ID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(3)]
        void SetMAPIOBJECT([In] [MarshalAs(UnmanagedType.IUnknown)] object Folder);
    }
    /// <summary>
    /// This IID is shared with the SafeMailItem coclass interface, so both map to the same COM
    /// interface.
    /// </summary>
    [Guid("0A95BE2D-1543-46BE-AD6D-18653034BF87"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport]
    public interface ISafeMailItem : _ISafeItem
    {
        /// <summary>
        /// Identical to the journal item's member; the item interfaces differ only by IID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245933)]
        int GetIDsFromNames([In] [MarshalAs(UnmanagedType.BStr)] string GUID, [In] [MarshalAs(UnmanagedType.Struct)] object ID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61557)]
        void Send();
        /// <summary>
        /// Default Type of 3 is fixed into each caller at compile time; changing it here does not
        /// change calls already compiled.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245936)]
        void Import([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] int Type = 3);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61521)]
        void SaveAs([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object Type);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245938)]
        void CopyTo([In] [MarshalAs(UnmanagedType.Struct)] object Item);
    }
    /// <summary>
    /// Another copy of the shared item member set under its own IID.
    /// </summary>
    [Guid("F7919641-3978-4668-8388-7310329C800E"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport]
    public interface ISafeMeetingItem : _ISafeItem
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245933)]
        int GetIDsFromNames([In] [MarshalAs(UnmanagedType.BStr)] string GUID, [In] [MarshalAs(UnmanagedType.Struct)] object ID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61557)]
        void Send();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245936)]
        void Import([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] int Type = 3);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61521)]
        void SaveAs([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object Type);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245938)]
        void CopyTo([In] [MarshalAs(UnmanagedType.Struct)] object Item);
    }
    /// <summary>
    /// Same member set again, under the post item IID.
    /// </summary>
    [Guid("6A5D680A-8F9F-4752-A056-2C0273F60B4E"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport]
    public interface ISafePostItem : _ISafeItem
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245933)]
        int GetIDsFromNames([In] [MarshalAs(UnmanagedType.BStr)] string GUID, [In] [MarshalAs(UnmanagedType.Struct)] object ID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61557)]
        void Send();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245936)]
        void Import([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] int Type = 3);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61521)]
        void SaveAs([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object Type);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245938)]
        void CopyTo([In] [MarshalAs(UnmanagedType.Struct)] object Item);
    }
    /// <summary>
    /// Stands alone, with no base interface, unlike the item interfaces.
    /// </summary>
    [Guid("5C61669E-F0CE-4126-B365-316588E6228F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport]
    public interface ISafeRecipient
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(110)]
        void Delete();
        /// <summary>
        /// ShowDialog defaults to false, so a call with no argument sends false; the result comes
        /// back as a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(113)]
        bool Resolve([In] bool ShowDialog = false);
        /// <summary>
        /// Start is a DateTime, which COM interop marshals as an OLE DATE by default; the result
        /// comes back as a BSTR converted to string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FreeBusy([In] DateTime Start, [In] int MinPerChar, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object CompleteFormat);
    }
    /// <summary>
    /// Extends IEnumerable, so a C# foreach over the recipients uses GetEnumerator.
    /// </summary>
    [Guid("CACB61E0-AEEA-404D-88E1-7F3BCA8B8726"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport]
    public interface ISafeRecipients : IEnumerable
    {
        /// <summary>
        /// Name goes out as a BSTR, and the new recipient comes back as a typed interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(111)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SafeRecipient Add([In] [MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Index is a plain int here, unlike ISafeItems.Item, which takes a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(81)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SafeRecipient Item([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(84)]
        void Remove([In] int Index);
        /// <summary>
        /// Returns one bool for the whole list rather than one result per recipient.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(126)]
        bool ResolveAll();
        /// <summary>
        /// DispId -4 is the standard id for a new enumerator; the custom marshaler wraps the
        /// returned IEnumVARIANT as an IEnumerator, and new hides IEnumerable.GetEnumerator with
        /// this version.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// Only Name is required; each omitted optional VARIANT arrives as Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SafeRecipient AddEx([In] [MarshalAs(UnmanagedType.BStr)] string Name, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object Address, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object AddressType, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object Type);
    }
    /// <summary>
    /// Same item member set under the report item IID.
    /// </summary>
    [Guid("03C3860D-86B7-4F36-924C-3B1AD93B4C79"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport]
    public interface ISafeReportItem : _ISafeItem
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245933)]
        int GetIDsFromNames([In] [MarshalAs(UnmanagedType.BStr)] string GUID, [In] [MarshalAs(UnmanagedType.Struct)] object ID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61557)]
        void Send();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245936)]
        void Import([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] int Type = 3);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61521)]
        void SaveAs([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object Type);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245938)]
        void CopyTo([In] [MarshalAs(UnmanagedType.Struct)] object Item);
    }
    /// <summary>
    /// Same item member set under the task item IID.
    /// </summary>
    [Guid("F961CE9D-AE2B-4CFB-887C-3A055FF685C9"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport]
    public interface ISafeTaskItem : _ISafeItem
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245933)]
        int GetIDsFromNames([In] [MarshalAs(UnmanagedType.BStr)] string GUID, [In] [MarshalAs(UnmanagedType.Struct)] object ID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61557)]
        void Send();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245936)]
        void Import([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] int Type = 3);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61521)]
        void SaveAs([In] [MarshalAs(UnmanagedType.BStr)] string Path, [In] [Optional][MarshalAs(UnmanagedType.Struct)] object Type);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245938)]
        void CopyTo([In] [MarshalAs(UnmanagedType.Struct)] object Item);
    }
    /// <summary>
    /// Declares only methods, with DispIds from 1 upward; none return data except SetKind and the
    /// Find calls.
    /// </summary>
    [Guid("0B8EDB8D-4575-4942-9C34-55591E415909"), ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface ITableFilter
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(1)]
        void Clear();
        /// <summary>
        /// The argument is typed as the RestrictionKind enum and marshals as its integer value; the
        /// returned object comes back as a typed interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _Restriction SetKind([In] RestrictionKind Kind);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(4)]
        void Restrict();
        /// <summary>
        /// Forward defaults to true; the bool result is returned straight to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(5)]
        bool FindFirst([In] bool Forward = true);
        /// <summary>
        /// Same default and return convention as FindFirst.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(6)]
        bool FindLast([In] bool Forward = true);
        /// <summary>
        /// Same default and return convention as FindFirst.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(7)]
        bool FindNext([In] bool Forward = true);
    }
    /// <summary>
    /// Members shared by the Safe*Item interfaces: Item takes the Outlook item to wrap, Body reads
    /// that item's body.
    /// </summary>
    [Guid("DA4973F3-5E7A-4FAF-BD39-16007ABE2830"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport]
    public interface _ISafeItem
    {
        /// <summary>
        /// The setter marshals the assigned object as IDispatch, so whatever is stored must expose
        /// IDispatch; the getter returns it the same way.
        /// </summary>
        [DispId(1)]
        object Item { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.IDispatch)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] [param: MarshalAs(UnmanagedType.IDispatch)] set; }
        /// <summary>
        /// Has a getter only, so Body cannot be assigned through this interface.
        /// </summary>
        [DispId(2)]
        string Body { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }
    /// <summary>
    /// Coclass interface: it shares the IID of ISafeMailItem, and New creates SafeMailItemClass.
    /// </summary>
    [Guid("0A95BE2D-1543-46BE-AD6D-18653034BF87"), CoClass(typeof(SafeMailItemClass)), ComImport]
    public interface SafeMailItem : ISafeMailItem
    {
    }
    /// <summary>
    /// Creating it activates the server registered under this CLSID; every member is extern.
    /// </summary>
    [Guid("3DCA7688-A90B-40BC-A942-27FFE909FB96"), ClassInterface(ClassInterfaceType.None), ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class SafeMailItemClass : ISafeMailItem, SafeMailItem
    {
        /// <summary>
        /// Must keep DispId 1 and the IDispatch marshaling of the _ISafeItem declaration, or
        /// late-bound and early-bound access would reach different members.
        /// </summary>
        [DispId(1)]
        public extern virtual object Item { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.IDispatch)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] [param: MarshalAs(UnmanagedType.IDispatch)] set; }
        [DispId(2)]
        public extern virtual string Body { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245933)]
        public extern virtual int GetIDsFromNames([In, MarshalAs(UnmanagedType.BStr)] string GUID, [In, MarshalAs(UnmanagedType.Struct)] object ID);
        /// <summary>
        /// Declared virtual extern with the interface's DispId, so a call on the class object goes
        /// to the server's Send.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61557)]
        public extern virtual void Send();
        /// <summary>
        /// The default Type of 3 is repeated here because C# defaults on the class and on the
        /// interface are applied independently, depending on which type the call goes through.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245936)]
        public extern virtual void Import([In, MarshalAs(UnmanagedType.BStr)] string Path, [In] int Type = 3);
        /// <summary>
        /// Same optional handling as the interface's SaveAs: an omitted Type arrives as
        /// Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(61521)]
        public extern virtual void SaveAs([In, MarshalAs(UnmanagedType.BStr)] string Path, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type);
        /// <summary>
        /// Marshals Item as a VARIANT, the same as CopyTo on ISafeMailItem.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12245938)]
        public extern virtual void CopyTo([In, MarshalAs(UnmanagedType.Struct)] object Item);
    }
}

    #pragma warning restore 618
