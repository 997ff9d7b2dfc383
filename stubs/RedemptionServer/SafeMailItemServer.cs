// Stand-in for Redemption's SafeMailItem server: registered with the COM activation stand-in
// (stubs/ole32), so that New SafeMailItem reaches it. Item takes the Outlook item, Body reads
// that item's body.
using System;
using System.Runtime.InteropServices;
using Redemption;
using Outlook = Microsoft.Office.Interop.Outlook;

namespace RedemptionServer
{
    [ComVisible(true), ClassInterface(ClassInterfaceType.None)]
    public class SafeMailItemServer : _ISafeItem
    {
        private object m_Item;

        public object Item
        {
            get { return m_Item; }
            set { m_Item = value; }
        }

        public string Body
        {
            get { return ((Outlook.MailItem)m_Item).Body; }
        }
    }

    [ComImport, Guid("00000001-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IClassFactory
    {
        [PreserveSig]
        int CreateInstance(IntPtr Outer, ref Guid Iid, out IntPtr Instance);
    }

    /// <summary>
    /// Makes a new SafeMailItemServer for each activation, handed out as the interface asked for.
    /// </summary>
    [ComVisible(true), ClassInterface(ClassInterfaceType.None)]
    public class SafeMailItemFactory : IClassFactory
    {
        public int CreateInstance(IntPtr Outer, ref Guid Iid, out IntPtr Instance)
        {
            IntPtr unknown = Marshal.GetIUnknownForObject(new SafeMailItemServer());
            int hr = Marshal.QueryInterface(unknown, ref Iid, out Instance);
            Marshal.Release(unknown);
            return hr;
        }
    }

    public static class Server
    {
        private const uint CLSCTX_INPROC_SERVER = 1;
        private const uint REGCLS_MULTIPLEUSE = 1;
        private static uint m_Cookie;

        [DllImport("ole32.dll")]
        private static extern int CoRegisterClassObject([In] ref Guid Clsid, [MarshalAs(UnmanagedType.IUnknown)] object Unknown, uint Context, uint Flags, out uint Cookie);

        /// <summary>
        /// Registers the SafeMailItem class once per process, as installing Redemption does.
        /// </summary>
        public static void Register()
        {
            if (m_Cookie != 0) return;
            Guid clsid = typeof(SafeMailItemClass).GUID;
            Marshal.ThrowExceptionForHR(CoRegisterClassObject(ref clsid, new SafeMailItemFactory(), CLSCTX_INPROC_SERVER, REGCLS_MULTIPLEUSE, out m_Cookie));
        }
    }
}
