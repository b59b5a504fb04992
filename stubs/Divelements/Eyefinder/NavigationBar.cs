// Stand-in for TD.Eyefinder (NavigationBar, NavigationPane) of the Divelements Eyefinder library. A
// working replacement written from the project's callers (010 main forms), not the vendor's code: an
// Outlook-style bar over a UserControl whose only children are the panes. It paints a header with the
// selected pane's text, one large button per pane for the first ShowPanes panes and small icons for the
// rest; a click selects a pane (SelectedPaneChanged), and dragging the line above the buttons changes
// ShowPanes.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace TD.Eyefinder
{
    /// <summary>A page of a NavigationBar; its controls show when it is the selected pane.</summary>
    public class NavigationPane : Panel
    {
        private Image mLargeImage;
        private Image mSmallImage;

        /// <summary>Image on the pane's large button.</summary>
        public Image LargeImage
        {
            get { return mLargeImage; }
            set { mLargeImage = value; Parent?.Invalidate(); }
        }

        /// <summary>Image on the pane's small button and in the header.</summary>
        public Image SmallImage
        {
            get { return mSmallImage; }
            set { mSmallImage = value; Parent?.Invalidate(); }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            Parent?.Invalidate();
        }
    }

    /// <summary>
    /// Outlook-style navigation bar. Panes are its child controls, shown in reverse child order (child
    /// index 0 last).
    /// </summary>
    public class NavigationBar : UserControl
    {
        #region Campi
        private const int GRIP = 6;
        private const int ALTEZZA_ICONE = 28;
        private NavigationPane mSelectedPane;
        private int mShowPanes = 4;
        private Font mHeaderFont;
        private Font mPaneFont;
        private Cursor mCursoreGrip = Cursors.SizeNS;
        private bool mTrascinando;
        private bool mDisponendo;
        #endregion

        /// <summary>Raised when another pane is selected.</summary>
        public event EventHandler SelectedPaneChanged;

        public NavigationBar()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        #region Proprietà
        public NavigationPane SelectedPane
        {
            get { return mSelectedPane; }
            set
            {
                if (mSelectedPane == value) return;
                mSelectedPane = value;
                PerformLayout();
                Invalidate();
                SelectedPaneChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        /// <summary>How many panes get a large button; the rest are small icons.</summary>
        public int ShowPanes
        {
            get { return mShowPanes; }
            set { mShowPanes = Math.Max(0, value); PerformLayout(); Invalidate(); }
        }

        public Font HeaderFont
        {
            get { return mHeaderFont ?? new Font(Font, FontStyle.Bold); }
            set { mHeaderFont = value; PerformLayout(); Invalidate(); }
        }

        public Font PaneFont
        {
            get { return mPaneFont ?? Font; }
            set { mPaneFont = value; PerformLayout(); Invalidate(); }
        }

        public bool DrawActionsButton { get; set; }

        /// <summary>
        /// The cursor shown over the line above the pane buttons (dragging it changes ShowPanes); the
        /// panes keep their own cursors.
        /// </summary>
        public override Cursor Cursor
        {
            get { return base.Cursor; }
            set { mCursoreGrip = value ?? Cursors.SizeNS; }
        }
        #endregion

        #region Geometria
        /// <summary>Panes in display order.</summary>
        private List<NavigationPane> Pannelli
        {
            get { return Controls.OfType<NavigationPane>().Reverse().ToList(); }
        }

        private int AltezzaTitolo { get { return HeaderFont.Height + 10; } }

        private int AltezzaPulsante { get { return Math.Max(PaneFont.Height, 24) + 8; } }

        /// <summary>Large buttons, small-icon strip and grip line, computed from the bottom up.</summary>
        private void Calcola(out List<KeyValuePair<NavigationPane, Rectangle>> grandi,
            out List<KeyValuePair<NavigationPane, Rectangle>> piccoli, out Rectangle grip, out Rectangle contenuto)
        {
            var pannelli = Pannelli;
            int n = Math.Min(mShowPanes, pannelli.Count);
            grandi = new List<KeyValuePair<NavigationPane, Rectangle>>();
            piccoli = new List<KeyValuePair<NavigationPane, Rectangle>>();
            int y = ClientSize.Height;
            if (pannelli.Count > n)
            {
                y -= ALTEZZA_ICONE;
                int x = ClientSize.Width - ALTEZZA_ICONE;
                foreach (var p in pannelli.Skip(n).Reverse())
                {
                    piccoli.Add(new KeyValuePair<NavigationPane, Rectangle>(p, new Rectangle(x, y, ALTEZZA_ICONE, ALTEZZA_ICONE)));
                    x -= ALTEZZA_ICONE;
                }
            }
            y -= n * AltezzaPulsante;
            for (int i = 0; i < n; i++)
                grandi.Add(new KeyValuePair<NavigationPane, Rectangle>(pannelli[i],
                    new Rectangle(0, y + i * AltezzaPulsante, ClientSize.Width, AltezzaPulsante)));
            y -= GRIP;
            grip = new Rectangle(0, y, ClientSize.Width, GRIP);
            contenuto = new Rectangle(0, AltezzaTitolo, ClientSize.Width, Math.Max(0, y - AltezzaTitolo));
        }
        #endregion

        #region Disposizione
        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (mSelectedPane == null && e.Control is NavigationPane p) SelectedPane = p;
            PerformLayout();
            Invalidate();
        }

        protected override void OnControlRemoved(ControlEventArgs e)
        {
            base.OnControlRemoved(e);
            if (e.Control == mSelectedPane) SelectedPane = Pannelli.FirstOrDefault(p => p != e.Control);
            PerformLayout();
            Invalidate();
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            Disponi();
        }

        /// <summary>The selected pane fills the area between header and buttons; the others hide.</summary>
        private void Disponi()
        {
            if (mDisponendo) return;
            mDisponendo = true;
            try
            {
                Calcola(out _, out _, out _, out Rectangle contenuto);
                foreach (var p in Controls.OfType<NavigationPane>())
                {
                    bool sel = p == mSelectedPane;
                    if (sel && p.Bounds != contenuto) p.Bounds = contenuto;
                    if (p.Visible != sel) p.Visible = sel;
                }
            }
            finally
            {
                mDisponendo = false;
            }
        }

        #endregion

        #region Disegno
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Disponi(); // the pane order may have changed (Controls.SetChildIndex) since the last layout
            Graphics g = e.Graphics;
            Calcola(out var grandi, out var piccoli, out Rectangle grip, out _);
            var titolo = new Rectangle(0, 0, ClientSize.Width, AltezzaTitolo);
            using (var b = new SolidBrush(SystemColors.ControlDark)) g.FillRectangle(b, titolo);
            TextRenderer.DrawText(g, mSelectedPane?.Text ?? "", HeaderFont, new Rectangle(6, 0, titolo.Width - 6, titolo.Height),
                SystemColors.HighlightText, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            g.FillRectangle(SystemBrushes.ControlDark, grip);
            foreach (var kv in grandi)
            {
                Rectangle r = kv.Value;
                bool sel = kv.Key == mSelectedPane;
                using (var b = new SolidBrush(sel ? SystemColors.ControlLight : SystemColors.Control)) g.FillRectangle(b, r);
                g.DrawLine(SystemPens.ControlDark, r.Left, r.Bottom - 1, r.Right, r.Bottom - 1);
                int x = 6;
                Image img = kv.Key.LargeImage ?? kv.Key.SmallImage;
                if (img != null) { g.DrawImage(img, new Rectangle(x, r.Y + (r.Height - 24) / 2, 24, 24)); x += 30; }
                TextRenderer.DrawText(g, kv.Key.Text, PaneFont, new Rectangle(x, r.Y, r.Width - x, r.Height),
                    SystemColors.ControlText, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            }
            if (piccoli.Count > 0)
            {
                var striscia = new Rectangle(0, piccoli[0].Value.Y, ClientSize.Width, ALTEZZA_ICONE);
                g.FillRectangle(SystemBrushes.Control, striscia);
                foreach (var kv in piccoli)
                {
                    if (kv.Key == mSelectedPane) g.FillRectangle(SystemBrushes.ControlLight, kv.Value);
                    Image img = kv.Key.SmallImage ?? kv.Key.LargeImage;
                    if (img != null && !Vuota(img)) g.DrawImage(img, new Rectangle(kv.Value.X + 6, kv.Value.Y + 6, 16, 16));
                    else TextRenderer.DrawText(g, Iniziali(kv.Key.Text), PaneFont,
                        kv.Value, SystemColors.ControlText, TextFormatFlags.VerticalCenter | TextFormatFlags.HorizontalCenter);
                }
            }
        }

        /// <summary>True for a picture with no visible pixel (a blank placeholder): its pane shows its initials instead.</summary>
        private static bool Vuota(Image img)
        {
            var bmp = img as Bitmap;
            if (bmp == null) return false;
            for (int y = 0; y < bmp.Height; y++)
                for (int x = 0; x < bmp.Width; x++)
                    if (bmp.GetPixel(x, y).A != 0) return false;
            return true;
        }

        /// <summary>The initials of a pane's first two words ("Funzioni telecontrollo": "FT"), "?" for none.</summary>
        private static string Iniziali(string testo)
        {
            string s = string.Concat((testo ?? "").Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries).Take(2)
                .Select(p => char.ToUpper(p[0])));
            return s.Length > 0 ? s : "?";
        }
        #endregion

        #region Mouse
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (e.Button != MouseButtons.Left) return;
            Calcola(out var grandi, out var piccoli, out Rectangle grip, out _);
            if (grip.Contains(e.Location)) { mTrascinando = true; Capture = true; return; }
            foreach (var kv in grandi.Concat(piccoli))
                if (kv.Value.Contains(e.Location)) { SelectedPane = kv.Key; return; }
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            Calcola(out var grandi, out _, out Rectangle grip, out _);
            if (mTrascinando)
            {
                // Each button height dragged up shows one more large button; down, one fewer.
                int fondoGrip = grip.Bottom;
                int diff = fondoGrip - e.Y;
                if (diff > AltezzaPulsante / 2 && mShowPanes < Pannelli.Count) ShowPanes = mShowPanes + 1;
                else if (diff < -AltezzaPulsante / 2 && mShowPanes > 0) ShowPanes = mShowPanes - 1;
                return;
            }
            base.Cursor = grip.Contains(e.Location) ? mCursoreGrip
                : grandi.Any(kv => kv.Value.Contains(e.Location)) ? Cursors.Hand : Cursors.Default;
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            mTrascinando = false;
            Capture = false;
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            if (!mTrascinando) base.Cursor = Cursors.Default;
        }
        #endregion
    }
}
