// Stand-in for the Redemption MAPI library and the Exchange organization it reaches (not a defect):
// the stores of a session (mailboxes and public folders) and the delegates recorded for the user.
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Xml.Linq;

namespace Redemption
{
    /// <summary>The session's stores, read live: own mailbox, delegate mailboxes, public folders.</summary>
    public class RDOStores : IEnumerable<RDOStore>
    {
        private readonly RDOSession session;

        internal RDOStores(RDOSession session)
        {
            this.session = session;
        }

        public int Count
        {
            get { return session.OpenStores().Count; }
        }

        /// <summary>The store at a 1-based index.</summary>
        public RDOStore Item(int Index)
        {
            List<RDOStore> stores = session.OpenStores();
            if (Index < 1 || Index > stores.Count)
                throw Organization.Error(Organization.NotFound, "There is no store " + Index + ".");
            return stores[Index - 1];
        }

        /// <summary>Opens another user's mailbox without adding it to the session.</summary>
        public RDOStore GetSharedMailbox(string Name)
        {
            return session.MailboxStore(MailboxOwner(Name));
        }

        /// <summary>Records the mailbox as a delegate of the logged-on user and returns it.</summary>
        public RDOStore AddDelegateExchangeMailBoxStore(string Name)
        {
            string owner = MailboxOwner(Name);
            XElement own = session.Org.FindMailbox(session.UserAlias);
            bool known = Organization.Same(owner, session.UserAlias)
                || own.Elements("Delegate").Any(d => Organization.Same(Organization.Attr(d, "alias"), owner));
            if (!known)
            {
                XElement delegates = own.Elements("Delegate").LastOrDefault();
                var record = new XElement("Delegate", new XAttribute("alias", owner));
                if (delegates != null)
                    delegates.AddAfterSelf(record);
                else
                    own.AddFirst(record);
                session.Org.Save();
            }
            return session.MailboxStore(owner);
        }

        public RDOStore GetStoreFromID(string EntryID)
        {
            return session.FindStore(EntryID);
        }

        public IEnumerator<RDOStore> GetEnumerator()
        {
            return session.OpenStores().GetEnumerator();
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return GetEnumerator();
        }

        /// <summary>The alias of the user (alias, SMTP address or display name) who has a mailbox.</summary>
        private string MailboxOwner(string name)
        {
            XElement user = session.Org.FindUser(name);
            if (user == null || session.Org.FindMailbox(Organization.Attr(user, "alias")) == null)
                throw Organization.Error(Organization.NotFound, "No mailbox was found for " + name + ".");
            return Organization.Attr(user, "alias");
        }
    }

    /// <summary>A mailbox (Owner is its user's alias) or the public folder store (Owner is null).</summary>
    public class RDOStore
    {
        private readonly RDOSession session;

        internal RDOStore(RDOSession session, string owner)
        {
            this.session = session;
            Owner = owner;
        }

        internal string Owner { get; }

        internal RDOSession Session
        {
            get { return session; }
        }

        /// <summary>The store's identity, the first part of every entry ID within it.</summary>
        internal string Key
        {
            get { return Owner == null ? "public" : "mailbox\n" + Owner.ToLowerInvariant(); }
        }

        public string EntryID
        {
            get { return Organization.Id("store", Key); }
        }

        public string Name
        {
            get
            {
                if (Owner == null)
                    return "Public Folders";
                XElement user = session.Org.FindEntry(Owner);
                return "Mailbox - " + (user == null ? Owner : Organization.Attr(user, "name"));
            }
        }

        public TxStoreKind StoreKind
        {
            get
            {
                if (Owner == null)
                    return TxStoreKind.skPublicFolders;
                return Organization.Same(Owner, session.UserAlias) ? TxStoreKind.skPrimaryExchangeMailbox : TxStoreKind.skDelegateExchangeMailbox;
            }
        }

        public RDOFolder RootFolder
        {
            get
            {
                XElement root = Owner == null ? session.Org.PublicFolders : session.Org.FindMailbox(Owner);
                if (root == null)
                    throw Organization.Error(Organization.NotFound, "The store " + Owner + " no longer exists.");
                return new RDOFolder(this, root);
            }
        }

        /// <summary>The first folder of a mailbox whose type is this default-folder number.</summary>
        public RDOFolder GetDefaultFolder(rdoDefaultFolders FolderType)
        {
            string type = ((int)FolderType).ToString();
            if (Owner != null)
                foreach (RDOFolder folder in AllFolders())
                    if (Organization.Attr(folder.Element, "type") == type)
                        return folder;
            throw Organization.Error(Organization.NotFound, "The store " + Name + " has no default folder " + type + ".");
        }

        /// <summary>Drops this delegate mailbox from the logged-on user's record.</summary>
        public void Remove()
        {
            if (StoreKind != TxStoreKind.skDelegateExchangeMailbox)
                throw Organization.Error(Organization.AccessDenied, "Only a delegate mailbox can be removed.");
            List<XElement> records = session.Org.FindMailbox(session.UserAlias).Elements("Delegate")
                .Where(d => Organization.Same(Organization.Attr(d, "alias"), Owner)).ToList();
            if (records.Count == 0)
                return;
            records.ForEach(d => d.Remove());
            session.Org.Save();
        }

        /// <summary>The root folder and every folder below it, depth first.</summary>
        internal IEnumerable<RDOFolder> AllFolders()
        {
            RDOFolder root = RootFolder;
            yield return root;
            foreach (XElement e in root.Element.Descendants("Folder"))
                yield return new RDOFolder(this, e);
        }
    }
}
