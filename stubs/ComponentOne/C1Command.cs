// Stand-in for the ComponentOne C1DockingTab tab control (namespace C1.Win.C1Command): a working
// replacement written from the project's callers, over the WinForms TabControl/TabPage.
// Only the members the code calls.
using System.ComponentModel;
using System.Windows.Forms;

namespace C1.Win.C1Command
{
    public enum VisualStyle { Custom, System, Office2007Blue, Office2007Silver, Office2007Black, Office2010Blue }
    public enum TabStyleEnum { Classic, Office2007, Rounded, Sloping, WindowsXP }

    public class C1DockingTab : TabControl, ISupportInitialize
    {
        public TabStyleEnum TabStyle { get; set; }
        public int TabsSpacing { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBase { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class C1DockingTabPage : TabPage
    {
        /// <summary>Makes this page the selected one of its tab control.</summary>
        public new void Show()
        {
            base.Show();
            var tc = Parent as TabControl;
            if (tc != null) tc.SelectedTab = this;
        }
    }
}
