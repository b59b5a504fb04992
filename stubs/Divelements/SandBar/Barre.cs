// Stand-in for the TD.SandBar bars (ToolBar, MenuBar, StatusBar), their dock areas (ToolBarContainer),
// the SandBarManager and the Office2003Renderer of the Divelements SandBar library. A working
// replacement written from the project's callers (001, 010, 015, 016), not the vendor's code: the bars
// are Windows Forms ToolStrips stacked in docked panels, painted with the renderer's colours, and the
// manager saves and restores which bars are shown as a six-line text.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace TD.SandBar
{
    /// <summary>Where a bar's button text goes.</summary>
    public enum ToolBarTextAlign
    {
        /// <summary>Text under the image (the value a new bar starts with); buttons here show the image only.</summary>
        Underneath = 0,
        /// <summary>Text to the right of the image.</summary>
        Right = 1,
        /// <summary>Status bars: the text ends before the size grip.</summary>
        AlignBeforeGrip = 2,
    }

    /// <summary>Where a bar is: docked in a ToolBarContainer, or floating on its own.</summary>
    public enum ToolBarSituation
    {
        Docked = 0,
        Detached = 1,
    }

    /// <summary>
    /// A toolbar: a ToolStrip whose Items are SandBar items. ImageIndex of the buttons refers to
    /// ImageList; Stretch items share the width left over.
    /// </summary>
    public class ToolBar : ToolStrip
    {
        #region Campi
        private readonly ToolbarItemBaseCollection mItems;
        private ImageList mImageList;
        private ToolBarTextAlign mTextAlign;
        private int mDockLine;
        private bool mAdattando;
        private ToolStripRenderer mRendererColori;
        #endregion

        public ToolBar()
        {
            mItems = new ToolbarItemBaseCollection(this);
            GripStyle = ToolStripGripStyle.Hidden;
            Dock = DockStyle.Top;
        }

        #region Proprietà
        /// <summary>The SandBar items on the bar.</summary>
        public new ToolbarItemBaseCollection Items { get { return mItems; } }

        /// <summary>Images the items' ImageIndex refers to.</summary>
        public new ImageList ImageList
        {
            get { return mImageList; }
            set { mImageList = value; AggiornaViste(mItems); }
        }

        public Guid Guid { get; set; }

        /// <summary>Row of the bar in its ToolBarContainer; 0 is nearest the form's edge.</summary>
        public int DockLine
        {
            get { return mDockLine; }
            set { mDockLine = value; Parent?.PerformLayout(); }
        }

        public ToolBarTextAlign TextAlign
        {
            get { return mTextAlign; }
            set { mTextAlign = value; AggiornaViste(mItems); }
        }

        /// <summary>The form the bar works for (menu MDI lists); may be null.</summary>
        public Form OwnerForm { get; set; }

        /// <summary>Bars here never float, so this is always Docked.</summary>
        public ToolBarSituation Situation { get { return ToolBarSituation.Docked; } }

        public bool DrawActionsButton { get; set; }
        public bool AddRemoveButtonsVisible { get; set; }
        public bool Closable { get; set; }
        public bool Resizable { get; set; }
        public bool AllowVerticalDock { get; set; }
        public bool Movable { get; set; }
        public bool AllowRightToLeft { get; set; }
        #endregion

        #region Voci
        /// <summary>Puts the items' views on the strip, with a separator before each BeginGroup item.</summary>
        internal void RicostruisciVoci()
        {
            SuspendLayout();
            try
            {
                base.Items.Clear();
                bool prima = true;
                foreach (var i in mItems)
                {
                    if (i.BeginGroup && !prima) base.Items.Add(new ToolStripSeparator { Available = i.Visible });
                    base.Items.Add(i.Vista);
                    if (i.Visible) prima = false;
                }
            }
            finally
            {
                ResumeLayout(true);
            }
        }

        private static void AggiornaViste(IEnumerable<ToolbarItemBase> voci)
        {
            foreach (var i in voci) if (i.HaVista) i.Aggiorna(false);
        }
        #endregion

        #region Disegno e disposizione
        /// <summary>Set by the SandBarManager from its Office2003Renderer.</summary>
        internal ToolStripRenderer RendererColori
        {
            get { return mRendererColori; }
            set { mRendererColori = value; if (value != null) Renderer = value; }
        }

        internal void ApplicaRenderer(ToolStrip menu)
        {
            if (mRendererColori != null) menu.Renderer = mRendererColori;
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            if (!mAdattando && Orientation == Orientation.Horizontal) AdattaLarghezze();
            base.OnLayout(e);
        }

        /// <summary>Stretch items share the width the others leave; MinimumSize is kept.</summary>
        private void AdattaLarghezze()
        {
            mAdattando = true;
            try
            {
                var elastiche = new List<ToolStripItem>();
                int libero = DisplayRectangle.Width;
                foreach (ToolStripItem v in base.Items)
                {
                    if (!v.Available) continue;
                    var voce = v.Tag as ToolbarItemBase;
                    if (voce != null && voce.Stretch) { elastiche.Add(v); libero -= v.Margin.Horizontal; continue; }
                    Size pref = v.GetPreferredSize(Size.Empty);
                    int minimo = (voce as StatusBarItem)?.MinimumSize ?? 0;
                    if (pref.Width < minimo) { v.AutoSize = false; v.Size = new Size(minimo, pref.Height); }
                    else if (!v.AutoSize && minimo > 0) v.AutoSize = true;
                    libero -= Math.Max(pref.Width, minimo) + v.Margin.Horizontal;
                }
                if (elastiche.Count == 0) return;
                int w = Math.Max(0, (libero - 2) / elastiche.Count);
                foreach (var v in elastiche)
                {
                    Size pref = v.GetPreferredSize(Size.Empty);
                    var sbi = v.Tag as StatusBarItem;
                    int minimo = sbi?.MinimumSize ?? 0;
                    // A Required item never gets narrower than its text.
                    if (sbi != null && sbi.ItemImportance == ItemImportance.Required) minimo = Math.Max(minimo, pref.Width);
                    v.AutoSize = false;
                    v.Size = new Size(Math.Max(w, minimo), pref.Height);
                }
            }
            finally
            {
                mAdattando = false;
            }
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            if (mItems.Any(i => i.Stretch)) PerformLayout();
        }
        #endregion

        protected override void Dispose(bool disposing)
        {
            if (disposing) foreach (var i in mItems.ToList()) i.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>
    /// The menu bar. Its MenuBarItems drop down their entries; ContextMenuBarItems kept here are not
    /// shown and serve SetSandBarMenu.
    /// </summary>
    public class MenuBar : ToolBar
    {
        public MenuBar()
        {
            Stretch = true;
        }

        /// <summary>
        /// Gives the control a context menu showing the item's entries (a ContextMenuBarItem or any
        /// menu); null removes it.
        /// </summary>
        public void SetSandBarMenu(Control control, MenuItemBase menu)
        {
            if (control == null) return;
            control.ContextMenuStrip = menu?.MenuContestuale;
        }
    }

    /// <summary>The status bar: a bar of StatusBarItem text panels along the bottom of the form.</summary>
    public class StatusBar : ToolBar
    {
        public StatusBar()
        {
            Dock = DockStyle.Bottom;
        }
    }

    /// <summary>
    /// A dock area along one edge of the form (left/right/top/bottomSandBarDock): the bars in it are
    /// stacked by DockLine, and it is as tall (or wide) as they are.
    /// </summary>
    public class ToolBarContainer : Panel
    {
        private SandBarManager mManager;
        private bool mDisponendo;

        public Guid Guid { get; set; }

        public SandBarManager Manager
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
        /// A container whose Dock the designer left unset takes it from its name (the designer names
        /// the four areas left/right/top/bottomSandBarDock).
        /// </summary>
        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            if (Dock != DockStyle.None || Name == null) return;
            string n = Name.ToLowerInvariant();
            if (n.StartsWith("left")) Dock = DockStyle.Left;
            else if (n.StartsWith("right")) Dock = DockStyle.Right;
            else if (n.StartsWith("bottom")) Dock = DockStyle.Bottom;
            else if (n.StartsWith("top")) Dock = DockStyle.Top;
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            e.Control.VisibleChanged += Barra_Cambiata;
            e.Control.SizeChanged += Barra_Cambiata;
        }

        protected override void OnControlRemoved(ControlEventArgs e)
        {
            e.Control.VisibleChanged -= Barra_Cambiata;
            e.Control.SizeChanged -= Barra_Cambiata;
            base.OnControlRemoved(e);
        }

        private void Barra_Cambiata(object sender, EventArgs e)
        {
            if (!mDisponendo) PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            if (!mDisponendo) Disponi();
            base.OnLayout(levent);
        }

        private void Disponi()
        {
            mDisponendo = true;
            try
            {
                DockStyle lato = Dock == DockStyle.None || Dock == DockStyle.Fill ? DockStyle.Top : Dock;
                bool verticale = lato == DockStyle.Left || lato == DockStyle.Right;
                // The highest child index docks first, i.e. nearest the edge: DockLine 0 goes last.
                var barre = Controls.Cast<Control>()
                    .OrderByDescending(c => (c as ToolBar)?.DockLine ?? 0).ToList();
                for (int i = 0; i < barre.Count; i++)
                {
                    barre[i].Dock = lato;
                    if (Controls.GetChildIndex(barre[i]) != i) Controls.SetChildIndex(barre[i], i);
                }
                int misura = 0;
                foreach (Control c in barre) if (c.Visible) misura += verticale ? c.Width : c.Height;
                if (verticale) { if (Width != misura) Width = misura; }
                else if (Height != misura) Height = misura;
            }
            finally
            {
                mDisponendo = false;
            }
        }
    }

    /// <summary>
    /// Looks after the bars of a form: applies the renderer's colours to them and saves/restores
    /// which bars are shown (GetLayout/SetLayout).
    /// </summary>
    public class SandBarManager : Component
    {
        private const string INTESTAZIONE = "SandBarLayout 1";
        private Office2003Renderer mRenderer;
        internal readonly List<ToolBarContainer> Contenitori = new List<ToolBarContainer>();

        public SandBarManager()
        {
        }

        public SandBarManager(IContainer container) : this()
        {
            container?.Add(this);
        }

        public Form OwnerForm { get; set; }

        /// <summary>Colours of the bars; applied to every bar of the owner form and the containers.</summary>
        public Office2003Renderer Renderer
        {
            get { return mRenderer; }
            set
            {
                mRenderer = value;
                var r = value == null ? null : new ToolStripProfessionalRenderer(new TabellaColori(value));
                foreach (var b in Barre())
                {
                    if (r != null) b.RendererColori = r;
                    else b.RenderMode = ToolStripRenderMode.ManagerRenderMode;
                }
            }
        }

        /// <summary>Every bar of the owner form and of the containers.</summary>
        private IEnumerable<ToolBar> Barre()
        {
            var radici = new List<Control>();
            if (OwnerForm != null) radici.Add(OwnerForm);
            radici.AddRange(Contenitori);
            var viste = new HashSet<ToolBar>();
            foreach (var r in radici)
                foreach (var b in Discendenti(r))
                    if (viste.Add(b)) yield return b;
        }

        private static IEnumerable<ToolBar> Discendenti(Control c)
        {
            if (c is ToolBar tb) yield return tb;
            foreach (Control f in c.Controls)
                foreach (var b in Discendenti(f)) yield return b;
        }

        /// <summary>
        /// The bars' layout as six lines: a header, then the bars of the top, bottom, left and right
        /// containers, then the other bars; each bar as guid,visible,dockline separated by ';'.
        /// </summary>
        /// <param name="includeHidden">False leaves hidden bars out, so restoring does not hide them.</param>
        public string GetLayout(bool includeHidden)
        {
            var righe = new string[6];
            righe[0] = INTESTAZIONE;
            var lati = new[] { DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right };
            var gruppi = new List<ToolBar>[5];
            for (int i = 0; i < 5; i++) gruppi[i] = new List<ToolBar>();
            foreach (var b in Barre())
            {
                if (!includeHidden && !b.Visible) continue;
                int i = b.Parent is ToolBarContainer c ? Array.IndexOf(lati, c.Dock) : -1;
                gruppi[i < 0 ? 4 : i].Add(b);
            }
            for (int i = 0; i < 5; i++)
                righe[i + 1] = string.Join(";", gruppi[i].Select(b => string.Format(CultureInfo.InvariantCulture,
                    "{0},{1},{2}", b.Guid, b.Visible ? 1 : 0, b.DockLine)));
            return string.Join("\r\n", righe);
        }

        /// <summary>Restores a layout written by GetLayout; text in any other form is ignored.</summary>
        public void SetLayout(string layout)
        {
            if (string.IsNullOrEmpty(layout)) return;
            var righe = layout.Replace("\r\n", "\n").Split('\n');
            if (righe[0].Trim() != INTESTAZIONE) return;
            var perGuid = Barre().Where(b => b.Guid != Guid.Empty).GroupBy(b => b.Guid).ToDictionary(g => g.Key, g => g.First());
            foreach (var riga in righe.Skip(1))
            {
                foreach (var voce in riga.Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    var parti = voce.Split(',');
                    if (parti.Length < 3 || !Guid.TryParse(parti[0], out Guid g) || !perGuid.TryGetValue(g, out ToolBar b)) continue;
                    b.Visible = parti[1].Trim() == "1";
                    if (int.TryParse(parti[2], NumberStyles.Integer, CultureInfo.InvariantCulture, out int linea)) b.DockLine = linea;
                }
            }
        }
    }

    /// <summary>
    /// Office 2003 look for the bars: a colour scheme and the two toolbar gradient colours, which the
    /// forms also use to paint their own panels.
    /// </summary>
    public class Office2003Renderer
    {
        public enum Office2003ColorScheme
        {
            /// <summary>Colours from the system settings (the value a new renderer starts with).</summary>
            Automatic = 0,
            Blue = 1,
            Royale = 2,
        }

        public Office2003ColorScheme ColorScheme { get; set; }

        /// <summary>Light end of the toolbar gradient.</summary>
        public Color ToolBarGradientColor1
        {
            get
            {
                switch (ColorScheme)
                {
                    case Office2003ColorScheme.Blue: return Color.FromArgb(221, 236, 254);
                    case Office2003ColorScheme.Royale: return Color.FromArgb(240, 242, 248);
                    default: return SystemColors.ControlLightLight;
                }
            }
        }

        /// <summary>Dark end of the toolbar gradient.</summary>
        public Color ToolBarGradientColor2
        {
            get
            {
                switch (ColorScheme)
                {
                    case Office2003ColorScheme.Blue: return Color.FromArgb(129, 169, 226);
                    case Office2003ColorScheme.Royale: return Color.FromArgb(186, 196, 218);
                    default: return SystemColors.Control;
                }
            }
        }
    }

    /// <summary>Windows Forms colour table that reads the renderer's colours each time it paints.</summary>
    internal sealed class TabellaColori : ProfessionalColorTable
    {
        private readonly Office2003Renderer mRenderer;

        public TabellaColori(Office2003Renderer renderer)
        {
            mRenderer = renderer;
            UseSystemColors = false;
        }

        private Color Medio
        {
            get
            {
                Color a = mRenderer.ToolBarGradientColor1, b = mRenderer.ToolBarGradientColor2;
                return Color.FromArgb((a.R + b.R) / 2, (a.G + b.G) / 2, (a.B + b.B) / 2);
            }
        }

        public override Color ToolStripGradientBegin { get { return mRenderer.ToolBarGradientColor1; } }
        public override Color ToolStripGradientMiddle { get { return Medio; } }
        public override Color ToolStripGradientEnd { get { return mRenderer.ToolBarGradientColor2; } }
        public override Color MenuStripGradientBegin { get { return mRenderer.ToolBarGradientColor1; } }
        public override Color MenuStripGradientEnd { get { return Medio; } }
        public override Color StatusStripGradientBegin { get { return mRenderer.ToolBarGradientColor1; } }
        public override Color StatusStripGradientEnd { get { return Medio; } }
        public override Color ToolStripBorder { get { return mRenderer.ToolBarGradientColor2; } }
        public override Color ImageMarginGradientBegin { get { return mRenderer.ToolBarGradientColor1; } }
        public override Color ImageMarginGradientMiddle { get { return Medio; } }
        public override Color ImageMarginGradientEnd { get { return mRenderer.ToolBarGradientColor2; } }
    }
}
