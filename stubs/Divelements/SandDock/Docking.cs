// Stand-in for the TD.SandDock docking system (SandDockManager, DockContainer, DockControl,
// DockableWindow, TabbedDocument, the layout systems, DockControlClosingEventArgs) of the Divelements
// SandDock library. A working replacement written from the project's callers (001 and 015 main forms),
// not the vendor's code: a DockContainer is a panel docked to one edge of the form that shows one of
// its windows (tabs at the bottom pick the others) and can be resized at its inner edge; a
// DockableWindow has a caption with a close button; tabbed documents are pages of a tab control that
// fills the rest of the form.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace TD.SandDock
{
    /// <summary>How a window is opened.</summary>
    public enum WindowOpenMethod
    {
        /// <summary>Shown and made the active one.</summary>
        OnScreenActivate = 0,
    }

    /// <summary>Arguments of the Closing events; Cancel keeps the window open.</summary>
    public class DockControlClosingEventArgs : CancelEventArgs
    {
        internal DockControlClosingEventArgs()
        {
        }
    }

    #region Layout systems
    /// <summary>Base of the layout descriptions the designer gives a DockContainer.</summary>
    public abstract class LayoutSystemBase
    {
        internal readonly Size Misura;

        protected LayoutSystemBase(int width, int height)
        {
            Misura = new Size(width, height);
        }

        /// <summary>The window shown first, if the description names one.</summary>
        internal abstract DockControl Selezionata { get; }
    }

    /// <summary>A group of layout systems side by side.</summary>
    public class SplitLayoutSystem : LayoutSystemBase
    {
        private readonly LayoutSystemBase[] mFigli;

        public SplitLayoutSystem(int width, int height, Orientation splitMode, LayoutSystemBase[] layoutSystems)
            : base(width, height)
        {
            mFigli = layoutSystems ?? new LayoutSystemBase[0];
        }

        internal override DockControl Selezionata
        {
            get { return mFigli.Select(f => f.Selezionata).FirstOrDefault(s => s != null); }
        }
    }

    /// <summary>A set of windows shown one at a time, with the one shown first.</summary>
    public class ControlLayoutSystem : LayoutSystemBase
    {
        private readonly DockControl mSelezionata;

        public ControlLayoutSystem(int width, int height, DockControl[] controls, DockControl selectedControl)
            : base(width, height)
        {
            mSelezionata = selectedControl ?? controls?.FirstOrDefault();
        }

        internal override DockControl Selezionata { get { return mSelezionata; } }
    }
    #endregion

    /// <summary>
    /// Base of the dockable windows and tabbed documents: a user control that can be opened and closed
    /// (Closing is raised first and may cancel).
    /// </summary>
    public abstract class DockControl : UserControl
    {
        internal bool mIsOpen = true;
        private Rendering.BorderStyle mBorderStyle;
        private Image mTabImage;
        internal DockContainer mContenitore;
        private SandDockManager mManager;

        /// <summary>Raised before the window closes; set Cancel to keep it open.</summary>
        public event EventHandler<DockControlClosingEventArgs> Closing;

        protected DockControl()
        {
            AllowClose = true;
            AllowCollapse = true;
            AllowDockLeft = AllowDockRight = AllowDockTop = AllowDockBottom = true;
            AllowFloat = true;
            ShowOptions = true;
        }

        #region Proprietà
        public Guid Guid { get; set; }
        public bool AllowClose { get; set; }
        public bool AllowCollapse { get; set; }
        public bool AllowDockLeft { get; set; }
        public bool AllowDockRight { get; set; }
        public bool AllowDockTop { get; set; }
        public bool AllowDockBottom { get; set; }
        public bool AllowFloat { get; set; }
        public bool ShowOptions { get; set; }

        /// <summary>Small image shown beside the caption and on the tab.</summary>
        public Image TabImage
        {
            get { return mTabImage; }
            set { mTabImage = value; Invalidate(); mContenitore?.Invalidate(); }
        }

        public new Rendering.BorderStyle BorderStyle
        {
            get { return mBorderStyle; }
            set { mBorderStyle = value; base.BorderStyle = value == Rendering.BorderStyle.System3DBorder ? System.Windows.Forms.BorderStyle.Fixed3D : System.Windows.Forms.BorderStyle.None; }
        }

        /// <summary>The manager; windows in a DockContainer take the container's.</summary>
        public SandDockManager Manager
        {
            get { return mManager ?? mContenitore?.Manager; }
            set { mManager = value; }
        }

        public bool IsOpen { get { return mIsOpen; } }
        #endregion

        #region Apertura e chiusura
        public void Open()
        {
            Open(WindowOpenMethod.OnScreenActivate);
        }

        public virtual void Open(WindowOpenMethod openMethod)
        {
            mIsOpen = true;
            mContenitore?.Mostra(this);
        }

        /// <summary>Opens the window (if needed) and brings it to the front.</summary>
        public virtual void Activate()
        {
            Open();
            Focus();
        }

        /// <summary>Closes the window unless a Closing handler cancels.</summary>
        public void Close()
        {
            Chiudi(false);
        }

        /// <summary>
        /// Raises Closing (and the manager's DockControlClosing when the user asked, or for a tabbed
        /// document), then closes unless cancelled.
        /// </summary>
        internal virtual void Chiudi(bool dallUtente)
        {
            if (!mIsOpen) return;
            var e = new DockControlClosingEventArgs();
            OnClosing(e);
            if (!e.Cancel && (dallUtente || this is TabbedDocument)) Manager?.OnDockControlClosing(this, e);
            if (e.Cancel) return;
            ImpostaAperta(false);
        }

        protected virtual void OnClosing(DockControlClosingEventArgs e)
        {
            Closing?.Invoke(this, e);
        }

        /// <summary>Opens or closes without raising events (layout restore).</summary>
        internal virtual void ImpostaAperta(bool aperta)
        {
            mIsOpen = aperta;
            if (aperta) mContenitore?.Mostra(this);
            else mContenitore?.Aggiorna();
        }
        #endregion
    }

    /// <summary>A window docked in a DockContainer, with a caption and (if AllowClose) a close button.</summary>
    public class DockableWindow : DockControl
    {
        private const int ALTEZZA_TITOLO = 20;

        public DockableWindow()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
            Padding = new Padding(0, ALTEZZA_TITOLO, 0, 0);
        }

        private Rectangle RettangoloChiudi
        {
            get { return new Rectangle(ClientSize.Width - ALTEZZA_TITOLO, 0, ALTEZZA_TITOLO, ALTEZZA_TITOLO); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var r = Manager?.Renderer;
            Color sfondo = r?.ColoreTitolo ?? SystemColors.ActiveCaption;
            Color testo = r?.ColoreTestoTitolo ?? SystemColors.ActiveCaptionText;
            var titolo = new Rectangle(0, 0, ClientSize.Width, ALTEZZA_TITOLO);
            using (var b = new SolidBrush(sfondo)) e.Graphics.FillRectangle(b, titolo);
            int x = 3;
            if (TabImage != null)
            {
                e.Graphics.DrawImage(TabImage, new Rectangle(x, 2, 16, 16));
                x += 19;
            }
            var testoR = new Rectangle(x, 0, titolo.Width - x - (AllowClose ? ALTEZZA_TITOLO : 0), ALTEZZA_TITOLO);
            TextRenderer.DrawText(e.Graphics, Text, Font, testoR, testo,
                TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            if (AllowClose)
            {
                TextRenderer.DrawText(e.Graphics, "×", Font, RettangoloChiudi, testo,
                    TextFormatFlags.VerticalCenter | TextFormatFlags.HorizontalCenter);
            }
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (AllowClose && e.Button == MouseButtons.Left && RettangoloChiudi.Contains(e.Location)) Chiudi(true);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            Invalidate();
            mContenitore?.Invalidate();
        }
    }

    /// <summary>A document shown as a tab in the area the docked windows leave free.</summary>
    public class TabbedDocument : DockControl
    {
        public TabbedDocument()
        {
            mIsOpen = false;
        }

        public override void Open(WindowOpenMethod openMethod)
        {
            if (Manager == null) throw new InvalidOperationException("TabbedDocument.Manager is not set.");
            mIsOpen = true;
            Manager.ApriDocumento(this, openMethod == WindowOpenMethod.OnScreenActivate);
        }

        public override void Activate()
        {
            if (!mIsOpen) Open();
            else Manager?.AttivaDocumento(this);
        }

        internal override void Chiudi(bool dallUtente)
        {
            if (mIsOpen) Manager?.AttivaDocumento(this);
            base.Chiudi(dallUtente);
        }

        internal override void ImpostaAperta(bool aperta)
        {
            if (aperta) { Open(); return; }
            mIsOpen = false;
            Manager?.ChiudiDocumento(this);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && mIsOpen)
            {
                mIsOpen = false;
                Manager?.ChiudiDocumento(this);
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>
    /// A panel docked to one edge of the form holding dockable windows: the selected open window fills
    /// it, tabs along the bottom pick another, the inner edge can be dragged to resize, and it hides
    /// when none of its windows is open.
    /// </summary>
    public class DockContainer : Panel
    {
        private const int ALTEZZA_SCHEDE = 22;
        private const int BORDO = 4;
        private SandDockManager mManager;
        private LayoutSystemBase mLayoutSystem;
        private DockControl mSelezionata;
        private bool mTrascinando;
        private Point mInizioTrascina;
        private Size mMisuraIniziale;

        public DockContainer()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public SandDockManager Manager
        {
            get { return mManager; }
            set
            {
                mManager?.Contenitori.Remove(this);
                mManager = value;
                if (value != null && !value.Contenitori.Contains(this)) value.Contenitori.Add(this);
            }
        }

        /// <summary>
        /// The designer's description of the windows: which one shows first, and the size. A container
        /// left without Dock goes along the bottom when wider than tall, else along the left.
        /// </summary>
        public LayoutSystemBase LayoutSystem
        {
            get { return mLayoutSystem; }
            set
            {
                mLayoutSystem = value;
                if (value == null) return;
                if (value.Selezionata != null) mSelezionata = value.Selezionata;
                if (Dock == DockStyle.None)
                {
                    Dock = value.Misura.Width >= value.Misura.Height ? DockStyle.Bottom : DockStyle.Left;
                    if (Dock == DockStyle.Bottom) Height = value.Misura.Height; else Width = value.Misura.Width;
                }
                Aggiorna();
            }
        }

        private readonly List<DockControl> mFinestre = new List<DockControl>();

        /// <summary>The windows in the order they were added (the order of the tabs).</summary>
        internal IEnumerable<DockControl> Finestre { get { return mFinestre; } }

        private List<DockControl> Aperte { get { return Finestre.Where(f => f.IsOpen).ToList(); } }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is DockControl d)
            {
                d.mContenitore = this;
                if (!mFinestre.Contains(d)) mFinestre.Add(d);
                d.Dock = DockStyle.Fill;
                if (mSelezionata == null) mSelezionata = d;
                Aggiorna();
            }
        }

        protected override void OnControlRemoved(ControlEventArgs e)
        {
            if (e.Control is DockControl d && d.mContenitore == this)
            {
                d.mContenitore = null;
                mFinestre.Remove(d);
                if (mSelezionata == d) mSelezionata = null;
                Aggiorna();
            }
            base.OnControlRemoved(e);
        }

        /// <summary>Shows the window (open) in front of the others.</summary>
        internal void Mostra(DockControl d)
        {
            mSelezionata = d;
            Aggiorna();
        }

        /// <summary>Shows the selected open window, hides the rest, and the container when none is open.</summary>
        internal void Aggiorna()
        {
            var aperte = Aperte;
            if (mSelezionata == null || !aperte.Contains(mSelezionata)) mSelezionata = aperte.FirstOrDefault();
            foreach (var f in Finestre) f.Visible = f == mSelezionata;
            mSelezionata?.BringToFront();
            var p = new Padding(0);
            switch (Dock)
            {
                case DockStyle.Left: p.Right = BORDO; break;
                case DockStyle.Right: p.Left = BORDO; break;
                case DockStyle.Top: p.Bottom = BORDO; break;
                case DockStyle.Bottom: p.Top = BORDO; break;
            }
            if (aperte.Count > 1) p.Bottom += ALTEZZA_SCHEDE;
            Padding = p;
            Visible = aperte.Count > 0;
            Invalidate();
        }

        protected override void OnDockChanged(EventArgs e)
        {
            base.OnDockChanged(e);
            Aggiorna();
        }

        #region Schede in basso
        private List<KeyValuePair<DockControl, Rectangle>> Schede()
        {
            var res = new List<KeyValuePair<DockControl, Rectangle>>();
            var aperte = Aperte;
            if (aperte.Count < 2) return res;
            int y = ClientSize.Height - ALTEZZA_SCHEDE - (Dock == DockStyle.Top ? BORDO : 0);
            int x = Padding.Left;
            foreach (var f in aperte)
            {
                int w = TextRenderer.MeasureText(f.Text ?? "", Font).Width + 12 + (f.TabImage != null ? 18 : 0);
                res.Add(new KeyValuePair<DockControl, Rectangle>(f, new Rectangle(x, y, w, ALTEZZA_SCHEDE - 2)));
                x += w;
            }
            return res;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var s in Schede())
            {
                Rectangle r = s.Value;
                bool sel = s.Key == mSelezionata;
                using (var b = new SolidBrush(sel ? SystemColors.Window : SystemColors.Control)) e.Graphics.FillRectangle(b, r);
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r);
                int x = r.X + 6;
                if (s.Key.TabImage != null) { e.Graphics.DrawImage(s.Key.TabImage, new Rectangle(x, r.Y + (r.Height - 16) / 2, 16, 16)); x += 18; }
                TextRenderer.DrawText(e.Graphics, s.Key.Text, Font, new Rectangle(x, r.Y, r.Right - x, r.Height),
                    SystemColors.ControlText, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
            }
        }
        #endregion

        #region Ridimensionamento e clic
        private bool SulBordo(Point p)
        {
            switch (Dock)
            {
                case DockStyle.Left: return p.X >= ClientSize.Width - BORDO;
                case DockStyle.Right: return p.X < BORDO;
                case DockStyle.Top: return p.Y >= ClientSize.Height - BORDO;
                case DockStyle.Bottom: return p.Y < BORDO;
                default: return false;
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (e.Button != MouseButtons.Left) return;
            if (SulBordo(e.Location))
            {
                mTrascinando = true;
                mInizioTrascina = PointToScreen(e.Location);
                mMisuraIniziale = Size;
                Capture = true;
                return;
            }
            foreach (var s in Schede())
                if (s.Value.Contains(e.Location)) { Mostra(s.Key); break; }
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (mTrascinando)
            {
                Point p = PointToScreen(e.Location);
                int dx = p.X - mInizioTrascina.X, dy = p.Y - mInizioTrascina.Y;
                switch (Dock)
                {
                    case DockStyle.Left: Width = Math.Max(BORDO * 4, mMisuraIniziale.Width + dx); break;
                    case DockStyle.Right: Width = Math.Max(BORDO * 4, mMisuraIniziale.Width - dx); break;
                    case DockStyle.Top: Height = Math.Max(BORDO * 4, mMisuraIniziale.Height + dy); break;
                    case DockStyle.Bottom: Height = Math.Max(BORDO * 4, mMisuraIniziale.Height - dy); break;
                }
                return;
            }
            bool bordo = SulBordo(e.Location);
            Cursor = !bordo ? Cursors.Default
                : (Dock == DockStyle.Left || Dock == DockStyle.Right) ? Cursors.VSplit : Cursors.HSplit;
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
            if (!mTrascinando) Cursor = Cursors.Default;
        }
        #endregion
    }

    /// <summary>
    /// Looks after the docked windows and tabbed documents of a form: hosts the documents in a tab
    /// control that fills DockSystemContainer, raises the document events, and saves/restores which
    /// windows are open and the containers' sizes (GetLayout/SetLayout).
    /// </summary>
    public class SandDockManager : Component
    {
        private const string INTESTAZIONE = "SandDockLayout 1";
        internal readonly List<DockContainer> Contenitori = new List<DockContainer>();
        private readonly List<TabbedDocument> mDocumenti = new List<TabbedDocument>();
        private Panel mArea;
        private System.Windows.Forms.TabControl mSchede;
        private TabbedDocument mUltimoAttivo;

        /// <summary>Raised when another tabbed document becomes the active one.</summary>
        public event EventHandler ActiveTabbedDocumentChanged;

        /// <summary>Raised before a tabbed document closes, or a window the user closes; Cancel keeps it open.</summary>
        public event EventHandler<DockControlClosingEventArgs> DockControlClosing;

        public SandDockManager()
        {
        }

        public SandDockManager(IContainer container) : this()
        {
            container?.Add(this);
        }

        #region Proprietà
        public Form OwnerForm { get; set; }

        /// <summary>The control (usually the form) whose free area holds the tabbed documents.</summary>
        public Control DockSystemContainer { get; set; }

        public Rendering.RendererBase Renderer { get; set; }

        public Rendering.BorderStyle BorderStyle { get; set; }

        /// <summary>The open tabbed documents, in tab order.</summary>
        public TabbedDocument[] Documents { get { return mDocumenti.ToArray(); } }

        /// <summary>The document on the selected tab, or null.</summary>
        public TabbedDocument ActiveTabbedDocument
        {
            get { return mSchede?.SelectedTab?.Controls.OfType<TabbedDocument>().FirstOrDefault(); }
        }
        #endregion

        #region Documenti
        private void CreaArea()
        {
            if (mArea != null) return;
            Control host = DockSystemContainer ?? OwnerForm;
            if (host == null) throw new InvalidOperationException("SandDockManager.DockSystemContainer is not set.");
            mArea = new Panel { Dock = DockStyle.Fill, Visible = false };
            if (BorderStyle == Rendering.BorderStyle.System3DBorder) mArea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            mSchede = new System.Windows.Forms.TabControl { Dock = DockStyle.Fill };
            // The close button sits in a narrow column beside the tabs (it would not paint over them).
            var colonna = new Panel { Dock = DockStyle.Right, Width = 22 };
            var chiudi = new Label { Text = "×", Bounds = new Rectangle(1, 1, 20, 20), TextAlign = ContentAlignment.MiddleCenter, BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, Cursor = Cursors.Hand };
            chiudi.Click += (s, e) =>
            {
                var d = ActiveTabbedDocument;
                if (d != null && d.AllowClose) d.Chiudi(true);
            };
            colonna.Controls.Add(chiudi);
            mSchede.SelectedIndexChanged += (s, e) => ControllaAttivo();
            mArea.Controls.Add(mSchede);
            mArea.Controls.Add(colonna);
            host.Controls.Add(mArea);
            host.Controls.SetChildIndex(mArea, 0);
        }

        internal void ApriDocumento(TabbedDocument d, bool attiva)
        {
            CreaArea();
            if (!mDocumenti.Contains(d))
            {
                var pagina = new System.Windows.Forms.TabPage(d.Text);
                d.Dock = DockStyle.Fill;
                pagina.Controls.Add(d);
                d.TextChanged += Documento_TextChanged;
                mDocumenti.Add(d);
                mSchede.TabPages.Add(pagina);
                mArea.Visible = true;
                mArea.BringToFront();
            }
            if (attiva || mSchede.TabPages.Count == 1) AttivaDocumento(d);
            ControllaAttivo();
        }

        internal void AttivaDocumento(TabbedDocument d)
        {
            if (mSchede == null || !(d.Parent is System.Windows.Forms.TabPage p) || !mSchede.TabPages.Contains(p)) return;
            if (mSchede.SelectedTab != p) mSchede.SelectedTab = p;
            ControllaAttivo();
        }

        internal void ChiudiDocumento(TabbedDocument d)
        {
            if (!mDocumenti.Remove(d)) return;
            d.TextChanged -= Documento_TextChanged;
            if (d.Parent is System.Windows.Forms.TabPage p)
            {
                // Mono's TabControl does not show the page it selects when the selected one goes:
                // the neighbour that takes its place is selected first.
                int i = mSchede.TabPages.IndexOf(p);
                if (mSchede.SelectedIndex == i && mSchede.TabPages.Count > 1)
                    mSchede.SelectedIndex = i + 1 < mSchede.TabPages.Count ? i + 1 : i - 1;
                p.Controls.Remove(d);
                mSchede.TabPages.Remove(p);
                p.Dispose();
            }
            if (mDocumenti.Count == 0 && mArea != null) mArea.Visible = false;
            ControllaAttivo();
        }

        private void Documento_TextChanged(object sender, EventArgs e)
        {
            var d = (TabbedDocument)sender;
            if (d.Parent is System.Windows.Forms.TabPage p) p.Text = d.Text;
        }

        private void ControllaAttivo()
        {
            var a = ActiveTabbedDocument;
            if (a == mUltimoAttivo) return;
            mUltimoAttivo = a;
            ActiveTabbedDocumentChanged?.Invoke(this, EventArgs.Empty);
        }

        internal void OnDockControlClosing(DockControl d, DockControlClosingEventArgs e)
        {
            DockControlClosing?.Invoke(d, e);
        }
        #endregion

        #region Layout
        /// <summary>
        /// The docked windows' layout: a header line, then one line per container with its size and
        /// guid=1 (open) or guid=0 (closed) for each of its windows.
        /// </summary>
        public string GetLayout()
        {
            var righe = new List<string> { INTESTAZIONE };
            foreach (var c in Contenitori)
            {
                int misura = c.Dock == DockStyle.Left || c.Dock == DockStyle.Right ? c.Width : c.Height;
                righe.Add(misura.ToString(CultureInfo.InvariantCulture) + "|" +
                    string.Join(",", c.Finestre.Select(f => f.Guid + "=" + (f.IsOpen ? "1" : "0"))));
            }
            return string.Join("\r\n", righe);
        }

        /// <summary>Restores a layout written by GetLayout; text in any other form is ignored.</summary>
        public void SetLayout(string layout)
        {
            if (string.IsNullOrEmpty(layout)) return;
            var righe = layout.Replace("\r\n", "\n").Split('\n');
            if (righe[0].Trim() != INTESTAZIONE) return;
            var finestre = Contenitori.SelectMany(c => c.Finestre).Where(f => f.Guid != Guid.Empty)
                .GroupBy(f => f.Guid).ToDictionary(g => g.Key, g => g.First());
            foreach (var riga in righe.Skip(1))
            {
                var parti = riga.Split('|');
                if (parti.Length != 2) continue;
                DockContainer contenitore = null;
                foreach (var voce in parti[1].Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    var kv = voce.Split('=');
                    if (kv.Length != 2 || !Guid.TryParse(kv[0], out Guid g) || !finestre.TryGetValue(g, out DockControl f)) continue;
                    f.ImpostaAperta(kv[1] == "1");
                    contenitore = f.mContenitore;
                }
                if (contenitore != null && int.TryParse(parti[0], NumberStyles.Integer, CultureInfo.InvariantCulture, out int misura) && misura > 0)
                {
                    if (contenitore.Dock == DockStyle.Left || contenitore.Dock == DockStyle.Right) contenitore.Width = misura;
                    else contenitore.Height = misura;
                }
            }
        }
        #endregion
    }
}
