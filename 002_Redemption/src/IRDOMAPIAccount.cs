/*
 * Declares the COM dual interface of a MAPI account, deriving from IRDOAccount. It redeclares
 * Delete, Save and five hidden reserved methods so that their vtable slots line up.
 * IRDOLDAPAccount repeats this same list in the same order.
 */
using System.Runtime.InteropServices;
namespace Redemption
{
	/// <summary>Объявление RDOMAPIAccount</summary>
	[ComImport, Guid("26BA706B-B151-4E19-BEC2-77E382739ECC"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	public interface IRDOMAPIAccount : IRDOAccount
	{
		[DispId(12)]
		new void Delete();

		[DispId(14)]
		new void Save();

		[DispId(17)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		new void _ReservedMethod1();

		[DispId(18)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		new void _ReservedMethod2();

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
