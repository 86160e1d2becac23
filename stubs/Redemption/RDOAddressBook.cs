// Stand-in for the Redemption MAPI library and the Exchange organization it reaches (not a defect):
// the organization's address book (users and lists), its pick dialog and the chosen recipients.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using System.Xml.Linq;

namespace Redemption
{
    public class RDOAddressBook
    {
        private readonly RDOSession session;

        internal RDOAddressBook(RDOSession session)
        {
            this.session = session;
        }

        /// <summary>
        /// A modal dialog listing the organization's users and lists; returns the entries moved to
        /// the chosen list, or null on Cancel. Recipients, ForceResolution, RecipLists and the Cc/Bcc
        /// labels are accepted and not used: there is one chosen list.
        /// </summary>
        public RDORecipients ShowAddressBook(object Recipients = null, string Title = "Address Book", bool OneAddress = false,
            bool ForceResolution = true, int RecipLists = 1, string ToLabel = "To ->", string CcLabel = "", string BccLabel = "",
            int ParentWindow = 0)
        {
            List<RDOAddressEntry> entries = session.Org.Entries
                .Select(e => new RDOAddressEntry(session, e))
                .OrderBy(e => e.Name, StringComparer.OrdinalIgnoreCase)
                .ToList();

            using (var form = new Form())
            {
                var lstEntries = new ListBox
                {
                    Name = "lstEntries",
                    Location = new Point(12, 12),
                    Size = new Size(200, 250),
                    SelectionMode = OneAddress ? SelectionMode.One : SelectionMode.MultiExtended
                };
                var lstChosen = new ListBox { Name = "lstChosen", Location = new Point(308, 12), Size = new Size(200, 250) };
                var cmdTo = new Button { Name = "cmdTo", Text = ToLabel, Location = new Point(222, 120), Size = new Size(76, 26) };
                var cmdOK = new Button { Name = "cmdOK", Text = "OK", Location = new Point(352, 272), Size = new Size(75, 26), DialogResult = DialogResult.OK };
                var cmdCancel = new Button { Name = "cmdCancel", Text = "Cancel", Location = new Point(433, 272), Size = new Size(75, 26), DialogResult = DialogResult.Cancel };

                foreach (RDOAddressEntry entry in entries)
                    lstEntries.Items.Add(entry.Name);
                cmdTo.Click += (sender, e) =>
                {
                    if (OneAddress)
                        lstChosen.Items.Clear();
                    foreach (object name in lstEntries.SelectedItems)
                        if (!lstChosen.Items.Contains(name))
                            lstChosen.Items.Add(name);
                };

                form.Text = Title;
                form.ClientSize = new Size(520, 310);
                form.FormBorderStyle = FormBorderStyle.FixedDialog;
                form.StartPosition = FormStartPosition.CenterParent;
                form.MinimizeBox = false;
                form.MaximizeBox = false;
                form.ShowInTaskbar = false;
                form.AcceptButton = cmdOK;
                form.CancelButton = cmdCancel;
                form.Controls.AddRange(new Control[] { lstEntries, cmdTo, lstChosen, cmdOK, cmdCancel });

                if (form.ShowDialog(OwnerOf(ParentWindow)) != DialogResult.OK)
                    return null;
                var chosen = new RDORecipients();
                foreach (object name in lstChosen.Items)
                {
                    RDOAddressEntry entry = entries.FirstOrDefault(e => e.Name == (string)name);
                    if (entry != null)
                        chosen.Add(new RDORecipient(entry));
                }
                return chosen;
            }
        }

        /// <summary>The form behind a window handle, or null when the handle is not one of this process's.</summary>
        internal static IWin32Window OwnerOf(int parentWindow)
        {
            return parentWindow == 0 ? null : Control.FromHandle(new IntPtr(parentWindow));
        }
    }

    /// <summary>The entries chosen in the address book dialog.</summary>
    public class RDORecipients : IEnumerable<RDORecipient>
    {
        private readonly List<RDORecipient> items = new List<RDORecipient>();

        internal RDORecipients()
        {
        }

        internal void Add(RDORecipient recipient)
        {
            items.Add(recipient);
        }

        public int Count
        {
            get { return items.Count; }
        }

        /// <summary>The recipient at a 1-based index.</summary>
        public RDORecipient Item(int Index)
        {
            if (Index < 1 || Index > items.Count)
                throw Organization.Error(Organization.NotFound, "There is no recipient " + Index + ".");
            return items[Index - 1];
        }

        public IEnumerator<RDORecipient> GetEnumerator()
        {
            return items.GetEnumerator();
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return GetEnumerator();
        }
    }

    public class RDORecipient
    {
        internal RDORecipient(RDOAddressEntry entry)
        {
            AddressEntry = entry;
        }

        public RDOAddressEntry AddressEntry { get; }

        public string Name
        {
            get { return AddressEntry.Name; }
        }

        public string Address
        {
            get { return AddressEntry.Address; }
        }

        public string EntryID
        {
            get { return AddressEntry.EntryID; }
        }
    }

    /// <summary>A User or List of the organization.</summary>
    public class RDOAddressEntry
    {
        private readonly RDOSession session;
        private readonly XElement element;

        internal RDOAddressEntry(RDOSession session, XElement element)
        {
            this.session = session;
            this.element = element;
        }

        internal string Alias
        {
            get { return Organization.Attr(element, "alias"); }
        }

        /// <summary>The ID of "entry" and the lower-case alias.</summary>
        public string EntryID
        {
            get { return Organization.Id("entry", Alias.ToLowerInvariant()); }
        }

        public string Name
        {
            get { return Organization.Attr(element, "name"); }
        }

        public string Address
        {
            get { return Organization.Attr(element, "smtp"); }
        }

        /// <summary>The members of a list; null for a user.</summary>
        public IEnumerable<RDOAddressEntry> Members
        {
            get
            {
                if (element.Name != "List")
                    return null;
                return element.Elements("Member")
                    .Select(m => session.Org.FindEntry(Organization.Attr(m, "alias")))
                    .Where(e => e != null)
                    .Select(e => new RDOAddressEntry(session, e))
                    .ToList();
            }
        }

        /// <summary>A modal message with the entry's name, address and members.</summary>
        public void Details(int ParentWindow = 0)
        {
            var text = new StringBuilder();
            text.AppendLine("Name: " + Name);
            text.AppendLine("Address: " + Address);
            IEnumerable<RDOAddressEntry> members = Members;
            if (members != null)
            {
                text.AppendLine("Members:");
                foreach (RDOAddressEntry member in members)
                    text.AppendLine("    " + member.Name + " <" + member.Address + ">");
            }
            // Redemption's Details opens the address book's own properties dialog for the entry,
            // while this stub shows only a plain message box with the name, the address and, for a
            // list, its members.
            MessageBox.Show(RDOAddressBook.OwnerOf(ParentWindow), text.ToString(), Name);
        }
    }
}
