/*
 * Base class that runs a caller's work handler on a BackgroundWorker and shows a wait indicator
 * until it finishes. With useUI true, Run starts the work and then blocks in a modal marquee
 * Waiter, which the completion handler closes and discards. With useUI false, the subclass's
 * ShowWaiter and HideWaiter take the Waiter's place. Update forwards status text to the Waiter,
 * and every member does nothing at design time.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
namespace it.dratefen.utility
{
    public abstract class HelperWorker
    {
        private Waiter _waiter;
        private BackgroundWorker _worker;
        public HelperWorker(DoWorkEventHandler DoFunction, ProgressChangedEventHandler UpdateFunction, RunWorkerCompletedEventHandler CompleteFunction, bool useUI = true)
        {
            if (DesignMode())
                return;

            _worker = new BackgroundWorker();
            _worker.WorkerSupportsCancellation = true;
            _worker.WorkerReportsProgress = true;
            _worker.DoWork += DoFunction;
            _worker.RunWorkerCompleted += CompleteFunction;
            // Subscribed after the caller's completion handler, so that handler runs first and the
            // waiter closes afterwards.
            _worker.RunWorkerCompleted += this.worker_RunWorkerCompleted;
            if (UpdateFunction != null)
                _worker.ProgressChanged +=  UpdateFunction;
            _useui = useUI;
            if (_useui)
                _waiter = new Waiter(WaiterMode.Undefined);
        }

        public void Run(object pars = null)
        {
            if (DesignMode())
                return;

            // Completion sets the waiter to null, so it is recreated here to let Run be called
            // again.
            if (_useui && _waiter == null)
                _waiter = new Waiter(WaiterMode.Undefined);
            // The work is started before ShowDialog blocks, so its completion arrives while the
            // dialog is modal and closes it.
            _worker.RunWorkerAsync(pars);
            if (_useui)
                _waiter.ShowDialog();
            else
                this.ShowWaiter();
        }
        public void Cancel()
        {
            if (DesignMode())
                return;

            _worker.CancelAsync();
        }

        private void worker_RunWorkerCompleted(object sender,RunWorkerCompletedEventArgs e)
        {
            if (DesignMode())
                return;

            if (_useui)
            {
                _waiter.Close();
                _waiter = null;
            }
            else
            {
                this.HideWaiter();
            }

        }
        public void Update(string status)
        {
            if (DesignMode())
                return;

            if (_useui && _waiter != null)
                _waiter.Update(-1, status);
        }

        private Boolean DesignMode()
        {
            return LicenseManager.UsageMode == LicenseUsageMode.Designtime;
        }
        private bool _useui = true;
        public abstract void ShowWaiter();
        public abstract void HideWaiter();
    }
}
