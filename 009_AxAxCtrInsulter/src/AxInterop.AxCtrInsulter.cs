/*
 * Hosts an ActiveX control inside Windows Forms and reads two of its properties. AttachInterfaces
 * stores the control in ocx. Both getters depend on that field and throw until it is set.
 * CreateSink then registers an event multicaster with the control's event connection point and
 * keeps the returned cookie. DetachSink uses that cookie to unregister the multicaster.
 */
namespace AxAxCtrInsulter {
    /// <summary>
    /// Wrapper class for the underlying OCX control.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{99f79d13-1a0a-4de2-a839-46f743e0fce1}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxctrlInsulter : System.Windows.Forms.AxHost {
      /// <summary>
      /// Read by both getters and by CreateSink, which passes it to the connection point as the
      /// event source.
      /// </summary>
      private AxCtrInsulter._ctrlInsulter ocx;
      
      private AxctrlInsulterEventMulticaster eventMulticaster;
      
      /// <summary>
      /// Set only by CreateSink, and DetachSink needs it to undo the event registration.
      /// </summary>
      private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        public AxctrlInsulter() : 
                base("99f79d13-1a0a-4de2-a839-46f743e0fce1") {
        }

        /// <summary>
        /// Property ChildrenWatching
        /// </summary>
        public virtual bool get_ChildrenWatching() {
            // Guards calls made before the control is attached, reporting an invalid ActiveX state
            // instead of a null dereference.
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ChildrenWatching", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ChildrenWatching();
        }
        
        /// <summary>
        /// Property InsultCategory
        /// </summary>
        public virtual AxCtrInsulter.eCategory get_InsultCategory() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_InsultCategory", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_InsultCategory();
        }
        
        /// <summary>
        /// Connects the event sink to the underlying ActiveX control.
        /// </summary>
        protected override void CreateSink() {
            try {
                eventMulticaster = new AxctrlInsulterEventMulticaster(this);
              // Binds the multicaster to the control's __ctrlInsulter source interface. If this
              // fails, the exception is absorbed and cookie stays unset.
              cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, eventMulticaster, typeof(AxCtrInsulter.__ctrlInsulter));
            }
            catch (System.Exception ) {}
        }
        
        /// <summary>
        /// Disconnects the event sink from the underlying ActiveX control.
        /// </summary>
        protected override void DetachSink() {
            try {
              // When CreateSink failed, cookie is null here, and the resulting exception is
              // absorbed by the catch.
              cookie.Disconnect();
            }
            catch (System.Exception ) {}
        }
        
        /// <summary>
        /// Attaches the underlying OCX to this wrapper.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                // The cast throws if the object lacks _ctrlInsulter. The catch then leaves ocx
                // null, so both getters keep throwing.
                this.ocx = ((AxCtrInsulter._ctrlInsulter)(this.GetOcx()));
            }
            catch (System.Exception ) {}
        }
    }
    
    /// <summary>
    /// Handles the multicasting of events for AxctrlInsulter.
    /// </summary>
    public class AxctrlInsulterEventMulticaster : AxCtrInsulter.__ctrlInsulter {
        
        /// <summary>
        /// Reference back to the parent wrapper.
        /// </summary>
        private AxctrlInsulter parent;
        
        /// <summary>
        /// Initializes a new instance of the AxctrlInsulterEventMulticaster class.
        /// </summary>
        /// <param name='parent'>Wrapper class which handles the event.</param>
        public AxctrlInsulterEventMulticaster(AxctrlInsulter parent) {
            this.parent = parent;
        }
    }
}
