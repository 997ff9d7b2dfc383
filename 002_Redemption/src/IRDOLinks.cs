/*
 * Declares a COM dual collection of RDOLink objects. It offers lookup by a VARIANT index, Add from
 * an IDispatch object, Remove, Clear and enumeration.
 */
using System.Runtime.InteropServices;
using System.Collections;
namespace Redemption
{
	/// <summary>Объявление RDOLinks</summary>
	[ComImport, Guid("263FD351-546E-4CE8-BDB4-C7F1856B428B"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	public interface IRDOLinks : IEnumerable
	{
		[DispId(1610743810)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOLink Item([In, MarshalAs(UnmanagedType.Struct)] object Index);

		[DispId(1610743811)]
		[return: MarshalAs(UnmanagedType.Interface)]
		RDOLink Add([In, MarshalAs(UnmanagedType.IDispatch)] object Item);

		[DispId(1610743812)]
		void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);

		[DispId(1610743813)]
		void Clear();

		/// <summary>
		/// DispId -4 is the standard new-enum id. The custom marshaler wraps the returned COM
		/// IEnumVARIANT as an IEnumerator, so foreach works. The `new` modifier hides
		/// IEnumerable.GetEnumerator.
		/// </summary>
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-4)]
		new IEnumerator GetEnumerator();
	}
}
