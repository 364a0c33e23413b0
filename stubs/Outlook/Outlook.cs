// Stand-in for the mail client (Outlook), a host program that cannot be had here: its object model,
// as far as the recorder and the add-in call it. Its state is the mail windows it has open, kept as
// text files in one folder that the add-in, the recorder and a person share: the folder that
// OUTLOOK_STUB_DIR names, by default "outlook-stub" in the temp path.
//   mail-window.txt   the mail open in a mail window (ActiveInspector; null when there is none)
//   reading-pane.txt  the reply open in the reading pane (ActiveInlineResponse; null when there is none)
// A mail file holds "To:", "Subject:" and one "Attachment:" line per attachment, a blank line, then the text.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Outlook
{
    public enum OlItemType { olMailItem = 0 }

    public enum OlImportance { olImportanceLow = 0, olImportanceNormal = 1 }

    public class _Application
    {
        internal static string Folder
        {
            get { return Environment.GetEnvironmentVariable("OUTLOOK_STUB_DIR") ?? Path.Combine(Path.GetTempPath(), "outlook-stub"); }
        }

        public _NameSpace Session { get; } = new _NameSpace();

        public _NameSpace GetNamespace(string Type) { return Session; }

        public Inspector ActiveInspector()
        {
            MailItem mail = MailItem.Open("mail-window.txt");
            return mail == null ? null : new Inspector(mail);
        }

        public Explorer ActiveExplorer() { return new Explorer(); }

        public object CreateItem(OlItemType ItemType) { return new MailItem(null); }
    }

    [ProgId("Outlook.Application")]
    public class Application : _Application { }

    public class _NameSpace
    {
        public Recipient CurrentUser { get; } = new Recipient(Environment.UserName + "@" + Environment.MachineName);

        public void Logon(object Profile = null, object Password = null, object ShowDialog = null, object NewSession = null) { }
    }

    public class Recipient
    {
        public Recipient(string address) { AddressEntry = new AddressEntry(address); }
        public string Address { get { return AddressEntry.Address; } }
        public AddressEntry AddressEntry { get; }
    }

    public class AddressEntry
    {
        public AddressEntry(string address) { Address = address; }
        public string Type { get { return "SMTP"; } }
        public string Address { get; }
        public ExchangeUser GetExchangeUser() { return new ExchangeUser(Address); }
    }

    public class ExchangeUser
    {
        public ExchangeUser(string address) { PrimarySmtpAddress = address; }
        public string PrimarySmtpAddress { get; }
    }

    public class Inspector
    {
        public Inspector(MailItem item) { CurrentItem = item; }
        public dynamic CurrentItem { get; }
    }

    public class Explorer
    {
        public object ActiveInlineResponse { get { return MailItem.Open("reading-pane.txt"); } }

        // The selected mail is the one whose reply stands in the reading pane.
        public Selection Selection { get { return new Selection(ActiveInlineResponse); } }
    }

    public class Selection
    {
        private readonly List<object> items = new List<object>();
        public Selection(object item) { if (item != null) items.Add(item); }
        public object this[object Index] { get { return items[Convert.ToInt32(Index) - 1]; } }
    }

    public class UserProperties
    {
        public _NameSpace Session { get; } = new _NameSpace();
    }

    public class MailItem
    {
        private string file;
        private string to = "", subject = "", body = "";

        internal MailItem(string file)
        {
            this.file = file;
            Attachments = new Attachments(this);
        }

        public Attachments Attachments { get; }
        public UserProperties UserProperties { get; } = new UserProperties();
        public OlImportance Importance { get; set; } = OlImportance.olImportanceNormal;
        public string To { get { return to; } set { to = value; Save(); } }
        public string Subject { get { return subject; } set { subject = value; Save(); } }
        public string Body { get { return body; } set { body = value; Save(); } }

        // Opens the mail in a mail window and prints it.
        public void Display(object Modal = null)
        {
            file = Path.Combine(_Application.Folder, "mail-window.txt");
            Save();
            Console.WriteLine(this);
        }

        internal void Save()
        {
            if (file == null) return;
            Directory.CreateDirectory(Path.GetDirectoryName(file));
            File.WriteAllText(file, ToString());
        }

        public override string ToString()
        {
            var text = "To: " + to + "\nSubject: " + subject + "\n";
            foreach (string path in Attachments.Paths) text += "Attachment: " + path + "\n";
            return text + "\n" + body;
        }

        internal static MailItem Open(string name)
        {
            string file = Path.Combine(_Application.Folder, name);
            if (!File.Exists(file)) return null;
            var mail = new MailItem(file);
            string[] lines = File.ReadAllText(file).Replace("\r\n", "\n").Split('\n');
            int i = 0;
            for (; i < lines.Length && lines[i] != ""; i++)
            {
                if (lines[i].StartsWith("To: ")) mail.to = lines[i].Substring(4);
                else if (lines[i].StartsWith("Subject: ")) mail.subject = lines[i].Substring(9);
                else if (lines[i].StartsWith("Attachment: ")) mail.Attachments.Paths.Add(lines[i].Substring(12));
            }
            mail.body = string.Join("\n", lines, Math.Min(i + 1, lines.Length), Math.Max(lines.Length - i - 1, 0));
            return mail;
        }
    }

    public class Attachments
    {
        private readonly MailItem mail;
        internal readonly List<string> Paths = new List<string>();

        internal Attachments(MailItem mail) { this.mail = mail; }

        public void Add(object Source)
        {
            string path = Path.GetFullPath(Source.ToString());
            if (!File.Exists(path)) throw new FileNotFoundException("Cannot add the attachment: the file does not exist.", path);
            Paths.Add(path);
            mail.Save();
        }
    }
}
