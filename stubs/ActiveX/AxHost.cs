// Stand-in for System.Windows.Forms.AxHost, the ActiveX host that Mono's Windows Forms leaves
// unimplemented (there is no COM here). Being public in namespace AxCalviDex, it is the AxHost
// that AxButtonBar derives from. At EndInit it creates the managed control of this assembly whose
// [Guid] is the CLSID it was given, hosts it filling its bounds, and lets the wrapper attach to it
// and connect its event sink through IConnectionPointContainer, as AxHost does with the ActiveX.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;

namespace AxCalviDex
{
    public class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private Control ocx;
        private bool sinkCreated;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        protected delegate void AboutBoxDelegate();

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet,
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base("The ActiveX control is not created yet: " + kind + " of " + name + " cannot be done.")
            {
            }
        }

        [AttributeUsage(AttributeTargets.Class, Inherited = false)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
                Value = clsid;
            }

            public string Value { get; private set; }
        }

        /// <summary>Advises a sink on the source's connection point for the event interface.</summary>
        public class ConnectionPointCookie
        {
            private IConnectionPoint connectionPoint;
            private int cookie;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                IConnectionPointContainer container = source as IConnectionPointContainer;
                if (container == null)
                {
                    throw new InvalidCastException("The source does not implement IConnectionPointContainer.");
                }
                if (!eventInterface.IsInstanceOfType(sink))
                {
                    throw new InvalidCastException("The sink does not implement " + eventInterface.FullName + ".");
                }
                Guid iid = eventInterface.GUID;
                container.FindConnectionPoint(ref iid, out connectionPoint);
                connectionPoint.Advise(sink, out cookie);
            }

            public void Disconnect()
            {
                if (connectionPoint != null)
                {
                    connectionPoint.Unadvise(cookie);
                    connectionPoint = null;
                }
            }
        }

        /// <summary>The designer's saved state; no resource holds one here, so it is only kept.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        public new virtual bool Enabled
        {
            get { return base.Enabled; }
            set { base.Enabled = value; }
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
            if (ocx != null)
            {
                return;
            }
            foreach (Type type in typeof(AxHost).Assembly.GetTypes())
            {
                GuidAttribute guid = (GuidAttribute)Attribute.GetCustomAttribute(type, typeof(GuidAttribute));
                if (guid != null && new Guid(guid.Value) == clsid && typeof(Control).IsAssignableFrom(type))
                {
                    ocx = (Control)Activator.CreateInstance(type);
                    break;
                }
            }
            if (ocx == null)
            {
                // REGDB_E_CLASSNOTREG, what creating an unregistered ActiveX control reports.
                throw new COMException("Class not registered: {" + clsid + "}", unchecked((int)0x80040154));
            }
            ocx.Dock = DockStyle.Fill;
            Controls.Add(ocx);
            AttachInterfaces();
            CreateSink();
            sinkCreated = true;
        }

        public object GetOcx()
        {
            return ocx;
        }

        protected bool PropsValid()
        {
            return ocx != null;
        }

        // The about box is reached through the control's AboutBox method; nothing else shows it here.
        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
        }

        protected virtual void AttachInterfaces()
        {
        }

        protected virtual void CreateSink()
        {
        }

        protected virtual void DetachSink()
        {
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && sinkCreated)
            {
                sinkCreated = false;
                DetachSink();
            }
            base.Dispose(disposing);
        }

        protected static Color GetColorFromOleColor(uint color)
        {
            return ColorTranslator.FromOle(unchecked((int)color));
        }

        protected static uint GetOleColorFromColor(Color color)
        {
            return unchecked((uint)ColorTranslator.ToOle(color));
        }

        // Without COM there is no OLE font or picture object to convert to or from: both come back null.
        protected static Font GetFontFromIFont(object font)
        {
            return null;
        }

        protected static object GetIFontFromFont(Font font)
        {
            return null;
        }

        protected static Image GetPictureFromIPicture(object picture)
        {
            return null;
        }

        protected static object GetIPictureFromPicture(Image image)
        {
            return null;
        }
    }
}
