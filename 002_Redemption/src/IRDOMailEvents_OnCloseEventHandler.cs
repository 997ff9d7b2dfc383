/*
 * Parameterless handler matching IRDOMailEvents.OnClose; not exposed to COM.
 */
using System.Runtime.InteropServices;
namespace Redemption
{
	[ComVisible(false)]
	public delegate void IRDOMailEvents_OnCloseEventHandler();
}
