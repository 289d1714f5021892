/*
 * Relays the COM DispStateChanged event from the Denkow4 control to its AxDenkow4 wrapper by
 * calling that wrapper's RaiseOnDispStateChanged method with empty event arguments.
 */
namespace AxDenkow4Lib
{
    using Denkow4Lib;
    using System;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    
    
    [ClassInterface(ClassInterfaceType.None)]
    public class AxDenkow4EventMulticaster : _DDenkow4Events
    {
        
        private AxDenkow4 parent;
        
        public AxDenkow4EventMulticaster(AxDenkow4 parent)
        {
            this.parent = parent;
        }
        
        public virtual void DispStateChanged()
        {
            System.EventArgs e = new System.EventArgs();
            // The parent is passed as the sender, so handlers see the AxDenkow4 control rather
            // than this multicaster.
            this.parent.RaiseOnDispStateChanged(parent, e);
        }
    }
}
