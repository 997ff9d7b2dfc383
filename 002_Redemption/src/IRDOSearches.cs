/*
 * Declares the COM collection of saved searches and the factory calls that create them. Item looks
 * up one search by a VARIANT index, and GetEnumerator lets the collection be walked with foreach.
 * Each Add method builds a new search from a name plus its own criteria and returns it as an
 * RDOSearch. AddCustom takes a raw query with optional folder scope, while the others take fixed
 * criteria such as address entries, a size, a time period or words.
 */
namespace Redemption
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security;

    /// <summary>
    /// This is a dual interface, so member order sets vtable slots for early-bound calls and
    /// DispIds serve late binding.
    /// </summary>
    [ComImport, Guid("9EA8E230-FF38-4752-9396-D0EC0BB9452F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOSearches : IEnumerable
    {
        /// <summary>
        /// Index is passed as a VARIANT, so either a number or a string can be sent. Which forms
        /// resolve is decided by the native collection.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOSearch Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the returned
        /// IEnumVARIANT in an IEnumerator, and new hides IEnumerable.GetEnumerator so that foreach
        /// on this interface goes through the COM call.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// Only Name and SQLQuery are required. From C#, omitted optional object arguments are sent
        /// as Type.Missing and reach the native side as a missing VARIANT. FolderOrArrayOfFolders
        /// takes one folder or an array in a single VARIANT.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020004)]
        RDOSearch AddCustom([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string SQLQuery, [Optional, In, MarshalAs(UnmanagedType.Struct)] object FolderOrArrayOfFolders, [In, MarshalAs(UnmanagedType.Struct), Optional] object Recursive, [Optional, In, MarshalAs(UnmanagedType.Struct)] object ExcludedFoldersArray);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOSearch AddUnreadMessages([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020006)]
        RDOSearch AddMarkedForFollowup([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOSearch AddUnreadOrMarkedForFollowup([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Importance may be omitted, in which case a missing VARIANT is sent.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOSearch AddImportantMail([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Importance);
        /// <summary>
        /// The address argument takes a single entry or an array in one VARIANT.
        /// AddFromSpecificPerson and AddSentToSpecificDistributionList use the same shape.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOSearch AddConversations([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.Struct)] object AddressEntryOrArrayOfAddressEntires);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002000a)]
        RDOSearch AddFromSpecificPerson([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.Struct)] object AddressEntryOrArrayOfAddressEntires);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x6002000b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOSearch AddSentDirectlyToMe([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002000c)]
        RDOSearch AddSentToSpecificDistributionList([MarshalAs(UnmanagedType.BStr), In] string Name, [In, MarshalAs(UnmanagedType.Struct)] object AddressEntryOrArrayOfAddressEntires);
        /// <summary>
        /// Size is a plain 32-bit integer passed by value rather than a VARIANT, so it must be
        /// supplied and cannot exceed Int32.MaxValue.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x6002000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOSearch AddLargeMessages([MarshalAs(UnmanagedType.BStr), In] string Name, [In] int Size);
        /// <summary>
        /// TimeSpec is an rdoTimePeriod value marshaled as its integer, and Value is a separate
        /// count. The age is therefore given as a unit plus a number, not as a date.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002000e)]
        RDOSearch AddOldMail([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] rdoTimePeriod TimeSpec, [In] int Value);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x6002000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOSearch AddWithAttachments([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020010)]
        RDOSearch AddWithSpecificWords([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string Words);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOSearch AddCategorized([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Categories);
    }
}
