/*
 * Wraps an ActiveX control in a Windows Forms AxHost so forms can place it on screen and read two
 * read-only settings from it. AxHost calls AttachInterfaces to store the control's interface in
 * ocx. It then calls CreateSink to connect a multicaster to the control's event interface, and
 * DetachSink later disconnects it. Both property getters fail until ocx has been set. All three
 * hooks swallow any exception.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace AxAxCtrInsulter
{
    /// <summary>
    /// Represents the ActiveX control ctrl.Insulter.
    /// </summary>
    [AxHost.ClsidAttribute("{99f79d13-1a0a-4de2-a839-46f743e0fce1}")]
    [DesignTimeVisible(true)]
    public class AxctrlInsulter : AxHost
    {
        /// <summary>
        /// Set only by AttachInterfaces; stays null if the control has not been created or the cast
        /// fails.
        /// </summary>
        private AxCtrInsulter._ctrlInsulter ocx;
        private AxctrlInsulterEventMulticaster eventMulticaster;
        /// <summary>
        /// Holds the connection made in CreateSink so that DetachSink can disconnect it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The default (parameterless) constructor of AxctrlInsulter.
        /// </summary>
        public AxctrlInsulter() : base("99f79d13-1a0a-4de2-a839-46f743e0fce1")
        {
        }

        /// <summary>
        /// The Children property.
        /// </summary>
        public virtual bool Children
        {
            get
            {
                // Throws InvalidActiveXStateException naming the getter, not a null reference
                // error, while no control is attached.
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("get_Children", AxHost.ActiveXInvokeKind.MethodInvoke);
                }
                return this.ocx.get_Children();
            }
        }

        /// <summary>
        /// The InsultCategory property.
        /// </summary>
        public virtual AxCtrInsulter.eCategory InsultCategory
        {
            get
            {
                // Same guard as Children, so reading either setting before attachment fails the
                // same way.
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("get_InsultCategory", AxHost.ActiveXInvokeKind.MethodInvoke);
                }
                return this.ocx.get_InsultCategory();
            }
        }

        /// <summary>
        /// Creates the event sink for the ActiveX control.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxctrlInsulterEventMulticaster(this);
                // Uses ocx, so it depends on AttachInterfaces having run first; a failure leaves
                // cookie unset.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(AxCtrInsulter.__ctrlInsulter));
            }
            catch ( System.Exception )
            {
            }
        }

        /// <summary>
        /// Detaches the event sink.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // A missing or failed connection raises here and is swallowed.
                this.cookie.Disconnect();
            }
            catch ( System.Exception )
            {
            }
        }

        /// <summary>
        /// Attaches the interface every time a new control is created.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // A failed cast or creation is swallowed, leaving ocx null.
                this.ocx = ((AxCtrInsulter._ctrlInsulter)(this.GetOcx()));
            }
            catch ( System.Exception )
            {
            }
        }
    }

    /// <summary>
    /// Event multicaster for interface AxCtrInsulter.__ctrlInsulter.
    /// </summary>
    public class AxctrlInsulterEventMulticaster : AxCtrInsulter.__ctrlInsulter
    {
        private AxctrlInsulter parent;

        /// <summary>
        /// The constructor for the MulticasterEventClass
        /// Passed in is a pointer to the parent ActiveX control.
        /// </summary>
        public AxctrlInsulterEventMulticaster(AxctrlInsulter parent)
        {
            // Reference to the hosting wrapper, passed in by CreateSink.
            this.parent = parent;
        }
    }
}
