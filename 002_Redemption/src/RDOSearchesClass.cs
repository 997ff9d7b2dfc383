/*
 * Wraps a native COM collection of RDOSearch objects so .NET code can index it, walk it with
 * foreach and create searches through a family of Add methods. No method has a managed body: the
 * runtime forwards each call to the native object, turning strings into BSTRs, object arguments
 * into VARIANTs and returned interfaces into runtime-callable wrappers. Every Add method takes
 * Name as its first argument and returns the new RDOSearch as an interface. The class declares no
 * fields, so calls share no managed state and need no particular order.
 */
namespace Redemption
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this Guid makes constructing the class create the COM object registered under
    /// that identifier. ClassInterfaceType.None means no class interface is generated, so callers
    /// reach the members through the implemented interfaces or the declarations below.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("501E8D7A-F688-4F05-B528-D4720759F802")]
    public class RDOSearchesClass : IRDOSearches, RDOSearches, IEnumerable
    {
        /// <summary>
        /// Index is marshaled as a VARIANT, so whatever key type the native collection accepts can
        /// be passed through unchanged. The DispId lets late-bound callers reach the same member.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030001)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOSearch Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// DispId -4 is the standard enumeration identifier. The custom marshaler turns the native
        /// IEnumVARIANT into an IEnumerator, which is what lets foreach walk the collection.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// The three trailing VARIANT parameters are optional, so callers may omit them. Name and
        /// SQLQuery must always be supplied and travel as BSTRs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030004)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOSearch AddCustom([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string SQLQuery, [In, MarshalAs(UnmanagedType.Struct), Optional] object FolderOrArrayOfFolders, [Optional, MarshalAs(UnmanagedType.Struct), In] object Recursive, [Optional, MarshalAs(UnmanagedType.Struct), In] object ExcludedFoldersArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030005)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOSearch AddUnreadMessages([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [return: MarshalAs(UnmanagedType.Interface)][DispId(0x60030006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern RDOSearch AddMarkedForFollowup([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [return: MarshalAs(UnmanagedType.Interface)][DispId(0x60030007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern RDOSearch AddUnreadOrMarkedForFollowup([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Importance is an optional VARIANT, so callers may pass only Name.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)][MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030008)]
        public virtual extern RDOSearch AddImportantMail([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.Struct), Optional] object Importance);
        /// <summary>
        /// The address argument is required here, not optional, and is passed as a VARIANT. A
        /// VARIANT can hold either a single object or an array, so both fit the marshaled type.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)][DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern RDOSearch AddConversations([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.Struct)] object AddressEntryOrArrayOfAddressEntires);
        [return: MarshalAs(UnmanagedType.Interface)][MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000a)]
        public virtual extern RDOSearch AddFromSpecificPerson([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.Struct)] object AddressEntryOrArrayOfAddressEntires);
        [DispId(0x6003000b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOSearch AddSentDirectlyToMe([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [return: MarshalAs(UnmanagedType.Interface)][DispId(0x6003000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern RDOSearch AddSentToSpecificDistributionList([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.Struct)] object AddressEntryOrArrayOfAddressEntires);
        /// <summary>
        /// Size is a plain int passed by value, with no VARIANT wrapping.
        /// </summary>
        [DispId(0x6003000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOSearch AddLargeMessages([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int Size);
        /// <summary>
        /// TimeSpec is passed as an rdoTimePeriod enum value together with the int Value. Both are
        /// plain by-value arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000e)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOSearch AddOldMail([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] rdoTimePeriod TimeSpec, [In] int Value);
        [DispId(0x6003000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOSearch AddWithAttachments([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030010)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern RDOSearch AddWithSpecificWords([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string Words);
        /// <summary>
        /// Categories is the only optional argument of this method and travels as a VARIANT.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)][DispId(0x60030011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern RDOSearch AddCategorized([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Categories);
    }
}
