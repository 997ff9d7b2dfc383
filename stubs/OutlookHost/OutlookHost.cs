// Stand-in for Outlook: loads the add-in by its ProgId and calls it through IDTExtensibility2,
// composes one mail in an inspector and sends it. Sending fires ItemSend at every sink advised
// on the application's events connection point, through the sink's events interface by DISPID as
// Outlook calls it; a sink that sets Cancel holds the mail.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using Extensibility;
using Outlook = Microsoft.Office.Interop.Outlook;

namespace OutlookHost
{
    public class Program
    {
        /// <summary>
        /// OutlookHost.exe "BODY" ATTACHMENTS: loads the add-in beside it, sends one mail with that
        /// body and that many attachments, and prints whether it went or was held.
        /// </summary>
        public static int Main(string[] args)
        {
            if (args.Length != 2)
            {
                Console.Error.WriteLine("usage: OutlookHost.exe \"BODY\" ATTACHMENTS");
                return 2;
            }
            string addInPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Attached4Sure.dll");
            // Outlook's working directory, where the add-in's paths are resolved.
            Environment.CurrentDirectory = "/";
            // What installing Redemption does: its server answers COM activation.
            RedemptionServer.Server.Register();

            Application app = new Application();
            IDTExtensibility2 addIn = Load(addInPath);
            Array custom = new object[0];
            addIn.OnConnection(app, ext_ConnectMode.ext_cm_Startup, null, ref custom);
            addIn.OnStartupComplete(ref custom);

            MailItem mail = app.Compose(args[0], int.Parse(args[1]));
            Console.WriteLine(app.Send(mail) ? "The mail went." : "The mail was held.");

            addIn.OnBeginShutdown(ref custom);
            addIn.OnDisconnection(ext_DisconnectMode.ext_dm_HostShutdown, ref custom);
            return 0;
        }

        /// <summary>
        /// Creates the class whose ProgId is Attached4Sure.Connect, as Outlook does from the
        /// add-in's registration.
        /// </summary>
        public static IDTExtensibility2 Load(string addInPath)
        {
            Type type = Assembly.LoadFrom(addInPath).GetTypes().First(t =>
            {
                ProgIdAttribute progId = t.GetCustomAttribute<ProgIdAttribute>();
                return progId != null && progId.Value == "Attached4Sure.Connect";
            });
            return (IDTExtensibility2)Activator.CreateInstance(type);
        }
    }

    public class Application : Outlook.Application, UCOMIConnectionPointContainer
    {
        public static readonly Guid ApplicationEvents = new Guid("0006300E-0000-0000-C000-000000000046");
        public const int DISPID_ItemSend = 61442;
        private const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);

        public readonly ConnectionPoint Events;
        public readonly NameSpace Mapi = new NameSpace();
        private Inspector m_ActiveInspector;

        public Application()
        {
            Events = new ConnectionPoint(this, ApplicationEvents);
        }

        public Outlook.NameSpace GetNamespace(string Type)
        {
            return Mapi;
        }

        public Outlook.Inspector ActiveInspector()
        {
            return m_ActiveInspector;
        }

        public MailItem Compose(string body, int attachments)
        {
            MailItem mail = new MailItem(body, attachments);
            m_ActiveInspector = new Inspector();
            return mail;
        }

        /// <summary>
        /// Fires ItemSend at each advised sink with Cancel passed by reference; true when the mail
        /// went.
        /// </summary>
        public bool Send(object item)
        {
            bool cancel = false;
            foreach (object sink in Events.Sinks)
            {
                MethodInfo itemSend = Events.EventsInterface(sink).GetMethods().FirstOrDefault(m =>
                {
                    DispIdAttribute dispId = m.GetCustomAttribute<DispIdAttribute>();
                    return dispId != null && dispId.Value == DISPID_ItemSend;
                });
                if (itemSend == null) continue;
                object[] arguments = { item, cancel };
                itemSend.Invoke(sink, arguments);
                cancel = (bool)arguments[1];
            }
            return !cancel;
        }

        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP)
        {
            if (riid != ApplicationEvents) throw new COMException("No such connection point.", CONNECT_E_NOCONNECTION);
            ppCP = Events;
        }

        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }
    }

    public class ConnectionPoint : UCOMIConnectionPoint
    {
        private readonly UCOMIConnectionPointContainer m_Container;
        private readonly Guid m_Iid;
        private const int CONNECT_E_CANNOTCONNECT = unchecked((int)0x80040202);
        private readonly Dictionary<int, object> m_Sinks = new Dictionary<int, object>();
        private int m_LastCookie;

        public ConnectionPoint(UCOMIConnectionPointContainer container, Guid iid)
        {
            m_Container = container;
            m_Iid = iid;
        }

        public IEnumerable<object> Sinks
        {
            get { return m_Sinks.Values.ToArray(); }
        }

        /// <summary>
        /// The interface by which the sink answers this point's IID, as COM's QueryInterface finds it.
        /// </summary>
        public Type EventsInterface(object sink)
        {
            return sink.GetType().GetInterfaces().FirstOrDefault(i => i.GUID == m_Iid);
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            if (EventsInterface(pUnkSink) == null) throw new COMException("The sink does not implement the events interface.", CONNECT_E_CANNOTCONNECT);
            pdwCookie = ++m_LastCookie;
            m_Sinks.Add(pdwCookie, pUnkSink);
        }

        public void Unadvise(int dwCookie)
        {
            if (!m_Sinks.Remove(dwCookie)) throw new COMException("Not advised.", unchecked((int)0x80040200));
        }

        public void GetConnectionInterface(out Guid pIID)
        {
            pIID = m_Iid;
        }

        public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC)
        {
            ppCPC = m_Container;
        }

        public void EnumConnections(out UCOMIEnumConnections ppEnum)
        {
            throw new NotImplementedException();
        }
    }

    public class NameSpace : Outlook.NameSpace
    {
        public string Profile;

        /// <summary>
        /// With the profile omitted, logs on to the default one.
        /// </summary>
        public void Logon(object Profile, object Password, object ShowDialog, object NewSession)
        {
            this.Profile = Profile is string ? (string)Profile : "default";
        }
    }

    [ComVisible(true)]
    public class MailItem : Outlook.MailItem
    {
        private readonly string m_Body;
        private readonly Attachments m_Attachments;
        private bool m_Saved;

        public MailItem(string body, int attachments)
        {
            m_Body = body;
            m_Attachments = new Attachments(attachments);
        }

        public Outlook.Attachments Attachments { get { return m_Attachments; } }
        public bool Saved { get { return m_Saved; } }
        public string Body { get { return m_Body; } }

        public void Save()
        {
            m_Saved = true;
        }
    }

    public class Attachments : Outlook.Attachments
    {
        private readonly int m_Count;

        public Attachments(int count)
        {
            m_Count = count;
        }

        public int Count { get { return m_Count; } }
    }

    public class Inspector : Outlook.Inspector
    {
        public int Displayed;

        public void Display(object Modal)
        {
            Displayed++;
        }
    }
}
