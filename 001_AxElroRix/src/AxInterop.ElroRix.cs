namespace AxElroRix {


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
