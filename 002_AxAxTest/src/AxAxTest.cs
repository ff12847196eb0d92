/*
 * Hosts an ActiveX control in a Windows Forms AxHost. The control's interface is captured when the
 * host attaches to it, then an event sink is connected through a connection point. The caption is
 * read through the captured interface.
 */
namespace AxAxTest {


    [System.Windows.Forms.AxHost.ClsidAttribute("{5832837a-a5db-437d-8cea-72a329e3c29e}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxuctlTest : System.Windows.Forms.AxHost {
        
        /// <summary>
        /// Set only in AttachInterfaces, so it stays null until the control exists or if the cast
        /// fails.
        /// </summary>
        private AxTest._uctlTest ocx;
        
        private AxuctlTestEventMulticaster eventMulticaster;
        
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        public AxuctlTest() : 
                base("5832837a-a5db-437d-8cea-72a329e3c29e") {
        }
        
        /// <summary>
        /// Checks ocx first, so a call made before the control is attached throws instead of
        /// dereferencing null.
        /// </summary>
        public virtual string get_Caption() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Caption", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_Caption();
        }
        
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxuctlTestEventMulticaster(this);
                // Registers the multicaster for the __uctlTest event interface and keeps the
                // cookie so DetachSink can disconnect later.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(AxTest.__uctlTest));
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((AxTest._uctlTest)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
    }
    /// <summary>
    /// This sink object is passed to the connection point, and it keeps a reference to the host
    /// that created it.
    /// </summary>
    public class AxuctlTestEventMulticaster : AxTest.__uctlTest {
        
        private AxuctlTest parent;
        
        public AxuctlTestEventMulticaster(AxuctlTest parent) {
            this.parent = parent;
        }
    }
}
