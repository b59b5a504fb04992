/*
 * Modal status window with a progress bar and a text label, updated from other threads during a
 * download.
 */
namespace it.dratefen.updater
{
    using System;
    using System.Windows.Forms;

    public partial class Progress : Form
    {
        public Progress()
        {
            InitializeComponent();
        }

        public void HideForm()
        {
            this.Hide();
        }

        public void ShowForm()
        {
            // ShowDialog blocks the caller until the form is closed.
            this.ShowDialog();
        }
        
        private delegate void OnUpdate(int Percent, string Message);


        /// <summary>
        /// Safe from any thread: off the UI thread it re-enters itself through Invoke, which waits
        /// until the UI thread has applied the values. Percent must lie within the bar's range.
        /// </summary>
        public void Update(int Percent, string Message)
        {
            if (this.labelStatus.InvokeRequired)
            {
                OnUpdate d = new OnUpdate(Update);

                this.Invoke(d, new object[] { Percent, Message });
                
            }
            else
            {
                bar.Value = Percent;
                labelStatus.Text = Message;
            }
        }

    }
}
