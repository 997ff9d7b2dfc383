// Stand-in for Microsoft.Office.Interop.Outlook: the members of Outlook's object model that the
// add-in and the Redemption server stand-in call, as interfaces like the real interop assembly.
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Outlook
{
    public interface Application
    {
        NameSpace GetNamespace(string Type);
        Inspector ActiveInspector();
    }

    public interface NameSpace
    {
        void Logon([Optional] object Profile, [Optional] object Password, [Optional] object ShowDialog, [Optional] object NewSession);
    }

    public interface MailItem
    {
        Attachments Attachments { get; }
        bool Saved { get; }
        string Body { get; }
        void Save();
    }

    public interface Attachments
    {
        int Count { get; }
    }

    public interface Inspector
    {
        void Display([Optional] object Modal);
    }
}
