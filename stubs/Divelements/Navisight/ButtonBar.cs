// Stand-in for Divelements.Navisight (ButtonBar, NavigationButton, Rendering.WindowsXPRenderer and
// Rendering.WindowsXPColorScheme) of the Divelements Navisight library. A working replacement written
// from the project's callers (001 and 015 main forms), not the vendor's code: a panel that paints a
// column of large image buttons; a click raises the button's Activate, Checked marks the current one.
// The renderer paints the background; the project's own NavisightRender derives from it.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Divelements.Navisight.Rendering
{
    /// <summary>Windows XP colour schemes of the renderer.</summary>
    public enum WindowsXPColorScheme
    {
        /// <summary>Colours from the system settings (the value a new renderer starts with).</summary>
        Automatic = 0,
        /// <summary>Callers pass this as Blue or as the number 2.</summary>
        Blue = 2,
    }

    /// <summary>Paints a ButtonBar in the colours of a Windows XP scheme.</summary>
    public class WindowsXPRenderer
    {
        public WindowsXPColorScheme ColorScheme { get; set; }

        /// <summary>Fills the bar's background; override to paint it differently.</summary>
        public virtual void DrawBackground(Graphics g, Rectangle bounds)
        {
            Color c = ColorScheme == WindowsXPColorScheme.Blue ? Color.FromArgb(214, 223, 247) : SystemColors.Control;
            using (var b = new SolidBrush(c)) g.FillRectangle(b, bounds);
        }

        /// <summary>Background of a checked (current) button.</summary>
        internal Color ColoreSelezione
        {
            get { return ColorScheme == WindowsXPColorScheme.Blue ? Color.FromArgb(255, 213, 140) : SystemColors.Highlight; }
        }
    }
}

namespace Divelements.Navisight
{
    /// <summary>A button of a ButtonBar: image and text; Activate is raised when it is clicked.</summary>
    [ToolboxItem(false), DesignTimeVisible(false)]
    public class NavigationButton : Component
    {
        private string mText = string.Empty;
        private Image mImage;
        private bool mChecked;
        internal ButtonBar mBarra;

        /// <summary>Raised when the button is clicked.</summary>
        public event EventHandler Activate;

        public string Text
        {
            get { return mText; }
            set { mText = value ?? string.Empty; mBarra?.Invalidate(); }
        }

        public Image Image
        {
            get { return mImage; }
            set { mImage = value; mBarra?.Invalidate(); }
        }

        /// <summary>True marks the button as the current one.</summary>
        public bool Checked
        {
            get { return mChecked; }
            set { mChecked = value; mBarra?.Invalidate(); }
        }

        internal void Clic()
        {
            Activate?.Invoke(this, EventArgs.Empty);
        }
    }

    /// <summary>The buttons of a ButtonBar.</summary>
    public class NavigationButtonCollection : Collection<NavigationButton>
    {
        private readonly ButtonBar mBarra;

        internal NavigationButtonCollection(ButtonBar barra)
        {
            mBarra = barra;
        }

        public void AddRange(NavigationButton[] buttons)
        {
            if (buttons == null) return;
            foreach (var b in buttons) if (b != null) Add(b);
        }

        protected override void InsertItem(int index, NavigationButton item)
        {
            item.mBarra = mBarra;
            base.InsertItem(index, item);
            mBarra.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            this[index].mBarra = null;
            base.RemoveItem(index);
            mBarra.Invalidate();
        }

        protected override void SetItem(int index, NavigationButton item)
        {
            this[index].mBarra = null;
            item.mBarra = mBarra;
            base.SetItem(index, item);
            mBarra.Invalidate();
        }

        protected override void ClearItems()
        {
            foreach (var b in this) b.mBarra = null;
            base.ClearItems();
            mBarra.Invalidate();
        }
    }

    /// <summary>A column of large navigation buttons.</summary>
    public class ButtonBar : Panel
    {
        private const int IMMAGINE = 32;
        private readonly NavigationButtonCollection mButtons;
        private Rendering.WindowsXPRenderer mRenderer;
        private int mButtonSpacing = 2;
        private NavigationButton mSotto;

        public ButtonBar()
        {
            mButtons = new NavigationButtonCollection(this);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint, true);
        }

        public NavigationButtonCollection Buttons { get { return mButtons; } }

        /// <summary>Vertical gap between buttons, in pixels.</summary>
        public int ButtonSpacing
        {
            get { return mButtonSpacing; }
            set { mButtonSpacing = Math.Max(0, value); Invalidate(); }
        }

        public Rendering.WindowsXPRenderer Renderer
        {
            get { return mRenderer; }
            set { mRenderer = value; Invalidate(); }
        }

        private int AltezzaPulsante { get { return IMMAGINE + Font.Height + 12; } }

        private Rectangle Rettangolo(int i)
        {
            int y = mButtonSpacing + i * (AltezzaPulsante + mButtonSpacing);
            return new Rectangle(2, y, Math.Max(0, ClientSize.Width - 4), AltezzaPulsante);
        }

        private NavigationButton PulsanteIn(Point p)
        {
            for (int i = 0; i < mButtons.Count; i++)
                if (Rettangolo(i).Contains(p)) return mButtons[i];
            return null;
        }

        protected override void OnPaintBackground(PaintEventArgs e)
        {
            if (mRenderer != null) mRenderer.DrawBackground(e.Graphics, ClientRectangle);
            else base.OnPaintBackground(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Color selezione = mRenderer?.ColoreSelezione ?? SystemColors.Highlight;
            for (int i = 0; i < mButtons.Count; i++)
            {
                NavigationButton b = mButtons[i];
                Rectangle r = Rettangolo(i);
                if (b.Checked || b == mSotto)
                {
                    using (var br = new SolidBrush(b.Checked ? selezione : Color.FromArgb(80, selezione))) e.Graphics.FillRectangle(br, r);
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1);
                }
                if (b.Image != null)
                    e.Graphics.DrawImage(b.Image, new Rectangle(r.X + (r.Width - IMMAGINE) / 2, r.Y + 4, IMMAGINE, IMMAGINE));
                TextRenderer.DrawText(e.Graphics, b.Text, Font, new Rectangle(r.X, r.Y + IMMAGINE + 6, r.Width, Font.Height + 4),
                    ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.EndEllipsis);
            }
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            var b = PulsanteIn(e.Location);
            if (b != mSotto) { mSotto = b; Invalidate(); }
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            if (mSotto != null) { mSotto = null; Invalidate(); }
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (e.Button == MouseButtons.Left) PulsanteIn(e.Location)?.Clic();
        }
    }
}
