// Stand-in for AxSHDocVw.AxWebBrowser, the ActiveX web browser: the two web forms' designers put
// an invisible one on the form and nothing else uses it, so it is a plain Control with the
// members those designers set.
using System.ComponentModel;
using System.Windows.Forms;

namespace AxSHDocVw
{
    public class AxWebBrowser : Control, ISupportInitialize
    {
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        public void BeginInit() { }

        public void EndInit() { }
    }
}
