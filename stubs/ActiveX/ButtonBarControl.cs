// Stand-in for the ButtonBar ActiveX control (CLSID e5b0e87e-65f0-11d2-acba-0080ada85544), which
// cannot run here (no COM, no ActiveX). A plain Windows Forms control: one header Button per group
// (Name = group Key, Text = Caption) and, under the selected group's header, one Button per item
// of that group (Name = item Key, Text = Caption). Clicks raise GroupClick and ItemClick on the
// __ButtonBar sinks advised through its IConnectionPointContainer. Icons, fonts, colours of the
// header, mask colours, styles and the mouse pointer are only kept, not drawn.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using CalviDex;

namespace ActiveX
{
    /// <summary>
    /// Keeps the bar's state in this control, which the group and item collections all point back
    /// to. Each addition or removal of groups or items ends in Relayout. Relayout drops item
    /// buttons of other groups from the bar's children, adds the selected group's, and stacks the
    /// headers and items from the top in list order. Header and item clicks do nothing while the
    /// bar is disabled, and a header click selects its group before GroupClick reaches the sinks.
    /// Positions turns the 1-based indexes and string keys the collections take into list
    /// positions. Sinks advised on the one connection point are called in the order of their
    /// cookies, which count up from 1.
    /// </summary>
    [Guid("e5b0e87e-65f0-11d2-acba-0080ada85544")]
    public class ButtonBarControl : Control, _ButtonBar, IConnectionPointContainer
    {
        private const int HeaderHeight = 24;
        private const int ItemHeight = 28;

        private readonly ButtonGroupCollection groups;
        private readonly ImageCollection largeIcons = new ImageCollection();
        private readonly ImageCollection smallIcons = new ImageCollection();
        private readonly EventConnectionPoint connectionPoint;
        private ButtonGroup selectedGroup;
        private JSGroupItem selectedItem;
        private uint foreColorHeader = unchecked((uint)ColorTranslator.ToOle(SystemColors.ControlText));
        private uint backColorHeader = unchecked((uint)ColorTranslator.ToOle(SystemColors.Control));
        private uint maskColorLarge = 0xC0C0C0;
        private uint maskColorSmall = 0xC0C0C0;
        private stdole.StdFont groupsFont;
        private stdole.StdFont font;
        private stdole.StdPicture mouseIcon;
        private jsbbBorderStyleConstants borderStyle;
        private jsbbButtonStyleConstants buttonStyle;
        private bool buttonGroupStyle;
        private VBRUN.MousePointerConstants mousePointer;

        public ButtonBarControl()
        {
            groups = new ButtonGroupCollection(this);
            connectionPoint = new EventConnectionPoint(this);
        }

        internal ButtonGroup SelectedButtonGroup
        {
            get { return selectedGroup; }
            set { selectedGroup = value; Relayout(); }
        }

        // Headers of all groups top to bottom, the selected group's items under its header; only
        // the selected group's item buttons are children of the bar.
        internal void Relayout()
        {
            if (groups == null)
            {
                return;
            }
            SuspendLayout();
            foreach (Control child in new ArrayList(Controls))
            {
                GroupItem item = child.Tag as GroupItem;
                if (item != null && item.Group != selectedGroup)
                {
                    Controls.Remove(child);
                }
            }
            int y = 0;
            int width = ClientSize.Width;
            foreach (ButtonGroup group in groups.List)
            {
                group.Header.SetBounds(0, y, width, HeaderHeight);
                y += HeaderHeight;
                if (group != selectedGroup)
                {
                    continue;
                }
                foreach (GroupItem item in group.Items.List)
                {
                    if (item.Button.Parent != this)
                    {
                        Controls.Add(item.Button);
                    }
                    item.Button.SetBounds(0, y, width, ItemHeight);
                    y += ItemHeight;
                }
            }
            ResumeLayout();
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            Relayout();
        }

        internal void OnHeaderClick(ButtonGroup group)
        {
            if (!Enabled)
            {
                return;
            }
            SelectedButtonGroup = group;
            connectionPoint.Raise(sink => sink.GroupClick(group));
        }

        internal void OnItemClick(GroupItem item)
        {
            if (!Enabled)
            {
                return;
            }
            selectedItem = item;
            connectionPoint.Raise(sink => sink.ItemClick(item));
        }

        void _ButtonBar.AboutBox()
        {
        }

        // X and Y are taken in pixels of the bar.
        JSButtonGroup _ButtonBar.GroupFromPos(float X, float Y)
        {
            Control child = GetChildAtPoint(new Point((int)X, (int)Y));
            if (child == null)
            {
                return null;
            }
            return child.Tag is GroupItem ? selectedGroup : child.Tag as JSButtonGroup;
        }

        JSGroupItem _ButtonBar.ItemFromPos(float X, float Y)
        {
            Control child = GetChildAtPoint(new Point((int)X, (int)Y));
            return child == null ? null : child.Tag as JSGroupItem;
        }

        jsbbHitTestConstants _ButtonBar.HitTest(float X, float Y)
        {
            Control child = GetChildAtPoint(new Point((int)X, (int)Y));
            if (child != null && child.Tag is GroupItem)
            {
                return jsbbHitTestConstants.jsbbHTGroupItem;
            }
            if (child != null && child.Tag is ButtonGroup)
            {
                return jsbbHitTestConstants.jsbbHTButtonGroupHeader;
            }
            return jsbbHitTestConstants.jsbbHTNone;
        }

        uint _ButtonBar.ForeColor
        {
            get { return unchecked((uint)ColorTranslator.ToOle(ForeColor)); }
            set { ForeColor = ColorTranslator.FromOle(unchecked((int)value)); }
        }

        uint _ButtonBar.ForeColorHeader
        {
            get { return foreColorHeader; }
            set { foreColorHeader = value; }
        }

        int _ButtonBar.hWnd
        {
            get { return unchecked((int)Handle.ToInt64()); }
        }

        JSImages _ButtonBar.LargeIcons
        {
            get { return largeIcons; }
        }

        stdole.StdFont _ButtonBar.GroupsFont
        {
            get { return groupsFont; }
            set { groupsFont = value; }
        }

        JSButtonGroups _ButtonBar.ButtonGroups
        {
            get { return groups; }
        }

        JSImages _ButtonBar.SmallIcons
        {
            get { return smallIcons; }
        }

        stdole.StdFont _ButtonBar.Font
        {
            get { return font; }
            set { font = value; }
        }

        uint _ButtonBar.BackColor
        {
            get { return unchecked((uint)ColorTranslator.ToOle(BackColor)); }
            set { BackColor = ColorTranslator.FromOle(unchecked((int)value)); }
        }

        uint _ButtonBar.BackColorHeader
        {
            get { return backColorHeader; }
            set { backColorHeader = value; }
        }

        jsbbBorderStyleConstants _ButtonBar.BorderStyle
        {
            get { return borderStyle; }
            set { borderStyle = value; }
        }

        jsbbButtonStyleConstants _ButtonBar.ButtonStyle
        {
            get { return buttonStyle; }
            set { buttonStyle = value; }
        }

        bool _ButtonBar.ButtonGroupStyle
        {
            get { return buttonGroupStyle; }
            set { buttonGroupStyle = value; }
        }

        VBRUN.MousePointerConstants _ButtonBar.MousePointer
        {
            get { return mousePointer; }
            set { mousePointer = value; }
        }

        stdole.StdPicture _ButtonBar.MouseIcon
        {
            get { return mouseIcon; }
            set { mouseIcon = value; }
        }

        JSButtonGroup _ButtonBar.SelectedGroup
        {
            get { return selectedGroup; }
            set
            {
                ButtonGroup group = value as ButtonGroup;
                if (group != null && groups.List.Contains(group))
                {
                    SelectedButtonGroup = group;
                }
            }
        }

        JSGroupItem _ButtonBar.SelectedItem
        {
            get { return selectedItem; }
            set { selectedItem = value; }
        }

        uint _ButtonBar.MaskColorLarge
        {
            get { return maskColorLarge; }
            set { maskColorLarge = value; }
        }

        uint _ButtonBar.MaskColorSmall
        {
            get { return maskColorSmall; }
            set { maskColorSmall = value; }
        }

        // _ButtonBar.Enabled and _ButtonBar.Refresh are Control's own Enabled and Refresh.

        void IConnectionPointContainer.FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(__ButtonBar).GUID)
            {
                // CONNECT_E_NOCONNECTION
                throw new COMException("The ButtonBar has no connection point for {" + riid + "}.", unchecked((int)0x80040200));
            }
            ppCP = connectionPoint;
        }

        void IConnectionPointContainer.EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            // Under the COM contract, EnumConnectionPoints returns an enumerator over the
            // container's connection points. This stub throws NotImplementedException instead, so
            // a caller reaches the single point only through FindConnectionPoint.
            throw new NotImplementedException();
        }
    }

    /// <summary>The ButtonBar's one connection point, for its __ButtonBar events.</summary>
    internal sealed class EventConnectionPoint : IConnectionPoint
    {
        private readonly IConnectionPointContainer container;
        private readonly SortedDictionary<int, __ButtonBar> sinks = new SortedDictionary<int, __ButtonBar>();
        private int lastCookie;

        internal EventConnectionPoint(IConnectionPointContainer container)
        {
            this.container = container;
        }

        internal void Raise(Action<__ButtonBar> call)
        {
            foreach (__ButtonBar sink in new List<__ButtonBar>(sinks.Values))
            {
                call(sink);
            }
        }

        public void GetConnectionInterface(out Guid pIID)
        {
            pIID = typeof(__ButtonBar).GUID;
        }

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
        {
            ppCPC = container;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            __ButtonBar sink = pUnkSink as __ButtonBar;
            if (sink == null)
            {
                // CONNECT_E_CANNOTCONNECT
                throw new COMException("The sink does not implement __ButtonBar.", unchecked((int)0x80040202));
            }
            pdwCookie = ++lastCookie;
            sinks.Add(pdwCookie, sink);
        }

        public void Unadvise(int dwCookie)
        {
            // This stub ignores a cookie that was never advised or was already removed. Under the
            // COM contract, IConnectionPoint.Unadvise reports CONNECT_E_NOCONNECTION for such a
            // cookie.
            sinks.Remove(dwCookie);
        }

        public void EnumConnections(out IEnumConnections ppEnum)
        {
            // Under the COM contract, EnumConnections returns an enumerator of the current
            // connections. This stub throws NotImplementedException instead.
            throw new NotImplementedException();
        }
    }

    /// <summary>Finds and places elements of the 1-based collections by position or key.</summary>
    internal static class Positions
    {
        // Index 1..Count inserts before that element; 0, missing or past the end appends.
        internal static void Insert<T>(List<T> list, short index, T element)
        {
            list.Insert(index >= 1 && index <= list.Count ? index - 1 : list.Count, element);
        }

        internal static int Find<T>(List<T> list, object index, Func<T, string> key)
        {
            string text = index as string;
            int position = text != null ? list.FindIndex(element => key(element) == text) : Convert.ToInt32(index) - 1;
            if (position < 0 || position >= list.Count)
            {
                throw new ArgumentException("No element " + index + " in the collection.");
            }
            return position;
        }

        internal static string Text(string value)
        {
            return value ?? "";
        }
    }

    internal sealed class ButtonGroupCollection : JSButtonGroups
    {
        private readonly ButtonBarControl bar;
        internal readonly List<ButtonGroup> List = new List<ButtonGroup>();

        internal ButtonGroupCollection(ButtonBarControl bar)
        {
            this.bar = bar;
        }

        public JSButtonGroup Add(ref short Index, ref string Key, ref string Caption)
        {
            ButtonGroup group = new ButtonGroup(bar, Positions.Text(Key), Positions.Text(Caption));
            Positions.Insert(List, Index, group);
            bar.Controls.Add(group.Header);
            if (bar.SelectedButtonGroup == null)
            {
                bar.SelectedButtonGroup = group;
            }
            else
            {
                bar.Relayout();
            }
            return group;
        }

        public IEnumerator GetEnumerator()
        {
            return List.ToArray().GetEnumerator();
        }

        public void Remove(ref object Index)
        {
            int position = Positions.Find(List, Index, group => group.Key);
            ButtonGroup removed = List[position];
            List.RemoveAt(position);
            removed.Items.Clear();
            removed.Header.Dispose();
            if (bar.SelectedButtonGroup == removed)
            {
                bar.SelectedButtonGroup = List.Count > 0 ? List[0] : null;
            }
            else
            {
                bar.Relayout();
            }
        }
    }

    internal sealed class ButtonGroup : JSButtonGroup
    {
        internal readonly Button Header = new Button();
        internal readonly GroupItemCollection Items;

        internal ButtonGroup(ButtonBarControl bar, string key, string caption)
        {
            Header.Name = key;
            Header.Text = caption;
            Header.Tag = this;
            Header.Click += delegate { bar.OnHeaderClick(this); };
            Items = new GroupItemCollection(bar, this);
        }

        public string Caption
        {
            get { return Header.Text; }
            set { Header.Text = value; }
        }

        public string Key
        {
            get { return Header.Name; }
            set { Header.Name = value; }
        }

        public JSGroupItems GroupItems
        {
            get { return Items; }
        }
    }

    internal sealed class GroupItemCollection : JSGroupItems
    {
        private readonly ButtonBarControl bar;
        private readonly ButtonGroup group;
        internal readonly List<GroupItem> List = new List<GroupItem>();

        internal GroupItemCollection(ButtonBarControl bar, ButtonGroup group)
        {
            this.bar = bar;
            this.group = group;
        }

        // The icons (indexes or keys of the bar's image lists) are accepted and not shown.
        public JSGroupItem Add(ref short Index, ref string Key, ref string Caption, ref object LargeIcon, ref object SmallIcon)
        {
            GroupItem item = new GroupItem(bar, group, Positions.Text(Key), Positions.Text(Caption));
            Positions.Insert(List, Index, item);
            bar.Relayout();
            return item;
        }

        public void Clear()
        {
            foreach (GroupItem item in List)
            {
                item.Button.Dispose();
            }
            List.Clear();
            bar.Relayout();
        }

        public IEnumerator GetEnumerator()
        {
            return List.ToArray().GetEnumerator();
        }

        public void Remove(ref object Index)
        {
            int position = Positions.Find(List, Index, item => item.Key);
            List[position].Button.Dispose();
            List.RemoveAt(position);
            bar.Relayout();
        }
    }

    internal sealed class GroupItem : JSGroupItem
    {
        internal readonly Button Button = new Button();
        internal readonly ButtonGroup Group;

        internal GroupItem(ButtonBarControl bar, ButtonGroup group, string key, string caption)
        {
            Group = group;
            Button.Name = key;
            Button.Text = caption;
            Button.Tag = this;
            Button.FlatStyle = FlatStyle.Flat;
            Button.Click += delegate { bar.OnItemClick(this); };
        }

        public string Caption
        {
            get { return Button.Text; }
            set { Button.Text = value; }
        }

        public string Key
        {
            get { return Button.Name; }
            set { Button.Name = value; }
        }
    }

    internal sealed class ImageCollection : JSImages
    {
        private readonly List<ImageEntry> list = new List<ImageEntry>();

        private sealed class ImageEntry : JSImage
        {
            internal string Key;
            internal stdole.StdPicture Image;
        }

        public JSImage Add(ref stdole.StdPicture Picture, ref short Index, ref string Key)
        {
            ImageEntry added = new ImageEntry { Key = Key, Image = Picture };
            Positions.Insert(list, Index, added);
            return added;
        }

        public void Remove(object Index)
        {
            list.RemoveAt(Positions.Find(list, Index, picture => picture.Key));
        }

        public IEnumerator GetEnumerator()
        {
            return list.ToArray().GetEnumerator();
        }

        public void Clear()
        {
            list.Clear();
        }
    }
}
