/*
 * Declares the COM dual interface of one link object; Delete is its only member.
 */
using System.Runtime.InteropServices;
namespace Redemption
{
	/// <summary>Объявление RDOLink</summary>
	[ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), Guid("B1442519-608B-4607-8168-DDC2A983525B")]
	public interface IRDOLink
	{
		[DispId(1610743811)]
		void Delete();
	}
}
