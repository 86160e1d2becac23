// Stand-in for the Redemption MAPI library and the Exchange organization it reaches (not a defect):
// folders and their permission lists, read from and written back to the organization file.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Xml.Linq;

namespace Redemption
{
    /// <summary>A folder: a Folder element, or the Mailbox / PublicFolders element for a root folder.</summary>
    public class RDOFolder
    {
        private const int PR_SUBFOLDERS = 0x360A000B;
        private const int PR_CONTAINER_CLASS = 0x3613001E;

        private readonly RDOStore store;

        internal RDOFolder(RDOStore store, XElement element)
        {
            this.store = store;
            Element = element;
        }

        internal XElement Element { get; }

        /// <summary>The ID of "folder", the store's identity and the names of the folders from the root down.</summary>
        public string EntryID
        {
            get
            {
                string path = string.Join("\n", Element.AncestorsAndSelf("Folder").Reverse().Select(f => Organization.Attr(f, "name")));
                return Organization.Id("folder", store.Key, path);
            }
        }

        public string StoreID
        {
            get { return store.EntryID; }
        }

        public string Name
        {
            get { return Element.Name == "Folder" ? Organization.Attr(Element, "name") : "Root Container"; }
        }

        public RDOStore Store
        {
            get { return store; }
        }

        public IEnumerable<RDOFolder> Folders
        {
            get { return Element.Elements("Folder").Select(f => new RDOFolder(store, f)).ToList(); }
        }

        /// <summary>The permission list; reading it needs the Owner right unless the folder is in the user's own mailbox.</summary>
        public RDOACL ACL
        {
            get
            {
                if (!store.Session.HasOwnerRight(this))
                    throw Organization.Error(Organization.AccessDenied, "No right to read the permissions of " + Name + ".");
                return new RDOACL(this);
            }
        }

        /// <summary>A property by tag: PR_SUBFOLDERS (Boolean) or PR_CONTAINER_CLASS (String or null).</summary>
        public object Fields(int PropTag)
        {
            switch (PropTag)
            {
                case PR_SUBFOLDERS:
                    return Element.Elements("Folder").Any();
                case PR_CONTAINER_CLASS:
                    return (string)Element.Attribute("class");
                default:
                    throw Organization.Error(Organization.NotFound, "The property 0x" + PropTag.ToString("X8") + " was not found.");
            }
        }
    }

    /// <summary>A live view of a folder's Ace elements: Default, Anonymous, then the others in file order.</summary>
    public class RDOACL
    {
        private readonly RDOFolder folder;

        internal RDOACL(RDOFolder folder)
        {
            this.folder = folder;
        }

        public int Count
        {
            get { return Users().Count; }
        }

        /// <summary>The entry at a 1-based index.</summary>
        public RDOACE Item(int Index)
        {
            List<string> users = Users();
            if (Index < 1 || Index > users.Count)
                throw Organization.Error(Organization.NotFound, "There is no permission entry " + Index + ".");
            return new RDOACE(folder, users[Index - 1]);
        }

        /// <summary>Appends an entry with no rights for the address entry (or returns the one it has).</summary>
        public RDOACE Add(RDOAddressEntry AddressEntry)
        {
            if (AddressEntry == null)
                throw Organization.Error(Organization.NotFound, "No address entry was given.");
            var ace = new RDOACE(folder, AddressEntry.Alias);
            if (ace.Find() == null)
            {
                InsertAce(folder.Element, new XElement("Ace", new XAttribute("user", AddressEntry.Alias), new XAttribute("rights", 0)), false);
                folder.Store.Session.Org.Save();
            }
            return ace;
        }

        private List<string> Users()
        {
            IEnumerable<string> others = folder.Element.Elements("Ace")
                .Select(a => Organization.Attr(a, "user"))
                .Where(u => !RDOACE.IsSpecial(u));
            return new[] { "Default", "Anonymous" }.Concat(others).Distinct(StringComparer.OrdinalIgnoreCase).ToList();
        }

        /// <summary>Puts an Ace element first or last among the folder's Ace elements, before its subfolders.</summary>
        internal static void InsertAce(XElement folder, XElement ace, bool first)
        {
            XElement anchor = first ? folder.Elements("Ace").FirstOrDefault() : folder.Elements("Ace").LastOrDefault();
            XElement subfolder = folder.Elements("Folder").FirstOrDefault();
            if (anchor != null && first)
                anchor.AddBeforeSelf(ace);
            else if (anchor != null)
                anchor.AddAfterSelf(ace);
            else if (subfolder != null)
                subfolder.AddBeforeSelf(ace);
            else
                folder.Add(ace);
        }
    }

    /// <summary>One permission entry of a folder, found by its user (an alias, Default or Anonymous).</summary>
    public class RDOACE
    {
        internal const int OwnerBit = 0x100;

        private readonly RDOFolder folder;
        private readonly string user;

        internal RDOACE(RDOFolder folder, string user)
        {
            this.folder = folder;
            this.user = user;
        }

        internal static bool IsSpecial(string user)
        {
            return Organization.Same(user, "Default") || Organization.Same(user, "Anonymous");
        }

        internal XElement Find()
        {
            return folder.Element.Elements("Ace").FirstOrDefault(a => Organization.Same(Organization.Attr(a, "user"), user));
        }

        private Organization Org
        {
            get { return folder.Store.Session.Org; }
        }

        /// <summary>The address entry's ID; empty for Default and Anonymous.</summary>
        public string EntryID
        {
            get { return IsSpecial(user) ? "" : Organization.Id("entry", user.ToLowerInvariant()); }
        }

        public string Name
        {
            get
            {
                if (IsSpecial(user))
                    return Organization.Same(user, "Default") ? "Default" : "Anonymous";
                XElement entry = Org.FindEntry(user);
                return entry == null ? user : Organization.Attr(entry, "name");
            }
        }

        public RDOAddressEntry AddressEntry
        {
            get
            {
                XElement entry = IsSpecial(user) ? null : Org.FindEntry(user);
                return entry == null ? null : new RDOAddressEntry(folder.Store.Session, entry);
            }
        }

        public int Rights
        {
            get
            {
                XElement ace = Find();
                if (ace == null && !IsSpecial(user))
                    throw Gone();
                return ace == null ? 0 : Organization.Rights(ace);
            }
            set
            {
                XElement ace = Find();
                if (ace != null)
                    ace.SetAttributeValue("rights", value);
                else if (IsSpecial(user))
                    RDOACL.InsertAce(folder.Element, new XElement("Ace", new XAttribute("user", Name), new XAttribute("rights", value)), true);
                else
                    throw Gone();
                Org.Save();
            }
        }

        /// <summary>Removes the entry; Default and Anonymous only lose their rights.</summary>
        public void Delete()
        {
            XElement ace = Find();
            if (ace == null)
            {
                if (IsSpecial(user))
                    return;
                throw Gone();
            }
            if (IsSpecial(user))
                ace.SetAttributeValue("rights", 0);
            else
                ace.Remove();
            Org.Save();
        }

        public bool CanReadItems { get { return Get(0x1); } set { Set(0x1, value); } }
        public bool CanCreateItems { get { return Get(0x2); } set { Set(0x2, value); } }
        public bool CanEditOwn { get { return Get(0x8); } set { Set(0x8, value); } }
        public bool CanDeleteOwn { get { return Get(0x10); } set { Set(0x10, value); } }
        public bool CanEditAll { get { return Get(0x20); } set { Set(0x20, value); } }
        public bool CanDeleteAll { get { return Get(0x40); } set { Set(0x40, value); } }
        public bool CanCreateSubFolders { get { return Get(0x80); } set { Set(0x80, value); } }
        public bool IsFolderOwner { get { return Get(OwnerBit); } set { Set(OwnerBit, value); } }
        public bool IsFolderContact { get { return Get(0x200); } set { Set(0x200, value); } }
        public bool IsFolderVisible { get { return Get(0x400); } set { Set(0x400, value); } }

        private bool Get(int bit)
        {
            return (Rights & bit) != 0;
        }

        private void Set(int bit, bool on)
        {
            Rights = on ? Rights | bit : Rights & ~bit;
        }

        private Exception Gone()
        {
            return Organization.Error(Organization.NotFound, "The permission entry for " + user + " no longer exists.");
        }
    }
}
