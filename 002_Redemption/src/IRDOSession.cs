/*
 * Declares the COM session interface that serves as the entry point to the mail data. A caller
 * logs on to a profile, an Exchange mailbox or a PST file. It then resolves stores, folders,
 * messages, address entries and address lists from entry ID strings or paths, and finishes with
 * Logoff. Many parameters are optional VARIANTs, so C# callers can omit them and the native side
 * receives them as missing.
 */
namespace Redemption
{
    using System;
    using System.ComponentModel;
    using System.Diagnostics.CodeAnalysis;
    using System.IO;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security;

    /// <summary>
    /// This is a dual interface, so early-bound calls use vtable slots in declaration order and
    /// late-bound calls use the DispIds. Moving a member changes the slot it occupies.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), Guid("E54C5168-AA8C-405F-9C14-A4037302BD9D")]
    public interface IRDOSession
    {
        /// <summary>
        /// Every Logon argument is optional. From C#, omitted ones are sent as Type.Missing, so
        /// Logon() with no arguments leaves each choice, including the profile, to the native side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        void Logon([In, MarshalAs(UnmanagedType.Struct), Optional] object ProfileName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Password, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ShowDialog, [Optional, In, MarshalAs(UnmanagedType.Struct)] object NewSession, [MarshalAs(UnmanagedType.Struct), In, Optional] object ParentWindowHandle, [MarshalAs(UnmanagedType.Struct), Optional, In] object NoMail);
        /// <summary>
        /// Unlike Logon, both User and ServerName are required BSTRs and there are no optional
        /// arguments. LogonExchangeMailboxEx adds prompt, RPC-over-HTTP, proxy and principal
        /// options.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LogonExchangeMailbox([In, MarshalAs(UnmanagedType.BStr)] string User, [In, MarshalAs(UnmanagedType.BStr)] string ServerName);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        RDOFolder GetDefaultFolder([In] rdoDefaultFolders FolderType);
        /// <summary>
        /// The message ID is a required BSTR, while the store ID and flags are optional VARIANTs.
        /// GetFolderFromID uses the same shape.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOMail GetMessageFromID([In, MarshalAs(UnmanagedType.BStr)] string EntryIDMessage, [In, MarshalAs(UnmanagedType.Struct), Optional] object EntryIDStore, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Flags);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOFolder GetFolderFromID([In, MarshalAs(UnmanagedType.BStr)] string EntryIDFolder, [Optional, In, MarshalAs(UnmanagedType.Struct)] object EntryIDStore, [Optional, In, MarshalAs(UnmanagedType.Struct)] object Flags);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOStore GetStoreFromID([In, MarshalAs(UnmanagedType.BStr)] string EntryIDStore, [MarshalAs(UnmanagedType.Struct), In, Optional] object Flags);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOAddressEntry GetAddressEntryFromID([In, MarshalAs(UnmanagedType.BStr)] string EntryID, [Optional, In, MarshalAs(UnmanagedType.Struct)] object Flags);
        /// <summary>
        /// The bool result has no MarshalAs, so it uses the COM interop default of VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        bool CompareEntryIDs([MarshalAs(UnmanagedType.BStr), In] string EntryID1, [In, MarshalAs(UnmanagedType.BStr)] string EntryID2);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        RDOAddressList GetAddressListFromID([In, MarshalAs(UnmanagedType.BStr)] string EntryID, [Optional, In, MarshalAs(UnmanagedType.Struct)] object Flags);
        /// <summary>
        /// NameOrAddressOrObject is a VARIANT, so a name, an address string or an object can be
        /// passed. rdoDefaultFolder chooses which folder of that mailbox is returned.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOFolder GetSharedDefaultFolder([In, MarshalAs(UnmanagedType.Struct)] object NameOrAddressOrObject, [In] rdoDefaultFolders rdoDefaultFolder);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOStore GetSharedMailbox([In, MarshalAs(UnmanagedType.Struct)] object NameOrAddressOrObject);
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Logoff();
        /// <summary>
        /// CreateNew has DefaultParameterValue(false), so omitting it passes false. The
        /// object-typed optionals send a missing VARIANT instead.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOMail GetMessageFromMsgFile([MarshalAs(UnmanagedType.BStr), In] string FileName, [Optional, DefaultParameterValue(false), In] bool CreateNew);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020016)]
        RDOFolder GetFolderFromPath([In, MarshalAs(UnmanagedType.BStr)] string FolderPath);
        /// <summary>
        /// Both IDs are plain integers passed by value, and both must be given.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020019)]
        void SetLocaleIDs([In] int LocaleID, [In] int CodePageID);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x6002001e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOMail CreateMessageFromMsgFile([MarshalAs(UnmanagedType.BStr), In] string FileName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object MessageType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object FileFormat);
        /// <summary>
        /// Only Path is required. Format, DisplayName, Password and Encryption are optional
        /// VARIANTs and are sent as missing when omitted from C#.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002001f)]
        RDOPstStore LogonPstStore([In, MarshalAs(UnmanagedType.BStr)] string Path, [In, MarshalAs(UnmanagedType.Struct), Optional] object Format, [MarshalAs(UnmanagedType.Struct), In, Optional] object DisplayName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Password, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Encryption);
        /// <summary>
        /// FHidden marks this member hidden in the type library. It is still callable
        /// through this interface.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x60020021), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LogonExchangeMailboxEx([In, MarshalAs(UnmanagedType.BStr)] string User, [In, MarshalAs(UnmanagedType.BStr)] string ServerName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CanShowPrompt, [Optional, In, MarshalAs(UnmanagedType.Struct)] object UseRpcOverHttp, [Optional, In, MarshalAs(UnmanagedType.Struct)] object HttpProxyServer, [MarshalAs(UnmanagedType.Struct), Optional, In] object PrincipalName);
        /// <summary>
        /// All five arguments are optional VARIANTs, so PickFolder() can be called bare.
        /// ParentWindow is a VARIANT rather than an IntPtr, so a window handle has to be boxed.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020022), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RDOFolder PickFolder([In, Optional, MarshalAs(UnmanagedType.Struct)] object SelectedFolder, [In, MarshalAs(UnmanagedType.Struct), Optional] object Caption, [MarshalAs(UnmanagedType.Struct), In, Optional] object ParentWindow, [MarshalAs(UnmanagedType.Struct), In, Optional] object Flags, [MarshalAs(UnmanagedType.Struct), Optional, In] object AllowedFolderType);
        /// <summary>
        /// ProfileOrFileName is an optional VARIANT that takes either a profile or a file name in
        /// the same slot.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020024)]
        RDONicknames GetNicknames([In, Optional, MarshalAs(UnmanagedType.Struct)] object ProfileOrFileName);
    }
}
