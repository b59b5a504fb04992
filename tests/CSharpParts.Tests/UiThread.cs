using System;
using System.Threading;
using System.Windows.Forms;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CSharpParts.Tests
{
    /// <summary>
    /// Runs test bodies on one STA thread with a Windows Forms message loop, as the program's UI
    /// thread is. One thread serves every test: Mono hands all posts of the Windows Forms
    /// synchronization context to the first thread that used it.
    /// </summary>
    static class UiThread
    {
        private static readonly Control sInvoker = Start();

        private static Control Start()
        {
            Control invoker = null;
            ManualResetEvent ready = new ManualResetEvent(false);
            Thread t = new Thread(() =>
            {
                SynchronizationContext.SetSynchronizationContext(new WindowsFormsSynchronizationContext());
                invoker = new Control();
                invoker.CreateControl();
                ready.Set();
                Application.Run();
            });
            t.IsBackground = true;
            t.SetApartmentState(ApartmentState.STA);
            t.Start();
            ready.WaitOne();
            return invoker;
        }

        public static void Run(Action body)
        {
            Exception failure = null;
            IAsyncResult done = sInvoker.BeginInvoke((Action)(() =>
            {
                try { body(); }
                catch (Exception ex) { failure = ex; }
            }));
            Assert.True(done.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(60)), "UI thread did not finish");
            if (failure != null)
                throw new Exception("UI thread failed", failure);
        }
    }
}
