// Stand-in for System.Windows.Forms.AxHost, the host of an ActiveX control. There is no COM here,
// and Mono's AxHost cannot create a control, show itself or paint. Declared in this namespace,
// this class is the AxHost that AxMSChart derives from, with the members that AxMSChart and the
// program's designer code use. It creates the control as a managed class of this assembly that
// carries the control's CLSID as its Guid (MSChartStandIn for the chart) and shows it as its
// window, the way the real host shows the ActiveX control's window.
using System;
using System.ComponentModel;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;

namespace AxMSChart20Lib
{
    public abstract class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private object instance;
        private System.Windows.Forms.AxHost.State ocxState;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        public delegate void AboutBoxDelegate();

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        /// <summary>
        /// Thrown by the wrapper when a member is used before the control exists.
        /// </summary>
        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base("Invalid ActiveX state for " + name + " (" + kind + ")")
            {
            }
        }

        /// <summary>
        /// Connects an event sink to the source's connection point for the event interface, and
        /// Disconnect releases it. A source that has no connection points refuses the connection.
        /// </summary>
        public class ConnectionPointCookie
        {
            private IConnectionPoint connectionPoint;
            private int cookie;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                IConnectionPointContainer container = source as IConnectionPointContainer;
                if (container == null)
                    throw new InvalidCastException("The control offers no connection point for " + eventInterface.Name);
                Guid iid = eventInterface.GUID;
                container.FindConnectionPoint(ref iid, out connectionPoint);
                connectionPoint.Advise(sink, out cookie);
            }

            public void Disconnect()
            {
                if (connectionPoint == null) return;
                connectionPoint.Unadvise(cookie);
                connectionPoint = null;
            }
        }

        /// <summary>
        /// The control's persisted state from the designer. The stand-in control cannot read it,
        /// so it is only kept.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public System.Windows.Forms.AxHost.State OcxState
        {
            get { return ocxState; }
            set { ocxState = value; }
        }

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
        }

        public object GetOcx()
        {
            return instance;
        }

        /// <summary>
        /// The designer's About verb; the stand-in host has no designer, so the delegate is not
        /// kept.
        /// </summary>
        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
        }

        protected bool PropsValid()
        {
            return instance != null;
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

        protected virtual void OnInPlaceActive()
        {
        }

        /// <summary>
        /// Creates the control for the CLSID: the class of this assembly that carries it as its
        /// Guid and is not a COM import. None is "class not registered", as CoCreateInstance says.
        /// </summary>
        protected virtual object CreateInstanceCore(Guid clsid)
        {
            foreach (Type type in typeof(AxHost).Assembly.GetTypes())
            {
                if (type.IsClass && !type.IsAbstract && !type.IsImport && type.GUID == clsid
                    && type.IsDefined(typeof(GuidAttribute), false))
                    return Activator.CreateInstance(type, true);
            }
            throw new COMException("Class not registered: {" + clsid + "}", unchecked((int)0x80040154));
        }

        /// <summary>
        /// As the real host does when its window is made: the control is created, the wrapper
        /// attaches its interfaces and its event sink, the control's window fills the host, and
        /// the control goes in-place active.
        /// </summary>
        protected override void OnHandleCreated(EventArgs e)
        {
            if (instance == null)
            {
                instance = CreateInstanceCore(clsid);
                AttachInterfaces();
                CreateSink();
                Control window = instance as Control;
                if (window != null)
                {
                    window.Dock = DockStyle.Fill;
                    Controls.Add(window);
                }
                OnInPlaceActive();
            }
            base.OnHandleCreated(e);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && instance != null)
            {
                DetachSink();
                instance = null;
            }
            base.Dispose(disposing);
        }
    }
}
