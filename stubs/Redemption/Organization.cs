// Stand-in for the Redemption MAPI library and the Exchange organization it reaches (not a defect):
// the organization is one XML file, loaded at logon and written back after every change.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using System.Text;
using System.Xml.Linq;

namespace Redemption
{
    /// <summary>The organization file: users, lists, mailboxes and public folders.</summary>
    internal sealed class Organization
    {
        internal const int NotFound = unchecked((int)0x8004010F);
        internal const int AccessDenied = unchecked((int)0x80070005);
        internal const int LogonFailed = unchecked((int)0x80040111);
        internal const int UnknownEntryID = unchecked((int)0x80040201);

        private readonly string path;
        private readonly XDocument doc;

        private Organization(string path, XDocument doc)
        {
            this.path = path;
            this.doc = doc;
        }

        /// <summary>
        /// Opens the file the server name stands for: "NAME.xml" beside this assembly, or the
        /// server itself when it is rooted or ends in .xml (a relative one is taken beside this
        /// assembly too).
        /// </summary>
        internal static Organization Open(string server)
        {
            string name = server ?? "";
            if (!Path.IsPathRooted(name) && !name.EndsWith(".xml", StringComparison.OrdinalIgnoreCase))
                name += ".xml";
            try
            {
                string dir = Path.GetDirectoryName(typeof(Organization).Assembly.Location);
                string file = Path.Combine(dir, name);
                if (!File.Exists(file))
                    throw Error(LogonFailed, "The server " + server + " was not found (no file " + file + ").");
                XDocument doc = XDocument.Load(file);
                if (doc.Root == null || doc.Root.Name != "Organization")
                    throw Error(LogonFailed, "The file " + file + " holds no Organization.");
                return new Organization(file, doc);
            }
            catch (Exception e) when (!(e is COMException))
            {
                throw Error(LogonFailed, "The server " + server + " could not be reached: " + e.Message);
            }
        }

        internal void Save()
        {
            File.WriteAllText(path, doc.ToString() + Environment.NewLine);
        }

        /// <summary>The User whose alias, SMTP address or display name is key.</summary>
        internal XElement FindUser(string key)
        {
            return doc.Root.Elements("User").FirstOrDefault(u =>
                Same(Attr(u, "alias"), key) || Same(Attr(u, "smtp"), key) || Same(Attr(u, "name"), key));
        }

        /// <summary>Users and lists in file order.</summary>
        internal IEnumerable<XElement> Entries
        {
            get { return doc.Root.Elements().Where(e => e.Name == "User" || e.Name == "List"); }
        }

        /// <summary>The User or List with this alias.</summary>
        internal XElement FindEntry(string alias)
        {
            return Entries.FirstOrDefault(e => Same(Attr(e, "alias"), alias));
        }

        internal XElement FindMailbox(string alias)
        {
            return doc.Root.Elements("Mailbox").FirstOrDefault(m => Same(Attr(m, "alias"), alias));
        }

        internal IEnumerable<XElement> Mailboxes
        {
            get { return doc.Root.Elements("Mailbox"); }
        }

        internal XElement PublicFolders
        {
            get { return doc.Root.Element("PublicFolders"); }
        }

        /// <summary>True when the list with this alias holds a member with the given alias.</summary>
        internal bool IsMember(string listAlias, string alias)
        {
            XElement list = FindEntry(listAlias);
            return list != null && list.Name == "List" && list.Elements("Member").Any(m => Same(Attr(m, "alias"), alias));
        }

        /// <summary>An entry ID: upper-case hex of the SHA-1 of the object's identity parts.</summary>
        internal static string Id(params string[] parts)
        {
            using (SHA1 sha = SHA1.Create())
            {
                byte[] hash = sha.ComputeHash(Encoding.UTF8.GetBytes(string.Join("\n", parts)));
                return BitConverter.ToString(hash).Replace("-", "");
            }
        }

        internal static string Attr(XElement e, string name)
        {
            return (string)e.Attribute(name) ?? "";
        }

        /// <summary>The rights of an Ace element (0 when it has none).</summary>
        internal static int Rights(XElement ace)
        {
            return (int?)ace.Attribute("rights") ?? 0;
        }

        internal static bool Same(string a, string b)
        {
            return string.Equals(a, b, StringComparison.OrdinalIgnoreCase);
        }

        internal static COMException Error(int hresult, string message)
        {
            return new COMException(message, hresult);
        }
    }
}
