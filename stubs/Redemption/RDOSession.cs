// Stand-in for the Redemption MAPI library and the Exchange organization it reaches (not a defect):
// the session logs on to one mailbox of the organization file and opens its stores.
using System.Collections.Generic;
using System.Linq;
using System.Xml.Linq;

namespace Redemption
{
    public class RDOSession
    {
        private Organization org;
        private string alias;

        /// <summary>Loads the organization file named by ServerName and logs on as the user Mailbox names.</summary>
        public void LogonExchangeMailbox(string Mailbox, string ServerName)
        {
            Organization o = Organization.Open(ServerName);
            XElement user = o.FindUser(Mailbox);
            if (user == null)
                throw Organization.Error(Organization.LogonFailed, "The mailbox " + Mailbox + " is unknown on " + ServerName + ".");
            string userAlias = Organization.Attr(user, "alias");
            if (o.FindMailbox(userAlias) == null)
                throw Organization.Error(Organization.LogonFailed, "The user " + Mailbox + " has no mailbox on " + ServerName + ".");
            org = o;
            alias = userAlias;
        }

        public void Logoff()
        {
            org = null;
            alias = null;
        }

        public RDOStores Stores
        {
            get { Check(); return new RDOStores(this); }
        }

        public RDOAddressBook AddressBook
        {
            get { Check(); return new RDOAddressBook(this); }
        }

        public RDOAddressEntry CurrentUser
        {
            get { return new RDOAddressEntry(this, Org.FindEntry(alias)); }
        }

        /// <summary>The folder with this entry ID in the store with StoreID (in any store when StoreID is empty).</summary>
        public RDOFolder GetFolderFromID(string EntryID, string StoreID)
        {
            List<RDOStore> stores = string.IsNullOrEmpty(StoreID) ? AllStores() : new List<RDOStore> { FindStore(StoreID) };
            foreach (RDOStore store in stores)
                foreach (RDOFolder folder in store.AllFolders())
                    if (CompareEntryIDs(folder.EntryID, EntryID))
                        return folder;
            throw Organization.Error(Organization.NotFound, "No folder has the entry ID " + EntryID + ".");
        }

        public RDOAddressEntry GetAddressEntryFromID(string EntryID)
        {
            foreach (XElement e in Org.Entries)
            {
                var entry = new RDOAddressEntry(this, e);
                if (CompareEntryIDs(entry.EntryID, EntryID))
                    return entry;
            }
            throw Organization.Error(Organization.NotFound, "No address entry has the entry ID " + EntryID + ".");
        }

        /// <summary>A default folder of the logged-on user's own mailbox.</summary>
        public RDOFolder GetDefaultFolder(rdoDefaultFolders FolderType)
        {
            return MailboxStore(UserAlias).GetDefaultFolder(FolderType);
        }

        /// <summary>True when both IDs name the same object; an empty or missing ID, which names no provider, fails as in MAPI.</summary>
        public bool CompareEntryIDs(string EntryID1, string EntryID2)
        {
            Check();
            if (string.IsNullOrEmpty(EntryID1) || string.IsNullOrEmpty(EntryID2))
                throw Organization.Error(Organization.UnknownEntryID, "An empty entry ID cannot be compared.");
            return Organization.Same(EntryID1, EntryID2);
        }

        internal Organization Org
        {
            get { Check(); return org; }
        }

        internal string UserAlias
        {
            get { Check(); return alias; }
        }

        private void Check()
        {
            if (org == null)
                throw Organization.Error(Organization.LogonFailed, "The session is not logged on.");
        }

        internal RDOStore MailboxStore(string mailboxAlias)
        {
            return new RDOStore(this, mailboxAlias);
        }

        /// <summary>The stores of the session: own mailbox, recorded delegates, public folders.</summary>
        internal List<RDOStore> OpenStores()
        {
            var stores = new List<RDOStore> { MailboxStore(UserAlias) };
            foreach (XElement d in Org.FindMailbox(alias).Elements("Delegate"))
            {
                string a = Organization.Attr(d, "alias");
                if (Org.FindMailbox(a) != null && !stores.Any(s => Organization.Same(s.Owner, a)))
                    stores.Add(MailboxStore(a));
            }
            if (Org.PublicFolders != null)
                stores.Add(new RDOStore(this, null));
            return stores;
        }

        /// <summary>Every store of the organization: all mailboxes and the public folders.</summary>
        internal List<RDOStore> AllStores()
        {
            List<RDOStore> stores = Org.Mailboxes.Select(m => MailboxStore(Organization.Attr(m, "alias"))).ToList();
            if (Org.PublicFolders != null)
                stores.Add(new RDOStore(this, null));
            return stores;
        }

        internal RDOStore FindStore(string storeID)
        {
            foreach (RDOStore store in AllStores())
                if (CompareEntryIDs(store.EntryID, storeID))
                    return store;
            throw Organization.Error(Organization.NotFound, "No store has the entry ID " + storeID + ".");
        }

        /// <summary>
        /// True when the logged-on user may read the folder's permissions: always in the own mailbox,
        /// else when the user's own entry, a list holding the user or Default has the Owner right.
        /// </summary>
        internal bool HasOwnerRight(RDOFolder folder)
        {
            if (Organization.Same(folder.Store.Owner, UserAlias))
                return true;
            foreach (XElement ace in folder.Element.Elements("Ace"))
            {
                string user = Organization.Attr(ace, "user");
                bool applies = Organization.Same(user, "Default") || Organization.Same(user, alias) || Org.IsMember(user, alias);
                if (applies && (Organization.Rights(ace) & RDOACE.OwnerBit) != 0)
                    return true;
            }
            return false;
        }
    }
}
