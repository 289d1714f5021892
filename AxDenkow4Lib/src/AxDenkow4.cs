namespace AxDenkow4Lib
{
    using Denkow4Lib;
    using System;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;


    /// <summary>
    /// Hosts the board's control object on a form. It derives from Control rather than AxHost,
    /// since an AxHost cannot create its handle where there is no COM; CreateObject makes the
    /// registered control on Windows, or the class with that ProgId in the program's folder.
    /// </summary>
    public class AxDenkow4 : Control
    {
        private _DDenkow4 ocx;
        private AxDenkow4EventMulticaster eventMulticaster;

        public event EventHandler DispStateChanged;

        public AxDenkow4()
        {
            this.ocx = (_DDenkow4) Microsoft.VisualBasic.Interaction.CreateObject("DENKOW4.Denkow4Ctrl.1");
            // The multicaster receives the control's events and raises them on this wrapper.
            this.eventMulticaster = new AxDenkow4EventMulticaster(this);
            IConnectionPoint point;
            int cookie;
            Guid guid = typeof(_DDenkow4Events).GUID;
            ((IConnectionPointContainer) this.ocx).FindConnectionPoint(ref guid, out point);
            point.Advise(this.eventMulticaster, out cookie);
        }

        public virtual void Show(string str)
        {
            this.ocx.Show(str);
        }

        public virtual void Cancel()
        {
            this.ocx.Cancel();
        }

        public virtual bool IsRunning()
        {
            return this.ocx.IsRunning();
        }

        internal void RaiseOnDispStateChanged(object sender, EventArgs e)
        {
            if (this.DispStateChanged != null)
            {
                this.DispStateChanged(sender, e);
            }
        }
    }
}
