// Stand-in for Microsoft.Office.Interop.Outlook: a mail item that, on Display or Send, is written as a MIME
// .eml file (attachments base64) into the outbox folder: $CVO_OUTBOX, else ~/ChartvizerOutbox. A displayed
// item is marked "X-Unsent: 1" so mail programs open it as a draft.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;

namespace Microsoft.Office.Interop.Outlook
{
    public enum OlItemType { olMailItem = 0 }
    public enum OlDefaultFolders { olFolderDeletedItems = 3, olFolderOutbox = 4, olFolderSentMail = 5, olFolderInbox = 6, olFolderDrafts = 16 }

    public class _Application
    {
        public NameSpace GetNamespace(string Type)
        {
            if (!string.Equals(Type, "MAPI", StringComparison.OrdinalIgnoreCase)) throw new COMException("Unknown namespace " + Type);
            return new NameSpace();
        }
        public object CreateItem(OlItemType ItemType) => new MailItem();
    }

    public class Application : _Application
    {
        public Application() { }
    }

    public class NameSpace
    {
        public MAPIFolder GetDefaultFolder(OlDefaultFolders FolderType) => new MAPIFolder();
    }

    public class MAPIFolder
    {
        public Items Items { get; } = new Items();
    }

    public class Items
    {
        public object Add(object Type = null)
        {
            if (Type != null && !(Type is System.Reflection.Missing) && Convert.ToInt32(Type) != (int)OlItemType.olMailItem)
                throw new COMException("Only mail items can be created.");
            return new MailItem();
        }
    }

    public class _MailItem
    {
        public string To { get; set; } = "";
        public string CC { get; set; } = "";
        public string BCC { get; set; } = "";
        public string Subject { get; set; } = "";
        public string Body { get; set; } = "";
        public string HTMLBody { get; set; } = "";
        public Attachments Attachments { get; } = new Attachments();

        public void Display(object Modal = null) => Write(true);
        public void Send() => Write(false);

        // Writes the message and returns the .eml file's path.
        public string Write(bool draft)
        {
            var dir = Environment.GetEnvironmentVariable("CVO_OUTBOX");
            if (string.IsNullOrEmpty(dir)) dir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "ChartvizerOutbox");
            Directory.CreateDirectory(dir);
            var safe = new string((Subject ?? "").Select(ch => ch < 128 && char.IsLetterOrDigit(ch) ? ch : '_').Take(40).ToArray());
            var file = Path.Combine(dir, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") + "-" + safe + ".eml");

            var b = "=_cvo_" + Guid.NewGuid().ToString("N");
            var sb = new StringBuilder();
            void H(string name, string value) { if (!string.IsNullOrEmpty(value)) sb.Append(name).Append(": ").Append(value).Append("\r\n"); }
            H("Date", DateTime.Now.ToString("ddd, dd MMM yyyy HH:mm:ss ", System.Globalization.CultureInfo.InvariantCulture) + DateTime.Now.ToString("zzz").Replace(":", ""));
            H("To", Enc(To)); H("Cc", Enc(CC)); H("Bcc", Enc(BCC)); H("Subject", Enc(Subject));
            if (draft) H("X-Unsent", "1");
            H("MIME-Version", "1.0");
            H("Content-Type", "multipart/mixed; boundary=\"" + b + "\"");
            sb.Append("\r\n");
            bool html = !string.IsNullOrEmpty(HTMLBody);
            Part(sb, b, (html ? "text/html" : "text/plain") + "; charset=utf-8", null, Encoding.UTF8.GetBytes(html ? HTMLBody : Body ?? ""));
            foreach (Attachment a in Attachments)
                Part(sb, b, "application/octet-stream; name=\"" + Enc(a.FileName) + "\"", "attachment; filename=\"" + Enc(a.FileName) + "\"", File.ReadAllBytes(a.PathName));
            sb.Append("--").Append(b).Append("--\r\n");
            File.WriteAllText(file, sb.ToString(), new UTF8Encoding(false));
            return file;
        }

        static void Part(StringBuilder sb, string boundary, string type, string disposition, byte[] data)
        {
            sb.Append("--").Append(boundary).Append("\r\nContent-Type: ").Append(type).Append("\r\nContent-Transfer-Encoding: base64\r\n");
            if (disposition != null) sb.Append("Content-Disposition: ").Append(disposition).Append("\r\n");
            sb.Append("\r\n");
            var s = Convert.ToBase64String(data);
            for (int i = 0; i < s.Length; i += 76) sb.Append(s, i, Math.Min(76, s.Length - i)).Append("\r\n");
        }

        // RFC 2047 encoded word for header text that is not plain ASCII.
        static string Enc(string s) => s == null || s.All(ch => ch >= ' ' && ch < 127) ? s : "=?utf-8?B?" + Convert.ToBase64String(Encoding.UTF8.GetBytes(s)) + "?=";
    }

    public class MailItem : _MailItem { }

    public class Attachments : IEnumerable
    {
        readonly List<Attachment> list = new List<Attachment>();
        public int Count => list.Count;
        public Attachment this[int Index] => list[Index - 1];
        public IEnumerator GetEnumerator() => list.GetEnumerator();

        // As in Outlook, a file that cannot be found fails at once.
        public Attachment Add(object Source, object Type = null, object Position = null, object DisplayName = null)
        {
            var path = Convert.ToString(Source);
            if (!File.Exists(path)) throw new COMException("Cannot find this file. Verify the path and file name are correct.");
            var a = new Attachment { PathName = Path.GetFullPath(path), FileName = DisplayName is string d && d != "" ? d : Path.GetFileName(path) };
            list.Add(a);
            return a;
        }
    }

    public class Attachment
    {
        public string FileName { get; internal set; }
        public string PathName { get; internal set; }
    }
}
