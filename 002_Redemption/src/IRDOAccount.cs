/*
 * Declares managed views of COM interfaces for accounts and their ordering, actions, the address
 * book, address entry collections and the address book search path, plus delegates that match one
 * event interface. None of these methods has a managed body. ComImport and InternalCall pass every
 * call to the COM object behind the runtime wrapper, and the attributes on each argument and
 * result decide how it is marshalled. The collection interfaces expose a DispId -4 GetEnumerator
 * whose custom marshaler wraps the object's IEnumVARIANT as an IEnumerator, so foreach works over
 * them. Parameters marked Struct travel as VARIANTs, and C# callers may leave out those also
 * marked Optional, which then go as Type.Missing.
 */
namespace Redemption 
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// TypeLibType marks the interface dual and dispatchable, so calls are bound by the DispId
    /// values below; the ids must stay as they are, even where the member order changes.
    /// </summary>
    [Guid("396d96a3-d780-48b2-9556-866e1f1604d6")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface IRDOAccount
    {
		/// <summary>
		/// Delete and Save take nothing and return nothing; a failing HRESULT from the COM object
		/// reaches the caller as an exception.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x0c)]
		void Delete();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x0e)]
		void Save();

		/// <summary>
		/// The hidden reserved methods hold vtable places. With no InterfaceType attribute the
		/// interface is dual, and the runtime binds each declared method in order to the next slot,
		/// so these must stay declared where they are. FHidden keeps them out of type library
		/// browsers.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(0x11)]
		void _ReservedMethod1();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(0x12)]
		void _ReservedMethod2();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(0x13)]
		void _ReservedMethod3();

		/// <summary>
		/// 20 and 21 continue the run after 0x13, written in decimal.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(20)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		void _ReservedMethod4();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(21)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		void _ReservedMethod5();
    }
    
    /// <summary>
    /// Ordered list of accounts whose Item takes a plain int rather than a VARIANT, so it can only
    /// be indexed by number.
    /// </summary>
    [Guid("2486178b-171f-4bdf-a880-1359e642ac3f")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOAccountOrderList : IEnumerable
    {
		/// <summary>
		/// The int goes through unchanged; whether counting starts at zero or one is decided by the
		/// COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAccount Item([In] int Index);

		/// <summary>
		/// Items come back from the enumerator typed as object and need a cast before account
		/// members can be used.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		IEnumerator GetEnumerator();
    }
    
    [Guid("ff711b41-292b-4de7-9f0e-96467a4e0d35")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOAccounts : IEnumerable
    {
		/// <summary>
		/// Item and Remove take the index as a VARIANT, unlike the order list, so a caller can pass
		/// whatever kind of key the COM object accepts, not only an int.
		/// </summary>
		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAccount Item([MarshalAs(UnmanagedType.Struct), In] object Index);

		[DispId(-4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		IEnumerator GetEnumerator();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);

		/// <summary>
		/// GetOrder takes an rdoAccountCategory value and returns a separate list whose Item is
		/// indexed by int.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAccountOrderList GetOrder([In] rdoAccountCategory AccountCategory);

		/// <summary>
		/// Both parameters are optional, so the dialog can be opened with no arguments at all.
		/// </summary>
		[DispId(0x60020007)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void DisplayAccountList(
			[In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd,
			[In, Optional, MarshalAs(UnmanagedType.Struct)] object ActiveTab);

		[DispId(0x60020008)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void DisplayNewAccountWizard([In, Optional, MarshalAs(UnmanagedType.Struct)] object ParentWnd);
    }
    
    /// <summary>
    /// Dispatch-only callback interface. A source calls these methods through IDispatch.Invoke by
    /// DispId 1 to 5, so a sink must keep these ids; the method names do not affect dispatch.
    /// </summary>
    [Guid("6b8e3f2f-8aae-4482-8492-4bbbf71000ce")]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IRDOAccountsEvents
    {
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		void AccountChange([MarshalAs(UnmanagedType.Interface), In] RDOAccount Account);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		void AccountAdd([MarshalAs(UnmanagedType.Interface), In] RDOAccount Account);

		/// <summary>
		/// AccountRemove reports only the numeric AccountID, while AccountBeforeRemove hands over
		/// the RDOAccount itself, so account details are still available as an object only in
		/// AccountBeforeRemove.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		void AccountRemove([In] int AccountID);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(4)]
		void AccountBeforeRemove([MarshalAs(UnmanagedType.Interface), In] RDOAccount Account);

		/// <summary>
		/// AccountOrderChange carries no argument; a handler has to read the order again, for
		/// example through GetOrder.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)]
		void AccountOrderChange();
    }
    
    /// <summary>
    /// Each delegate has the same parameters and marshalling as the IRDOAccountsEvents method named
    /// in its suffix. ComVisible(false) keeps the delegates out of what is exported to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void IRDOAccountsEvents_AccountAddEventHandler([MarshalAs(UnmanagedType.Interface), In] RDOAccount Account);
    
    [ComVisible(false)]
    public delegate void IRDOAccountsEvents_AccountBeforeRemoveEventHandler([In, MarshalAs(UnmanagedType.Interface)] RDOAccount Account);
    
    [ComVisible(false)]
    public delegate void IRDOAccountsEvents_AccountChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] RDOAccount Account);
    
    [ComVisible(false)]
    public delegate void IRDOAccountsEvents_AccountOrderChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void IRDOAccountsEvents_AccountRemoveEventHandler([In] int AccountID);
    
	/// <summary>
	/// Only Delete is declared here; removal is also reachable by int position through
	/// IRDOActions.Remove.
	/// </summary>
	[Guid("ead0659f-52df-48e4-b758-5e4c05996dcc")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[ComImport]
    public interface IRDOAction
    {
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60020012)]
		void Delete();
    }
    
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("5db66c43-f720-49f7-8be5-0cb4c537d713")]
    [ComImport()]
    public interface IRDOActions : IEnumerable
    {
		/// <summary>
		/// Add takes no arguments and returns an RDOAction, so anything about the new action is set
		/// afterwards on the returned object.
		/// </summary>
		[DispId(0x60020001)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAction Add();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60020002)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAction Item([MarshalAs(UnmanagedType.Struct), In] object Index);

		/// <summary>
		/// Remove takes an int while Item takes a VARIANT, so removal goes by position only.
		/// </summary>
		[DispId(0x60020003)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Remove([In] int Index);

		/// <summary>
		/// FHidden hides the enumerator from type library browsers, but foreach still reaches it
		/// through IEnumerable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Address book root: besides the members inherited from _MAPIProp, it resolves names, opens
    /// lists and entries by entry id, builds one-off entry ids and shows the address book dialog.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("3f5393d1-f833-4224-822e-68b3674f30c1")]
    public interface IRDOAddressBook : _MAPIProp
    {
		/// <summary>
		/// GetIDsFromNames takes the property set GUID as a BSTR and the ID as a VARIANT and
		/// returns an int. GetNamesFromIDs goes the other way, from an object passed as IUnknown
		/// and an int PropTag.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetIDsFromNames([In, MarshalAs(UnmanagedType.BStr)] string GUID,
							[In, MarshalAs(UnmanagedType.Struct)] object ID);

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		PropList GetPropList([In] int Flags, 
							 [Optional, In, MarshalAs(UnmanagedType.Struct)] object UseUnicode);

		[DispId(1)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		NamedProperty GetNamesFromIDs([In, MarshalAs(UnmanagedType.IUnknown)] object MAPIProp, 
									  [In] int PropTag);

		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void CopyTo([MarshalAs(UnmanagedType.Struct), In] object DestObj);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(6)]
		void Save();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x66)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAddressLists AddressLists([Optional, MarshalAs(UnmanagedType.Struct), In] object ShallowTraversal);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAddressList GetAddressListFromID([MarshalAs(UnmanagedType.BStr), In] string EntryID);

		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAddressEntry GetAddressEntryFromID([In, MarshalAs(UnmanagedType.BStr)] string EntryID);

		/// <summary>
		/// All nine parameters are optional VARIANTs, so a C# caller can name only those it needs,
		/// for example Title: and OneAddress:, and the rest go as missing. The chosen recipients
		/// come back as RDORecipients.
		/// </summary>
		[DispId(10)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDORecipients ShowAddressBook([MarshalAs(UnmanagedType.Struct), In, Optional] object Recipients,
									  [In, Optional, MarshalAs(UnmanagedType.Struct)] object Title, 
									  [Optional, MarshalAs(UnmanagedType.Struct), In] object OneAddress,
									  [MarshalAs(UnmanagedType.Struct), Optional, In] object ForceResolution,
									  [Optional, In, MarshalAs(UnmanagedType.Struct)] object RecipLists,
									  [In, MarshalAs(UnmanagedType.Struct), Optional] object ToLabel, 
									  [MarshalAs(UnmanagedType.Struct), Optional, In] object CcLabel, 
									  [MarshalAs(UnmanagedType.Struct), In, Optional] object BccLabel,
									  [Optional, MarshalAs(UnmanagedType.Struct), In] object ParentWindow);

		/// <summary>
		/// ResolveName returns a single RDOAddressEntry for the string, while ResolveNameEx returns
		/// an RDOAddressEntries collection for the same kind of input.
		/// </summary>
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAddressEntry ResolveName([MarshalAs(UnmanagedType.BStr), In] string Name, 
									[In, Optional, MarshalAs(UnmanagedType.Struct)] object ShowDialog, 
									[Optional, In, MarshalAs(UnmanagedType.Struct)] object ParentWnd);

		/// <summary>
		/// The entry id comes back as a BSTR string. The two bools marshal as VARIANT_BOOL, the COM
		/// interop default.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003000A)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string CreateOneOffEntryID([MarshalAs(UnmanagedType.BStr), In] string Name,
								   [MarshalAs(UnmanagedType.BStr), In] string AddressType, 
								   [In, MarshalAs(UnmanagedType.BStr)] string Address,
								   [In] bool SendRichInfo, 
								   [In] bool UseUnicode);

		[DispId(0x6003000B)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAddressEntries ResolveNameEx([MarshalAs(UnmanagedType.BStr), In] string Name);
    }
    
    /// <summary>
    /// Address entry collection offering both cursor-style stepping and indexed or foreach access.
    /// </summary>
    [ComImport, Guid("31aeb3b1-8cb7-490f-a0dc-ab76f0c56483"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOAddressEntries : IEnumerable
    {
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAddressEntry GetFirst();

		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(6)]
		RDOAddressEntry GetLast();

		/// <summary>
		/// GetNext and GetPrevious take no argument, so the position they step from is held by the
		/// COM object, not by the caller.
		/// </summary>
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAddressEntry GetNext();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAddressEntry GetPrevious();

		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOAddressEntry Item([In, MarshalAs(UnmanagedType.Struct)] object Index);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		IEnumerator GetEnumerator();
    }
    
	/// <summary>
	/// Search path editing interface. It does not extend IEnumerable, so it offers no foreach;
	/// entries are added, removed, located with IndexOf and moved with SetIndex.
	/// </summary>
	[Guid("ebcb6987-cb48-4083-87da-d5eda11fa2c3"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), ComImport()]
    public interface IRDOAddressBookSearchPath
    {
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(4)]
		void Add([MarshalAs(UnmanagedType.Struct), In] object AddressListOrEntryID);

		/// <summary>
		/// The value goes as a VARIANT, so an int index can pass here as well as a list object or
		/// entry id.
		/// </summary>
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Remove([MarshalAs(UnmanagedType.Struct), In] object AddressListOrEntryIdOrIndex);

		/// <summary>
		/// IndexOf returns an int position; how an absent item is reported is left to the COM
		/// object.
		/// </summary>
		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int IndexOf([MarshalAs(UnmanagedType.Struct), In] object AddressListOrEntryID);

		/// <summary>
		/// SetIndex moves the given list or entry id to the int Index; IndexOf can read its current
		/// position first.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		void SetIndex([In, MarshalAs(UnmanagedType.Struct)] object AddressListOrEntryID, [In] int Index);
    }
}
