// Stand-in for the TD.SandBar menu, toolbar and status bar items (ToolbarItemBase, MenuItemBase,
// MenuBarItem, MenuButtonItem, ContextMenuBarItem, ButtonItem, StatusBarItem) of the Divelements
// SandBar library. A working replacement written from the project's callers (001, 010, 015, 016),
// not the vendor's code: each item is a Component that keeps its own state and shows itself as a
// Windows Forms ToolStripItem on the bar that holds it; menus are rebuilt from the items each time
// they open, and a click raises Activate.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace TD.SandBar
{
    /// <summary>What a click does to a button's Checked state.</summary>
    public enum AutoToggleType
    {
        /// <summary>The click leaves Checked alone (the value a new button starts with).</summary>
        None = 0,
        /// <summary>Each click flips Checked before Activate is raised.</summary>
        Check = 1,
    }

    /// <summary>How much a status bar item insists on its room.</summary>
    public enum ItemImportance
    {
        /// <summary>The value a new item starts with.</summary>
        Normal = 0,
        /// <summary>The item keeps at least its text width when the bar is narrow.</summary>
        Required = 1,
    }

    /// <summary>Arguments of ContextMenuBarItem.BeforePopup, raised just before the menu shows.</summary>
    public class MenuPopupEventArgs : EventArgs
    {
    }

    /// <summary>
    /// Common base of every bar and menu item: text, image (own Image or Icon, else ImageIndex in the
    /// bar's ImageList), Enabled, Visible, Checked, BeginGroup (a separator before the item) and the
    /// Activate event raised when the item is clicked.
    /// </summary>
    [ToolboxItem(false), DesignTimeVisible(false)]
    public abstract class ToolbarItemBase : Component
    {
        #region Campi
        private string mText = string.Empty;
        private string mToolTipText = string.Empty;
        private bool mEnabled = true;
        private bool mVisible = true;
        private bool mChecked;
        private bool mBeginGroup;
        private bool mStretch;
        private Image mImage;
        private Icon mIcon;
        private Bitmap mIconBitmap;
        private int mImageIndex = -1;
        private ToolStripItem mVista;
        internal IRaccoltaVoci mCollezione;
        #endregion

        /// <summary>Raised when the item is clicked (menu entry, toolbar button).</summary>
        public event EventHandler Activate;

        /// <summary>Raised when Enabled or Checked change, so buddy buttons can follow.</summary>
        internal event EventHandler StatoCambiato;

        #region Proprietà
        public string Text
        {
            get { return mText; }
            set { mText = value ?? string.Empty; Aggiorna(false); }
        }

        public string ToolTipText
        {
            get { return mToolTipText; }
            set { mToolTipText = value ?? string.Empty; Aggiorna(false); }
        }

        public bool Enabled
        {
            get { return mEnabled; }
            set
            {
                if (mEnabled == value) return;
                mEnabled = value;
                Aggiorna(false);
                StatoCambiato?.Invoke(this, EventArgs.Empty);
            }
        }

        /// <summary>The visibility the code asked for (not whether the bar is on screen now).</summary>
        public bool Visible
        {
            get { return mVisible; }
            set { if (mVisible == value) return; mVisible = value; Aggiorna(true); }
        }

        public bool Checked
        {
            get { return mChecked; }
            set
            {
                if (mChecked == value) return;
                mChecked = value;
                Aggiorna(false);
                StatoCambiato?.Invoke(this, EventArgs.Empty);
            }
        }

        /// <summary>True puts a separator before the item.</summary>
        public bool BeginGroup
        {
            get { return mBeginGroup; }
            set { if (mBeginGroup == value) return; mBeginGroup = value; Aggiorna(true); }
        }

        /// <summary>True lets the item take the room left over on its bar.</summary>
        public bool Stretch
        {
            get { return mStretch; }
            set { mStretch = value; Aggiorna(true); }
        }

        public Image Image
        {
            get { return mImage; }
            set { mImage = value; Aggiorna(false); }
        }

        public Icon Icon
        {
            get { return mIcon; }
            set
            {
                mIcon = value;
                mIconBitmap = value == null ? null : value.ToBitmap();
                Aggiorna(false);
            }
        }

        /// <summary>Index in the ImageList of the bar holding the item; -1 for none.</summary>
        public int ImageIndex
        {
            get { return mImageIndex; }
            set { mImageIndex = value; Aggiorna(false); }
        }

        public object Tag { get; set; }
        #endregion

        #region Costruzione della vista
        /// <summary>The Windows Forms item that shows this item on a bar (made on first use).</summary>
        internal ToolStripItem Vista
        {
            get
            {
                if (mVista == null)
                {
                    mVista = CreaVista();
                    mVista.Click += (s, e) => EseguiClick();
                    AggiornaVista(mVista);
                }
                return mVista;
            }
        }

        internal bool HaVista { get { return mVista != null; } }

        /// <summary>Makes the item's view on a bar; a menu-style entry unless overridden.</summary>
        internal virtual ToolStripItem CreaVista()
        {
            return new ToolStripMenuItem();
        }

        /// <summary>Copies the item's state onto a view.</summary>
        internal virtual void AggiornaVista(ToolStripItem v)
        {
            v.Text = mText;
            v.ToolTipText = mToolTipText.Length > 0 ? mToolTipText : null;
            v.Enabled = mEnabled;
            v.Available = mVisible;
            v.Image = ImmagineEffettiva();
            v.Tag = this;
            if (v is ToolStripMenuItem mi) mi.Checked = mChecked;
            else if (v is ToolStripButton b) b.Checked = mChecked;
        }

        /// <summary>Own Image, else Icon, else ImageIndex in the ImageList of the bar holding the item.</summary>
        internal Image ImmagineEffettiva()
        {
            if (mImage != null) return mImage;
            if (mIconBitmap != null) return mIconBitmap;
            if (mImageIndex >= 0)
            {
                ImageList il = Barra?.ImageList;
                if (il != null && mImageIndex < il.Images.Count) return il.Images[mImageIndex];
            }
            return null;
        }

        /// <summary>A fresh menu entry for this item (and its sub-items), used when a menu opens.</summary>
        internal virtual ToolStripItem CreaProiezione()
        {
            var v = new ToolStripMenuItem();
            AggiornaVista(v);
            v.Click += (s, e) => EseguiClick();
            return v;
        }
        #endregion

        #region Appartenenza
        /// <summary>The item whose Items holds this one, or null on a bar.</summary>
        internal MenuItemBase ItemPadre { get { return mCollezione?.Proprietario as MenuItemBase; } }

        /// <summary>The bar this item (or the menu above it) sits on.</summary>
        internal ToolBar Barra
        {
            get
            {
                object p = mCollezione?.Proprietario;
                if (p is ToolBar tb) return tb;
                if (p is ToolbarItemBase it) return it.Barra;
                return null;
            }
        }

        /// <summary>Refreshes the view; a change of layout (Visible, BeginGroup) rebuilds the holder.</summary>
        internal void Aggiorna(bool disposizione)
        {
            if (mVista != null) AggiornaVista(mVista);
            if (disposizione) mCollezione?.Cambiata();
        }
        #endregion

        #region Click
        /// <summary>What a click does: raises Activate.</summary>
        internal virtual void EseguiClick()
        {
            if (!mEnabled) return;
            OnActivate(EventArgs.Empty);
        }

        protected virtual void OnActivate(EventArgs e)
        {
            Activate?.Invoke(this, e);
        }

        /// <summary>Copies the state and the Activate handlers onto another item.</summary>
        protected void CopiaIn(ToolbarItemBase c)
        {
            c.mText = mText; c.mToolTipText = mToolTipText; c.mEnabled = mEnabled; c.mVisible = mVisible;
            c.mChecked = mChecked; c.mBeginGroup = mBeginGroup; c.mStretch = mStretch; c.mImage = mImage;
            c.mIcon = mIcon; c.mIconBitmap = mIconBitmap; c.mImageIndex = mImageIndex; c.Tag = Tag;
            c.Activate = Activate;
        }
        #endregion

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                mCollezione?.Rimuovi(this);
                mVista?.Dispose();
                mVista = null;
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>What an item knows of the collection holding it.</summary>
    internal interface IRaccoltaVoci
    {
        object Proprietario { get; }
        bool Rimuovi(ToolbarItemBase item);
        void Cambiata();
    }

    /// <summary>
    /// Items of a bar or of a menu. Changes rebuild what is on screen: the bar's buttons, or the
    /// menu entries the next time the menu opens.
    /// </summary>
    public abstract class ItemCollectionBase<T> : Collection<T>, IRaccoltaVoci where T : ToolbarItemBase
    {
        private readonly object mProprietario;

        internal ItemCollectionBase(object proprietario)
        {
            mProprietario = proprietario;
        }

        object IRaccoltaVoci.Proprietario { get { return mProprietario; } }

        bool IRaccoltaVoci.Rimuovi(ToolbarItemBase item)
        {
            return item is T t && Remove(t);
        }

        public void AddRange(ToolbarItemBase[] items)
        {
            if (items == null) return;
            foreach (var i in items) if (i != null) Add((T)i);
        }

        protected override void InsertItem(int index, T item)
        {
            if (item == null) throw new ArgumentNullException(nameof(item));
            item.mCollezione?.Rimuovi(item);
            item.mCollezione = this;
            base.InsertItem(index, item);
            Cambiata();
        }

        protected override void SetItem(int index, T item)
        {
            this[index].mCollezione = null;
            item.mCollezione?.Rimuovi(item);
            item.mCollezione = this;
            base.SetItem(index, item);
            Cambiata();
        }

        protected override void RemoveItem(int index)
        {
            this[index].mCollezione = null;
            base.RemoveItem(index);
            Cambiata();
        }

        protected override void ClearItems()
        {
            foreach (var i in this) i.mCollezione = null;
            base.ClearItems();
            Cambiata();
        }

        void IRaccoltaVoci.Cambiata()
        {
            Cambiata();
        }

        internal void Cambiata()
        {
            if (mProprietario is ToolBar tb) tb.RicostruisciVoci();
            else if (mProprietario is MenuItemBase mi) mi.VociCambiate();
        }

        /// <summary>Fresh menu entries for these items, with a separator before each BeginGroup item.</summary>
        internal void AggiungiProiezioni(ToolStripItemCollection dest)
        {
            bool prima = true;
            foreach (var i in this)
            {
                if (i.BeginGroup && !prima && i.Visible) dest.Add(new ToolStripSeparator());
                dest.Add(i.CreaProiezione());
                if (i.Visible) prima = false;
            }
        }
    }

    /// <summary>The items of a bar.</summary>
    public class ToolbarItemBaseCollection : ItemCollectionBase<ToolbarItemBase>
    {
        internal ToolbarItemBaseCollection(object proprietario) : base(proprietario)
        {
        }
    }

    /// <summary>The entries of a menu.</summary>
    public class MenuItemBaseCollection : ItemCollectionBase<MenuItemBase>
    {
        internal MenuItemBaseCollection(object proprietario) : base(proprietario)
        {
        }

        /// <summary>Adds a MenuButtonItem with the given text whose Activate runs the handler.</summary>
        public MenuButtonItem Add(string text, EventHandler activate)
        {
            var m = new MenuButtonItem(text, activate);
            Add(m);
            return m;
        }
    }

    /// <summary>An item that holds sub-items: a menu, a menu entry with a sub-menu, a context menu.</summary>
    public abstract class MenuItemBase : ToolbarItemBase
    {
        private readonly MenuItemBaseCollection mItems;

        protected MenuItemBase()
        {
            mItems = new MenuItemBaseCollection(this);
        }

        public MenuItemBaseCollection Items { get { return mItems; } }

        /// <summary>The menu item whose Items holds this one (null for an item on a bar).</summary>
        public MenuItemBase Parent { get { return ItemPadre; } }

        internal override ToolStripItem CreaProiezione()
        {
            var v = (ToolStripMenuItem)base.CreaProiezione();
            mItems.AggiungiProiezioni(v.DropDownItems);
            return v;
        }

        /// <summary>The sub-items changed: the menu on screen above this one is rebuilt.</summary>
        internal virtual void VociCambiate()
        {
            ItemPadre?.VociCambiate();
        }

        /// <summary>Context menu that shows this item's sub-items (MenuBar.SetSandBarMenu).</summary>
        private ContextMenuStrip mMenuContestuale;

        internal ContextMenuStrip MenuContestuale
        {
            get
            {
                if (mMenuContestuale == null)
                {
                    mMenuContestuale = new ContextMenuStrip();
                    mMenuContestuale.Items.Add(new ToolStripSeparator()); // lets the strip open the first time
                    mMenuContestuale.Opening += (s, e) =>
                    {
                        PrimaDellApertura();
                        Barra?.ApplicaRenderer(mMenuContestuale);
                        mMenuContestuale.Items.Clear();
                        mItems.AggiungiProiezioni(mMenuContestuale.Items);
                        if (mMenuContestuale.Items.Count == 0) e.Cancel = true;
                    };
                }
                return mMenuContestuale;
            }
        }

        internal virtual void PrimaDellApertura()
        {
        }

        protected void CopiaVociIn(MenuItemBase c)
        {
            foreach (var i in mItems)
            {
                if (i is MenuButtonItem mb) c.Items.Add(mb.CloneItem());
            }
        }
    }

    /// <summary>A top-level menu of a MenuBar; its sub-items drop down when it is clicked.</summary>
    public class MenuBarItem : MenuItemBase
    {
        /// <summary>True appends the owner form's MDI child windows to this menu.</summary>
        public bool MdiWindowList { get; set; }

        internal override ToolStripItem CreaVista()
        {
            var v = new ToolStripMenuItem();
            v.DropDownItems.Add(new ToolStripSeparator()); // lets the entry open; replaced on opening
            v.DropDownOpening += (s, e) => RicostruisciTendina(v);
            return v;
        }

        internal override void VociCambiate()
        {
            // An open menu is left as it is; it is rebuilt the next time it opens.
            if (HaVista && Vista is ToolStripMenuItem v && !v.DropDown.Visible) RicostruisciTendina(v);
        }

        private void RicostruisciTendina(ToolStripMenuItem v)
        {
            v.DropDownItems.Clear();
            Items.AggiungiProiezioni(v.DropDownItems);
            if (MdiWindowList)
            {
                Form f = Barra?.OwnerForm ?? Barra?.FindForm();
                if (f != null && f.IsMdiContainer && f.MdiChildren.Length > 0)
                {
                    if (v.DropDownItems.Count > 0) v.DropDownItems.Add(new ToolStripSeparator());
                    int n = 1;
                    foreach (Form figlio in f.MdiChildren)
                    {
                        Form destinazione = figlio;
                        var w = new ToolStripMenuItem("&" + n++ + " " + figlio.Text);
                        w.Checked = f.ActiveMdiChild == figlio;
                        w.Click += (s, e) => destinazione.Activate();
                        v.DropDownItems.Add(w);
                    }
                }
            }
        }

        internal override void EseguiClick()
        {
            // A menu with sub-items only opens; one without raises Activate like a button.
            if (Items.Count == 0) base.EseguiClick();
        }
    }

    /// <summary>An entry of a menu; may hold a sub-menu of its own.</summary>
    public class MenuButtonItem : MenuItemBase
    {
        public MenuButtonItem()
        {
        }

        public MenuButtonItem(string text)
        {
            Text = text;
        }

        public MenuButtonItem(string text, EventHandler activate)
        {
            Text = text;
            if (activate != null) Activate += activate;
        }

        /// <summary>A copy of the entry with its sub-entries and the same Activate handlers.</summary>
        public MenuButtonItem CloneItem()
        {
            var c = new MenuButtonItem();
            CopiaIn(c);
            CopiaVociIn(c);
            return c;
        }

        internal override void EseguiClick()
        {
            if (Items.Count == 0) base.EseguiClick();
        }
    }

    /// <summary>
    /// A context menu kept on a MenuBar (not shown there); MenuBar.SetSandBarMenu hands it to a control.
    /// </summary>
    public class ContextMenuBarItem : MenuItemBase
    {
        /// <summary>Raised just before the menu shows, so entries can be enabled for the case at hand.</summary>
        public event EventHandler<MenuPopupEventArgs> BeforePopup;

        internal override ToolStripItem CreaVista()
        {
            var v = new ToolStripMenuItem();
            return v;
        }

        internal override void AggiornaVista(ToolStripItem v)
        {
            base.AggiornaVista(v);
            v.Available = false;
        }

        internal override void PrimaDellApertura()
        {
            BeforePopup?.Invoke(this, new MenuPopupEventArgs());
        }
    }

    /// <summary>
    /// A toolbar button. With BuddyMenu set it follows that menu entry's Enabled and Checked, and a
    /// click also raises the entry's Activate.
    /// </summary>
    public class ButtonItem : ToolbarItemBase
    {
        private MenuButtonItem mBuddyMenu;

        public AutoToggleType AutoToggle { get; set; }

        public MenuButtonItem BuddyMenu
        {
            get { return mBuddyMenu; }
            set
            {
                if (mBuddyMenu != null) mBuddyMenu.StatoCambiato -= Buddy_StatoCambiato;
                mBuddyMenu = value;
                if (mBuddyMenu != null) mBuddyMenu.StatoCambiato += Buddy_StatoCambiato;
            }
        }

        private void Buddy_StatoCambiato(object sender, EventArgs e)
        {
            Enabled = mBuddyMenu.Enabled;
            Checked = mBuddyMenu.Checked;
        }

        internal override ToolStripItem CreaVista()
        {
            return new ToolStripButton();
        }

        internal override void AggiornaVista(ToolStripItem v)
        {
            base.AggiornaVista(v);
            // Buttons show their image; the text shows beside it only when the bar asks (TextAlign
            // Right) or when there is no image.
            bool testo = v.Image == null || Barra?.TextAlign == ToolBarTextAlign.Right;
            v.DisplayStyle = v.Image == null ? ToolStripItemDisplayStyle.Text
                : testo ? ToolStripItemDisplayStyle.ImageAndText : ToolStripItemDisplayStyle.Image;
            v.ToolTipText = ToolTipText.Length > 0 ? ToolTipText : Text;
        }

        internal override void EseguiClick()
        {
            if (!Enabled) return;
            if (AutoToggle == AutoToggleType.Check) Checked = !Checked;
            OnActivate(EventArgs.Empty);
            mBuddyMenu?.EseguiClick();
        }
    }

    /// <summary>A text panel of a StatusBar.</summary>
    public class StatusBarItem : ToolbarItemBase
    {
        private Font mFont;
        private Color mForeColor = Color.Empty;
        private int mMinimumSize;

        public Font Font
        {
            get { return mFont; }
            set { mFont = value; Aggiorna(true); }
        }

        public Color ForeColor
        {
            get { return mForeColor; }
            set { mForeColor = value; Aggiorna(false); }
        }

        /// <summary>Least width in pixels.</summary>
        public int MinimumSize
        {
            get { return mMinimumSize; }
            set { mMinimumSize = value; Aggiorna(true); }
        }

        public ItemImportance ItemImportance { get; set; }

        internal override ToolStripItem CreaVista()
        {
            return new ToolStripStatusLabel { TextAlign = ContentAlignment.MiddleLeft };
        }

        internal override void AggiornaVista(ToolStripItem v)
        {
            base.AggiornaVista(v);
            if (mFont != null) v.Font = mFont;
            if (!mForeColor.IsEmpty) v.ForeColor = mForeColor;
        }
    }
}
