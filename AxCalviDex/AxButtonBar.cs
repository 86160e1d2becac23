/*
 * Wraps a COM ActiveX button bar in a Windows Forms AxHost control, exposing its properties,
 * methods and events as managed members. AttachInterfaces casts the hosted object into the ocx
 * field. Every wrapped member reads or writes through that field and throws
 * InvalidActiveXStateException while it is null, so these members work only after the host has
 * created and attached the ActiveX. CreateSink connects an AxButtonBarEventMulticaster to the
 * control's __ButtonBar source interface, and DetachSink disconnects it. The multicaster turns
 * each native callback into an event-data object and calls the matching internal Raise method,
 * which fires the public managed event; color, font and picture values are converted between OLE
 * and .NET types on each access.
 */
namespace AxCalviDex
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using CalviDex;
    using VBRUN;

    /// <summary>
    /// Wrapper class for the ButtonBar ActiveX control.
    /// </summary>
    [AxHost.ClsidAttribute("{e5b0e87e-65f0-11d2-acba-0080ada85544}")]
    [DesignTimeVisible(true)]
    [DefaultEvent("ItemClick")]
    public class AxButtonBar : AxHost
    {
        /// <summary>
        /// Reference to the underlying ActiveX.
        /// </summary>
        private _ButtonBar ocx;

        /// <summary>
        /// Reference to the EventMulticaster.
        /// </summary>
        private AxButtonBarEventMulticaster eventMulticaster;

        /// <summary>
        /// Reference to the COM event connection point.
        /// </summary>
        private ConnectionPointCookie cookie;

        /// <summary>
        /// ItemClick event.
        /// </summary>
        public event __ButtonBar_ItemClickEventHandler ItemClick;

        /// <summary>
        /// GroupClick event.
        /// </summary>
        public event __ButtonBar_GroupClickEventHandler GroupClick;

        /// <summary>
        /// Click event.
        /// </summary>
        public event EventHandler ClickEvent;

        /// <summary>
        /// DblClick event.
        /// </summary>
        public event EventHandler DblClick;

        /// <summary>
        /// MouseDownEvent event.
        /// </summary>
        public event __ButtonBar_MouseDownEventHandler MouseDownEvent;

        /// <summary>
        /// MouseMoveEvent event.
        /// </summary>
        public event __ButtonBar_MouseMoveEventHandler MouseMoveEvent;

        /// <summary>
        /// MouseUpEvent event.
        /// </summary>
        public event __ButtonBar_MouseUpEventHandler MouseUpEvent;

        /// <summary>
        /// Creates a new AxButtonBar control.
        /// </summary>
        public AxButtonBar() : 
                base("e5b0e87e-65f0-11d2-acba-0080ada85544")
        {
            // The base constructor has already received the same CLSID as the class attribute,
            // which selects the ActiveX class to create. Registering AboutBox here lets the AxHost
            // base show the control's about box through this wrapper.
            this.SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// Returns or sets the foreground color used to display text and graphics in the button bar.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027090)]
        [ComAliasName("System.UInt32")]
        public virtual Color CtlForeColor
        {
            // Reads the OLE color from the ActiveX and converts it. Like the other properties
            // marked with DesignerSerializationVisibility.Hidden, the value is not written into
            // designer-generated form code.
            get
            {
                // ocx stays null until AttachInterfaces succeeds, so any access before the ActiveX
                // exists, or after a failed cast there, ends up in this branch.
                if ((ocx == null))
                {
                    // The exception carries the member name and the kind of access, so the caller
                    // can tell which call came too early.
                    throw new AxHost.InvalidActiveXStateException("CtlForeColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Converts the OLE color value to a System.Drawing.Color; an OLE value of
                // 0x000000FF comes back with R=255, G=0, B=0, because OLE colors store red in the
                // low byte.
                return AxHost.GetColorFromOleColor(ocx.ForeColor);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlForeColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Converts the managed color to the OLE value the ActiveX stores; Color.Red
                // becomes 0x000000FF, with blue in the third byte and red in the lowest.
                ocx.ForeColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Returns or sets the foreground color used to display the header area.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027089)]
        [ComAliasName("System.UInt32")]
        public virtual Color ForeColorHeader
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ForeColorHeader", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The header text color goes through the same OLE-to-managed conversion as
                // CtlForeColor.
                return AxHost.GetColorFromOleColor(ocx.ForeColorHeader);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ForeColorHeader", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ForeColorHeader = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Returns the window handle of the button bar.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027088)]
        [ComAliasName("System.Int32")]
        public virtual int hWnd
        {
            // Read-only, so there is no setter. The handle is the one the ActiveX itself reports,
            // returned as a 32-bit int with no conversion.
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.hWnd;
            }
        }

        /// <summary>
        /// Gets the LargeIcons collection.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027087)]
        public virtual JSImages LargeIcons
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LargeIcons", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The collection object comes straight from the ActiveX with no conversion. There
                // is no setter, so the collection itself can't be replaced through this wrapper.
                return ocx.LargeIcons;
            }
        }

        /// <summary>
        /// Returns or sets a value that determines the font used for groups.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027086)]
        [ComAliasName("stdole.StdFont")]
        public virtual Font GroupsFont
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("GroupsFont", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Converts the ActiveX font interface with AxHost.GetFontFromIFont; the cast to
                // Font only fixes the static type of the result.
                return ((Font)(AxHost.GetFontFromIFont(ocx.GroupsFont)));
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("GroupsFont", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The managed Font is turned into an OLE font interface and cast to
                // stdole.StdFont, the type the ActiveX property declares.
                ocx.GroupsFont = ((stdole.StdFont)(AxHost.GetIFontFromFont(value)));
            }
        }

        /// <summary>
        /// Gets the collection of Button Groups.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027085)]
        public virtual JSButtonGroups ButtonGroups
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ButtonGroups", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returns the group collection object as the ActiveX gives it; it is hidden from
                // the property grid and has no setter.
                return ocx.ButtonGroups;
            }
        }

        /// <summary>
        /// Gets the Small Icons collection.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027084)]
        public virtual JSImages SmallIcons
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("SmallIcons", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SmallIcons;
            }
        }

        /// <summary>
        /// Returns or sets a value that determines the font used for items.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027083)]
        [ComAliasName("stdole.StdFont")]
        public virtual Font CtlFont
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlFont", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Reads the ActiveX Font property, which is separate from the inherited
                // Control.Font of the host window.
                return ((Font)(AxHost.GetFontFromIFont(ocx.Font)));
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlFont", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Font = ((stdole.StdFont)(AxHost.GetIFontFromFont(value)));
            }
        }

        /// <summary>
        /// Returns or sets the background color of the button bar area.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027082)]
        [ComAliasName("System.UInt32")]
        public virtual Color CtlBackColor
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Reads the ActiveX BackColor, separate from the inherited Control.BackColor, and
                // converts it in the same way as the other color properties.
                return AxHost.GetColorFromOleColor(ocx.BackColor);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BackColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Returns or sets the background color of the header.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027081)]
        [ComAliasName("System.UInt32")]
        public virtual Color BackColorHeader
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("BackColorHeader", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.BackColorHeader);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("BackColorHeader", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BackColorHeader = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Returns or sets a value that indicates the border style of a control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027080)]
        public virtual jsbbBorderStyleConstants BorderStyle
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The enum value passes through unchanged in both directions.
                return ocx.BorderStyle;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // This wrapper does no range check, so any jsbbBorderStyleConstants value, defined
                // or not, is handed to the ActiveX.
                ocx.BorderStyle = value;
            }
        }

        /// <summary>
        /// Returns or sets a value indicating the button style.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027079)]
        public virtual jsbbButtonStyleConstants ButtonStyle
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ButtonStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ButtonStyle;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ButtonStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ButtonStyle = value;
            }
        }

        /// <summary>
        /// Returns or sets a value indicating that items are grouped by button.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027078)]
        public virtual bool ButtonGroupStyle
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ButtonGroupStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ButtonGroupStyle;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ButtonGroupStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ButtonGroupStyle = value;
            }
        }

        /// <summary>
        /// Returns or sets the type of mouse pointer displayed.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027077)]
        public virtual MousePointerConstants MousePointer
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // MousePointerConstants comes from the VBRUN interop types and passes through
                // unchanged.
                return ocx.MousePointer;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MousePointer = value;
            }
        }

        /// <summary>
        /// Returns or sets a value indicating the appearance of the mouse pointer.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027076)]
        [ComAliasName("stdole.StdPicture")]
        public virtual Image MouseIcon
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Converts the ActiveX picture to a System.Drawing.Image through
                // AxHost.GetPictureFromIPicture.
                return ((Image)(AxHost.GetPictureFromIPicture(ocx.MouseIcon)));
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The managed image is turned into an OLE picture and cast to stdole.StdPicture,
                // the type the ActiveX property declares.
                ocx.MouseIcon = ((stdole.StdPicture)(AxHost.GetIPictureFromPicture(value)));
            }
        }

        /// <summary>
        /// Returns or sets a value indicating the selected group
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027075)]
        public virtual JSButtonGroup SelectedGroup
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("SelectedGroup", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returns the group object the ActiveX reports as selected, with no conversion.
                return ocx.SelectedGroup;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("SelectedGroup", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The group object is handed directly to the ActiveX; this wrapper does not check
                // that it comes from ButtonGroups.
                ocx.SelectedGroup = value;
            }
        }

        /// <summary>
        /// Returns or sets a value indicating the Item Selected
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027074)]
        public virtual JSGroupItem SelectedItem
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("SelectedItem", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelectedItem;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("SelectedItem", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // As with SelectedGroup, the item object is passed on without any check in this
                // wrapper.
                ocx.SelectedItem = value;
            }
        }

        /// <summary>
        /// Gets Set the mask color for Large Icons
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027073)]
        [ComAliasName("System.UInt32")]
        public virtual Color MaskColorLarge
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MaskColorLarge", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Mask colors go through the same OLE color conversion as the display colors.
                return AxHost.GetColorFromOleColor(ocx.MaskColorLarge);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MaskColorLarge", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MaskColorLarge = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Gets Set the mask color for Small Icons
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1745027072)]
        [ComAliasName("System.UInt32")]
        public virtual Color MaskColorSmall
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MaskColorSmall", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.MaskColorSmall);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MaskColorSmall", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MaskColorSmall = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Overrides the inherited Enabled so the value is kept both in the Windows Forms control
        /// and in the ActiveX, which exposes its own Enabled at the standard DISPID -514.
        /// </summary>
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-514)]
        public override bool Enabled
        {
            get
            {
                // The ActiveX value is read only when the object exists and PropsValid reports the
                // host's property state as usable. Otherwise the managed base value answers, for
                // example while ocx is still null during construction.
                if (((ocx != null) 
                            && this.PropsValid()))
                {
                    return ocx.Enabled;
                }
                else
                {
                    return base.Enabled;
                }
            }
            set
            {
                // The base value is set first and in every case, so a value set before the ActiveX
                // is attached is still kept by the managed control.
                base.Enabled = value;
                // Unlike the other setters, this one does not throw when ocx is null; the ActiveX
                // update is simply skipped.
                if ((ocx != null))
                {
                    ocx.Enabled = value;
                }
            }
        }

        /// <summary>
        /// Forwards to the ActiveX about box. This is also the delegate registered in the
        /// constructor, so it throws there too if ocx is null.
        /// </summary>
        public virtual void AboutBox()
        {
            if ((ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }

        public virtual JSButtonGroup GroupFromPos(float x, float y)
        {
            if ((ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GroupFromPos", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Asks the ActiveX which group lies at the given point; x and y are passed through
            // unchanged, so they must be in the coordinates the ActiveX expects.
            JSButtonGroup ret = this.ocx.GroupFromPos(x, y);
            return ret;
        }

        public virtual JSGroupItem ItemFromPos(float x, float y)
        {
            if ((ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ItemFromPos", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Same lookup as GroupFromPos, but returns the item at the point.
            JSGroupItem ret = this.ocx.ItemFromPos(x, y);
            return ret;
        }

        /// <summary>
        /// Declared virtual rather than override, so it hides Control.Refresh. A call through an
        /// AxButtonBar reference reaches the ActiveX Refresh, while a call through a Control
        /// reference runs the inherited Refresh instead.
        /// </summary>
        public virtual void Refresh()
        {
            if ((ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Refresh", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Refresh();
        }

        public virtual jsbbHitTestConstants HitTest(float x, float y)
        {
            if ((ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("HitTest", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the ActiveX hit-test result for the point as a jsbbHitTestConstants value.
            jsbbHitTestConstants ret = this.ocx.HitTest(x, y);
            return ret;
        }

        /// <summary>
        /// AxHost calls this to hook up events. It creates the multicaster that receives native
        /// callbacks, then opens a connection point on the ActiveX for the __ButtonBar source
        /// interface; the cookie keeps that connection so DetachSink can close it.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster holds this wrapper as its parent, which is how native callbacks
                // reach the Raise methods below.
                eventMulticaster = new AxButtonBarEventMulticaster(this);
                // If ocx is null or the connection can't be made, the exception is caught below
                // and cookie is not assigned, so no managed events are raised.
                cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(__ButtonBar));
            }
            catch (System.Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                // Any exception from Disconnect is swallowed, including the one thrown when
                // CreateSink never assigned a cookie, so detaching never fails outward.
                cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once the ActiveX object exists. The object is stored as the _ButtonBar
        /// interface in ocx, the field every wrapped member checks.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // If the cast fails, the exception is swallowed and ocx stays null, so later
                // property and method calls throw InvalidActiveXStateException instead of failing
                // here.
                ocx = ((_ButtonBar)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Called only by the multicaster, with the wrapper as sender. The null check skips the
        /// call when nothing is subscribed, since invoking a null delegate would throw.
        /// </summary>
        internal void RaiseOnItemClick(object sender, __ButtonBar_ItemClickEvent e)
        {
            if ((this.ItemClick != null))
            {
                this.ItemClick(sender, e);
            }
        }

        /// <summary>
        /// Raises GroupClick the same way, passing the event-data object built by the multicaster.
        /// </summary>
        internal void RaiseOnGroupClick(object sender, __ButtonBar_GroupClickEvent e)
        {
            if ((this.GroupClick != null))
            {
                this.GroupClick(sender, e);
            }
        }

        /// <summary>
        /// ClickEvent is distinct from the inherited Control.Click; only clicks the ActiveX reports
        /// through the multicaster reach it.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if ((this.ClickEvent != null))
            {
                this.ClickEvent(sender, e);
            }
        }

        /// <summary>
        /// Raises DblClick only when the ActiveX reports a double-click through the multicaster.
        /// </summary>
        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            if ((this.DblClick != null))
            {
                this.DblClick(sender, e);
            }
        }

        /// <summary>
        /// Handlers receive the same event-data object the multicaster reads back afterward, so
        /// changes they make to its fields flow back to the ref parameters of the native callback.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, __ButtonBar_MouseDownEvent e)
        {
            if ((this.MouseDownEvent != null))
            {
                this.MouseDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Same pattern as RaiseOnMouseDownEvent; handler edits to the data object are copied back
        /// by the multicaster.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, __ButtonBar_MouseMoveEvent e)
        {
            if ((this.MouseMoveEvent != null))
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// Same pattern as RaiseOnMouseDownEvent, for button release.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, __ButtonBar_MouseUpEvent e)
        {
            if ((this.MouseUpEvent != null))
            {
                this.MouseUpEvent(sender, e);
            }
        }
    }

    /// <summary>
    /// ItemClickEvent delegate.
    /// </summary>
    public delegate void __ButtonBar_ItemClickEventHandler(object sender, __ButtonBar_ItemClickEvent e);

    /// <summary>
    /// GroupClickEvent delegate.
    /// </summary>
    public delegate void __ButtonBar_GroupClickEventHandler(object sender, __ButtonBar_GroupClickEvent e);

    /// <summary>
    /// __ButtonBar_MouseDownEvent delegate.
    /// </summary>
    public delegate void __ButtonBar_MouseDownEventHandler(object sender, __ButtonBar_MouseDownEvent e);

    /// <summary>
    /// __ButtonBar_MouseMoveEvent delegate.
    /// </summary>
    public delegate void __ButtonBar_MouseMoveEventHandler(object sender, __ButtonBar_MouseMoveEvent e);

    /// <summary>
    /// __ButtonBar_MouseUpEvent delegate.
    /// </summary>
    public delegate void __ButtonBar_MouseUpEventHandler(object sender, __ButtonBar_MouseUpEvent e);

    /// <summary>
    /// __ButtonBar_ItemClickEvent provides data for the ItemClick event.
    /// </summary>
    public class __ButtonBar_ItemClickEvent
    {
        /// <summary>
        /// Holds the item object the ActiveX reported. These event-data classes don't derive from
        /// EventArgs and carry only their public fields.
        /// </summary>
        public JSGroupItem item;

        public __ButtonBar_ItemClickEvent(JSGroupItem item)
        {
            this.item = item;
        }
    }

    /// <summary>
    /// __ButtonBar_GroupClickEvent provides data for the GroupClick event.
    /// </summary>
    public class __ButtonBar_GroupClickEvent
    {
        /// <summary>
        /// Holds the group object the ActiveX reported for the click.
        /// </summary>
        public JSButtonGroup buttonGroup;

        public __ButtonBar_GroupClickEvent(JSButtonGroup buttonGroup)
        {
            this.buttonGroup = buttonGroup;
        }
    }

    /// <summary>
    /// __ButtonBar_MouseDownEvent provides data for the MouseDownEvent event.
    /// </summary>
    public class __ButtonBar_MouseDownEvent
    {
        /// <summary>
        /// Mouse button code exactly as the ActiveX passed it; it is not converted to MouseButtons.
        /// </summary>
        public short button;

        /// <summary>
        /// Modifier-key state, also kept as the raw short from the ActiveX.
        /// </summary>
        public short shift;

        /// <summary>
        /// Position in the ActiveX's own coordinates. A handler may overwrite x and y, and the
        /// multicaster copies them back to the callback.
        /// </summary>
        public float x;

        public float y;

        public __ButtonBar_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// __ButtonBar_MouseMoveEvent provides data for the MouseMoveEvent event.
    /// </summary>
    public class __ButtonBar_MouseMoveEvent
    {
        /// <summary>
        /// Same layout as the mouse-down data. Each field is public so a handler can change it
        /// before it is copied back.
        /// </summary>
        public short button;

        public short shift;

        public float x;

        public float y;

        public __ButtonBar_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// __ButtonBar_MouseUpEvent provides data for the MouseUpEvent event.
    /// </summary>
    public class __ButtonBar_MouseUpEvent
    {
        /// <summary>
        /// Same layout and write-back rule as the other mouse event data classes.
        /// </summary>
        public short button;

        public short shift;

        public float x;

        public float y;

        public __ButtonBar_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Handles the native ButtonBar control events and raises the corresponding
    /// managed control events.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxButtonBarEventMulticaster : __ButtonBar
    {
        /// <summary>
        /// The wrapper whose internal Raise methods each callback calls; it is set once by the
        /// constructor.
        /// </summary>
        private AxButtonBar parent;

        public AxButtonBarEventMulticaster(AxButtonBar parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Invoked through the __ButtonBar connection point. It wraps the item and raises ItemClick
        /// with the wrapper, not the COM object, as sender.
        /// </summary>
        public virtual void ItemClick(JSGroupItem item)
        {
            __ButtonBar_ItemClickEvent e = new __ButtonBar_ItemClickEvent(item);
            parent.RaiseOnItemClick(parent, e);
        }

        /// <summary>
        /// Same as ItemClick, but for a group header click.
        /// </summary>
        public virtual void GroupClick(JSButtonGroup buttonGroup)
        {
            __ButtonBar_GroupClickEvent e = new __ButtonBar_GroupClickEvent(buttonGroup);
            parent.RaiseOnGroupClick(parent, e);
        }

        /// <summary>
        /// The native Click maps to the managed ClickEvent, and a new EventArgs is created for each
        /// call.
        /// </summary>
        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }

        /// <summary>
        /// The native DblClick maps to the managed DblClick with a new, empty EventArgs.
        /// </summary>
        public virtual void DblClick()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDblClick(parent, e);
        }

        /// <summary>
        /// Copies the ref arguments into a data object, lets the handlers run, then writes the
        /// fields back. For example, if a handler changes e.x from 120 to 0, x is 0 when this
        /// method returns to the ActiveX; with no handler the values come back unchanged.
        /// </summary>
        public virtual void MouseDown(ref short button, ref short shift, ref float x, ref float y)
        {
            __ButtonBar_MouseDownEvent e = new __ButtonBar_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
            // This write-back is what carries handler edits to the caller; without it the ref
            // parameters would ignore any changes handlers make.
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        /// <summary>
        /// Same copy, raise and write-back sequence as MouseDown, for pointer moves.
        /// </summary>
        public virtual void MouseMove(ref short button, ref short shift, ref float x, ref float y)
        {
            __ButtonBar_MouseMoveEvent e = new __ButtonBar_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        /// <summary>
        /// Same copy, raise and write-back sequence as MouseDown, for button release.
        /// </summary>
        public virtual void MouseUp(ref short button, ref short shift, ref float x, ref float y)
        {
            __ButtonBar_MouseUpEvent e = new __ButtonBar_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }
    }
}
