/*
 * Small progress form. Defined mode shows a block bar starting at 0 together with a status label,
 * while Undefined mode shows only a full marquee bar.
 */
using System.Windows.Forms;
namespace it.dratefen.utility
{
    public enum WaiterMode { Undefined, Defined };
    delegate void DialogUpdate(int percent, string message = null);
    public partial class Waiter : Form
    {
        public Waiter(WaiterMode mode)
        {
            InitializeComponent();
            _mode = mode;
            statusBar.Value = mode == WaiterMode.Defined ? 0 : 100;
            labelStatus.Visible = mode == WaiterMode.Defined;
            statusBar.Style = mode == WaiterMode.Defined ? ProgressBarStyle.Blocks : ProgressBarStyle.Marquee;
        }

        public void Update(int percent, string message = null)
        {
            // Calls from another thread are queued onto the UI thread with BeginInvoke and return
            // without waiting.
            if (this.InvokeRequired)
                this.BeginInvoke(new DialogUpdate(this.Update), new object[] { percent, message });
            else
            {
                if (message != null)
                    labelStatus.Text = message;
                // A percent of -1 leaves the bar as it is and changes only the text.
                if (percent > -1)
                    statusBar.Value = percent;
            }
        }

        private WaiterMode _mode;
    }
}
