// Stand-in for the TD.SandDock tab control (TabControl, TabPage, TabLayout) and the renderer types of
// TD.SandDock.Rendering of the Divelements SandDock library. A working replacement written from the
// project's callers (001, 008, 010, 015), not the vendor's code: the Windows Forms TabControl and
// TabPage with the SandDock names (SelectedPage, SelectedPageChanged, TabLayout).
using System;
using System.Drawing;
using System.Windows.Forms;

namespace TD.SandDock.Rendering
{
    /// <summary>Border drawn around a docked window or a tab control.</summary>
    public enum BorderStyle
    {
        None = 0,
        System3DBorder = 1,
    }

    /// <summary>Windows colour schemes of the Office 2003 renderer.</summary>
    public enum WindowsColorScheme
    {
        /// <summary>Colours from the system settings (the value a new renderer starts with).</summary>
        Automatic = 0,
        /// <summary>Callers pass this as Blue or as the number 2.</summary>
        Blue = 2,
    }

    /// <summary>Common base of the renderers: the colours docked windows and tabs are painted with.</summary>
    public abstract class RendererBase
    {
        /// <summary>Background of a docked window's caption.</summary>
        internal virtual Color ColoreTitolo { get { return SystemColors.ActiveCaption; } }

        /// <summary>Text of a docked window's caption.</summary>
        internal virtual Color ColoreTestoTitolo { get { return SystemColors.ActiveCaptionText; } }
    }

    /// <summary>Plain renderer with the system colours.</summary>
    public class WhidbeyRenderer : RendererBase
    {
        internal override Color ColoreTitolo { get { return SystemColors.Control; } }
        internal override Color ColoreTestoTitolo { get { return SystemColors.ControlText; } }
    }

    /// <summary>Office 2003 look; ColorScheme picks the caption colours.</summary>
    public class Office2003Renderer : RendererBase
    {
        public WindowsColorScheme ColorScheme { get; set; }

        internal override Color ColoreTitolo
        {
            get { return ColorScheme == WindowsColorScheme.Blue ? Color.FromArgb(158, 190, 245) : base.ColoreTitolo; }
        }

        internal override Color ColoreTestoTitolo
        {
            get { return ColorScheme == WindowsColorScheme.Blue ? Color.Black : base.ColoreTestoTitolo; }
        }
    }
}

namespace TD.SandDock
{
    /// <summary>How the tabs of a TabControl are laid out.</summary>
    public enum TabLayout
    {
        SingleLineFixed = 0,
        SingleLineVariable = 1,
        MultipleRows = 2,
        JustifyFixed = 3,
        Scrolling = 4,
        ScrollingTabs = 5,
        Stacked = 6,
    }

    /// <summary>
    /// Tab control: the Windows Forms one, with SelectedPage (the selected TabPage) and
    /// SelectedPageChanged raised when another page is selected.
    /// </summary>
    public class TabControl : System.Windows.Forms.TabControl
    {
        private TabLayout mTabLayout;

        /// <summary>Raised when another page is selected.</summary>
        public event EventHandler SelectedPageChanged;

        /// <summary>The selected page (null when there are none).</summary>
        public TabPage SelectedPage
        {
            get { return SelectedTab as TabPage; }
            set { SelectedTab = value; }
        }

        /// <summary>Tab layout: several rows, tabs stretched to the width, or one row.</summary>
        public TabLayout TabLayout
        {
            get { return mTabLayout; }
            set
            {
                mTabLayout = value;
                Multiline = value == TabLayout.MultipleRows || value == TabLayout.Stacked;
                SizeMode = value == TabLayout.JustifyFixed ? TabSizeMode.FillToRight : TabSizeMode.Normal;
            }
        }

        public Rendering.RendererBase Renderer { get; set; }

        public Rendering.BorderStyle BorderStyle { get; set; }

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            SelectedPageChanged?.Invoke(this, EventArgs.Empty);
        }
    }

    /// <summary>A page of a TabControl; Select() also brings the page to the front.</summary>
    public class TabPage : System.Windows.Forms.TabPage
    {
        protected override void Select(bool directed, bool forward)
        {
            if (Parent is System.Windows.Forms.TabControl tc && tc.SelectedTab != this) tc.SelectedTab = this;
            base.Select(directed, forward);
        }
    }
}
