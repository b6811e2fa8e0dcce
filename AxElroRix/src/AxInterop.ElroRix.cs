/*
 * Wraps a COM control in a Windows Forms AxHost so a form can host it and call its NetShareEnum
 * method. AxHost calls AttachInterfaces to fetch the control into ocx, then CreateSink to connect
 * the event multicaster through a connection point, which DetachSink later disconnects. Where
 * handle creation throws NotSupportedException, the object is created by ProgId instead, so ocx is
 * still set but no window exists.
 */
namespace AxElroRix {


    [System.Windows.Forms.AxHost.ClsidAttribute("{61251370-92bf-4a0e-8236-5904ac6fc9f2}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxDalbeLioResource : System.Windows.Forms.AxHost {
        
        /// <summary>
        /// Stays null until AttachInterfaces or the CreateHandle fallback assigns it.
        /// </summary>
        private ElroRix.DalbeLioResource ocx;
        
        private AxDalbeLioResourceEventMulticaster eventMulticaster;
        
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        public AxDalbeLioResource() : 
                base("61251370-92bf-4a0e-8236-5904ac6fc9f2") {
        }
        
        public virtual int NetShareEnum(string strServerName, ref object pvarNetShareInfo) {
            // Calling before the control is attached raises InvalidActiveXStateException instead
            // of a null reference error.
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NetShareEnum", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The by-ref argument receives whatever the control writes into it.
            return this.ocx.NetShareEnum(strServerName, ref pvarNetShareInfo);
        }
        
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxDalbeLioResourceEventMulticaster(this);
                // The cookie holds the event connection that DetachSink closes.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ElroRix._DSKNetResourceEvents));
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void DetachSink() {
            try {
                // Any exception from Disconnect is caught and ignored, so detaching does not
                // throw.
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void AttachInterfaces() {
            try {
                // If the cast fails, the exception is ignored and ocx stays null.
                this.ocx = ((ElroRix.DalbeLioResource)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Mono has no ActiveX: there the control is taken by its ProgId and stays windowless.
        /// </summary>
        protected override void CreateHandle() {
            try {
                base.CreateHandle();
            }
            catch (System.NotSupportedException ) {
                // The empty server name makes CreateObject create the object on the local machine.
                this.ocx = ((ElroRix.DalbeLioResource)(Microsoft.VisualBasic.Interaction.CreateObject("ElroRix.DalbeLioResource", "")));
            }
        }
        
        /// <summary>
        /// Mono's AxHost does not implement mnemonics and is asked for every key typed in the form.
        /// </summary>
        protected override bool ProcessMnemonic(char charCode) {
            try {
                return base.ProcessMnemonic(charCode);
            }
            catch (System.NotImplementedException ) {
                // Returning false reports the key as not handled as a mnemonic.
                return false;
            }
        }
    }
    
    /// <summary>
    /// No class interface is generated, so COM sees only the event interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxDalbeLioResourceEventMulticaster : ElroRix._DSKNetResourceEvents {
        
        private AxDalbeLioResource parent;
        
        public AxDalbeLioResourceEventMulticaster(AxDalbeLioResource parent) {
            this.parent = parent;
        }
        
    }
}
