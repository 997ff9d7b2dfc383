/*
 * Declares the COM interface types and empty enums that the Redemption wrapper classes implement,
 * take or return, such as RDOFolder from RDOSearchFolderClass.MoveTo and rdoTimePeriod for
 * RDOSearchesClass.AddOldMail. Each Guid is the IID the runtime passes to QueryInterface when a
 * COM object is cast to that interface, so it must match the COM side. No interface here declares
 * members of its own: calls go through the base interfaces they inherit, and the empty ones can
 * only be held and passed back to COM.
 */
namespace Redemption
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Coclass interfaces. Each shares the IID of its default interface and adds the event
    /// interface of the class's event source; CoClass names the class that New creates.
    /// </summary>
    [ComImport, Guid("D85047E0-7767-4D48-86B6-28BDB5728ABB"), CoClass(typeof(RDOMailClass))]
    public interface RDOMail : IRDOMail, IRDOMailEvents_Event { }

    /// <summary>
    /// RDOMeetingItem and RDONoteItem inherit the same IRDOMailEvents_Event as RDOMail, so all
    /// three expose one mail event interface.
    /// </summary>
    [ComImport, Guid("3FE12D4F-CD08-4DAC-9DBB-D3107C63A169"), CoClass(typeof(RDOMeetingItemClass))]
    public interface RDOMeetingItem : IRDOMeetingItem, IRDOMailEvents_Event { }

    [ComImport, Guid("5BA25695-866B-4043-8387-5E523079EB9A"), CoClass(typeof(RDONoteItemClass))]
    public interface RDONoteItem : IRDONoteItem, IRDOMailEvents_Event { }

    /// <summary>
    /// With no event interface in its base list, RDONickName has nothing to subscribe to; the same
    /// holds for RDONicknames, RDOSearches and MAPIFolder.
    /// </summary>
    [ComImport, Guid("CE2FA5A0-AC17-413A-AFC5-5E8A76CBAD61"), CoClass(typeof(RDONickNameClass))]
    public interface RDONickName : IRDONickName { }

    [ComImport, Guid("61B2B0C1-5F1C-4DB8-8FF4-CF9BCB7C834B"), CoClass(typeof(RDONicknamesClass))]
    public interface RDONicknames : IRDONicknames { }

    /// <summary>
    /// RDOSearchFolderClass lists both this interface and IRDOFolderEvents_Event, which matches the
    /// Redemption.IRDOFolderEvents source named in its ComSourceInterfaces attribute.
    /// </summary>
    [ComImport, Guid("3E8341D4-E4A2-4071-B9AD-E2D793136647"), CoClass(typeof(RDOSearchFolderClass))]
    public interface RDOSearchFolder : IRDOSearchFolder, IRDOFolderEvents_Event { }

    [ComImport, Guid("9EA8E230-FF38-4752-9396-D0EC0BB9452F"), CoClass(typeof(RDOSearchesClass))]
    public interface RDOSearches : IRDOSearches { }

    [ComImport, Guid("31CE2164-4D5C-4508-BCA7-B10E11D08E6B"), CoClass(typeof(MAPIFolderClass))]
    public interface MAPIFolder : ISafeMAPIFolder { }

    /// <summary>
    /// Interfaces over a default interface that no class here implements.
    /// </summary>
    [ComImport, Guid("396d96a3-d780-48b2-9556-866e1f1604d6"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOAccount : IRDOAccount { }

    /// <summary>
    /// With no InterfaceType attribute, the runtime treats these interfaces as dual, which agrees
    /// with the FDual flag; the TypeLibType flags describe the type for type-library tools. Guid
    /// strings parse regardless of case, so the lowercase IIDs are the same values as uppercase
    /// ones.
    /// </summary>
    [ComImport, Guid("2486178b-171f-4bdf-a880-1359e642ac3f"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOAccountOrderList : IRDOAccountOrderList { }

    [ComImport, Guid("ead0659f-52df-48e4-b758-5e4c05996dcc"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOAction : IRDOAction { }

    [ComImport, Guid("31aeb3b1-8cb7-490f-a0dc-ab76f0c56483"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOAddressEntries : IRDOAddressEntries { }

    /// <summary>
    /// RDOItems is the only interface in this group that also inherits an event interface,
    /// IRDOItemsEvents_Event, whose event provider the tests exercise.
    /// </summary>
    [ComImport, Guid("F8408EB8-6B65-4704-810C-29795E67C0DD"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOItems : IRDOItems, IRDOItemsEvents_Event { }

    [ComImport, Guid("B1442519-608B-4607-8168-DDC2A983525B"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOLink : IRDOLink { }

    [ComImport, Guid("19C7D2A9-DCF8-4459-A142-11AC87397917"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOTaskItem : IRDOTaskItem { }

    [ComImport, Guid("5C61669E-F0CE-4126-B365-316588E6228F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface SafeRecipient : ISafeRecipient { }

    /// <summary>
    /// RDOFolder adds nothing to IRDOFolder, which is empty, so an RDOFolder returned by MoveTo can
    /// be passed to another call but offers no member to call through this type.
    /// </summary>
    [ComImport, Guid("66DA4031-E756-4A76-B2D5-3015B74867A0"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOFolder : IRDOFolder { }

    /// <summary>
    /// Types that the files name but whose members none of them call.
    /// </summary>
    [ComImport, Guid("2FF5151A-B529-4793-B9AB-5EAB269D1FBA"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IRDOFolder { }

    [ComImport, Guid("89C07151-93A0-47EF-B4E1-D7A5EF58003A"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface _MAPIProp { }

    [ComImport, Guid("8CE59F6C-E387-439D-94B8-34F241FED33F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface _IBaseItem { }

    [ComImport, Guid("91E2B465-65B1-4CA9-9229-003B66F0949E"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface _Restriction { }

    [ComImport, Guid("049D6B2B-6A62-4332-B077-C750384F790C"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface MessageItem { }

    /// <summary>
    /// NamedProperty and PropList come back from GetNamesFromIDs and GetPropList on
    /// RDOSearchFolderClass; to call anything on them, a caller must cast to another interface,
    /// which makes the runtime call QueryInterface and throw InvalidCastException if the object
    /// refuses.
    /// </summary>
    [ComImport, Guid("89B6AA60-228C-4D65-B336-FBE4AD36DA2D"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface NamedProperty { }

    [ComImport, Guid("EDA80940-AB30-4B4E-817C-263206AD7B31"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface PropList { }

    [ComImport, Guid("A0E8CE77-29E9-45C2-89B6-4A773B815805"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOAddressEntry { }

    [ComImport, Guid("E38F6C8C-C60B-4315-BD60-63C17F7A950B"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOAddressList { }

    [ComImport, Guid("E4172E83-4D6F-4C65-B955-362E9DD9902E"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOAddressLists { }

    [ComImport, Guid("701BF29C-C397-44AE-A477-34AFF82033CA"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOAppointmentItem { }

    [ComImport, Guid("29B6254A-2879-40C5-B299-AD3711DE757A"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOFreeBusySlot { }

    [ComImport, Guid("45F572AE-BDD3-4708-9663-C1E909A1A4CE"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOPstStore { }

    [ComImport, Guid("D63F9B68-66A1-4E91-A0FE-D8771C27AACF"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDORecipients { }

    [ComImport, Guid("0F237B09-2BBB-45D9-B250-94CF49D55C52"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDORecurrencePattern { }

    /// <summary>
    /// RDOSearch is what Item and every Add method of RDOSearchesClass return.
    /// </summary>
    [ComImport, Guid("2D11298D-D63A-4BE7-937E-E9BCBA3196E1"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOSearch { }

    [ComImport, Guid("80BA16F4-8A55-4278-9BA1-B2F013281A1B"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface RDOStore { }

    /// <summary>
    /// Event interfaces of classes that declare no events.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IRDOMailEvents_Event { }

    /// <summary>
    /// Like IRDOMailEvents_Event, this has no ComEventInterface attribute and no events, so
    /// implementing it adds no event members, and Source.Events&lt;T&gt; in the tests gets null for
    /// its provider attribute.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IRDOFolderEvents_Event { }

    /// <summary>
    /// Enums named as parameter types; no file names a member.
    /// </summary>
    public enum rdoAccountCategory { }

    public enum rdoDefaultFolders { }

    public enum rdoMessageAction { }

    public enum rdoTaskResponse { }

    /// <summary>
    /// An enum with no members still has int as its underlying type, so any int converts to it by
    /// cast: (rdoTimePeriod)7 reaches COM as 7, and default(rdoTimePeriod) is 0.
    /// </summary>
    public enum rdoTimePeriod { }

    public enum RestrictionKind { }
}
