/*
 * Parameterless handler matching IRDOMailEvents.OnDeleted; not exposed to COM.
 */
using System.Runtime.InteropServices;
namespace Redemption
{
	[ComVisible(false)]
	public delegate void IRDOMailEvents_OnDeletedEventHandler();
}
