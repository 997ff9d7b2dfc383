using System.Runtime.InteropServices;
namespace Redemption
{
	/// <summary>Объявление RDOLDAPAccount</summary>
	[ComImport, Guid("D4714885-2180-45F1-8C65-D97C20C184AB"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	public interface IRDOLDAPAccount : IRDOMAPIAccount
	{
		[DispId(12)]
		new void Delete();

		[DispId(14)]
		new void Save();

		/// <summary>
		/// FHidden marks these members as hidden. They still occupy vtable slots and must
		/// stay in order.
		/// </summary>
		[DispId(17)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		new void _ReservedMethod1();

		[DispId(18)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		new void _ReservedMethod2();

		/// <summary>
		/// Attribute order does not matter, but slot order does, so reserved methods must not be
		/// removed or reordered.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(19)]
		new void _ReservedMethod3();

		[DispId(20)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		new void _ReservedMethod4();

		[DispId(21)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		new void _ReservedMethod5();
	}
}
