// Stand-in for the ComponentOne C1Combo drop-down list (namespace C1.Win.C1List): a working replacement
// written from the project's callers, over the WinForms ComboBox. Only the members the code calls;
// the designer's multi-column appearance settings are kept as set.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1List
{
    public enum ComboStyleEnum { DropdownCombo, SimpleCombo, DropdownList }
    public enum DropdownPositionEnum { Default, LeftDown, RightDown, LeftUp, RightUp, UserDefined }
    public enum FlatModeEnum { Standard, Flat, Popup, System }
    public enum LineStyleEnum { None, Single, Double, Raised, Inset }

    public class Style
    {
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public Font Font { get; set; }
    }

    public class GridLines
    {
        public Color Color { get; set; }
        public LineStyleEnum Style { get; set; }
    }

    public class C1DataColumn
    {
        internal C1DataColumn(string name) { DataField = name; Caption = name; }
        public string Caption { get; set; }
        public string DataField { get; set; }
    }

    public class C1DataColumnCollection
    {
        private readonly C1Combo mCombo;
        private readonly List<C1DataColumn> mCols = new List<C1DataColumn>();
        internal C1DataColumnCollection(C1Combo combo) { mCombo = combo; }
        private void Fill()
        {
            if (mCols.Count > 0) return;
            var cm = mCombo.BindingContext == null || mCombo.DataSource == null ? null : mCombo.BindingContext[mCombo.DataSource] as CurrencyManager;
            if (cm != null) foreach (PropertyDescriptor pd in cm.GetItemProperties()) mCols.Add(new C1DataColumn(pd.Name));
            if (mCols.Count == 0) mCols.Add(new C1DataColumn(mCombo.DisplayMember));
        }
        public C1DataColumn this[int index] { get { Fill(); return mCols[index]; } }
        public C1DataColumn this[string name] { get { Fill(); foreach (var c in mCols) if (string.Equals(c.DataField, name, System.StringComparison.OrdinalIgnoreCase)) return c; var n = new C1DataColumn(name); mCols.Add(n); return n; } }
        public int Count { get { Fill(); return mCols.Count; } }
        internal void Reset() => mCols.Clear();
    }

    /// <summary>Combo box over a data source (DataSource + DataMember), with value and display members.</summary>
    public class C1Combo : ComboBox, ISupportInitialize
    {
        private object mSource;
        private string mMember = string.Empty;
        private ComboStyleEnum mStyle = ComboStyleEnum.DropdownCombo;

        public C1Combo() { Columns = new C1DataColumnCollection(this); }

        public new object DataSource { get { return mSource; } set { mSource = value; Rebind(); } }
        public string DataMember { get { return mMember; } set { mMember = value ?? string.Empty; Rebind(); } }
        private void Rebind()
        {
            Columns.Reset();
            if (mSource == null) { base.DataSource = null; return; }
            // A designer bound to a DataSet names the members "Table.Column": the list is that table, the members "Column".
            var ds = mSource as System.Data.DataSet;
            string membro = base.ValueMember.IndexOf('.') > 0 ? base.ValueMember : base.DisplayMember;
            string tabella = mSource is System.Data.DataTable ? ((System.Data.DataTable)mSource).TableName
                : ds != null && mMember.Length == 0 && membro.IndexOf('.') > 0 ? membro.Substring(0, membro.IndexOf('.')) : null;
            if (tabella == null && ds != null && mMember.Length > 0) tabella = mMember;
            if (tabella != null && base.ValueMember.StartsWith(tabella + ".")) base.ValueMember = base.ValueMember.Substring(tabella.Length + 1);
            if (tabella != null && base.DisplayMember.StartsWith(tabella + ".")) base.DisplayMember = base.DisplayMember.Substring(tabella.Length + 1);
            if (ds != null && mMember.Length == 0 && tabella != null && ds.Tables.Contains(tabella)) { base.DataSource = new BindingSource(mSource, tabella); return; }
            // A member set before its data source (DataMember, then DataSource) waits for that source.
            try { base.DataSource = mMember.Length == 0 && mSource is System.Collections.IList ? mSource : new BindingSource(mSource, mMember); }
            catch (System.ArgumentException) { }
        }
        public new string ValueMember { get { return base.ValueMember; } set { base.ValueMember = value; if (mSource is System.Data.DataSet) Rebind(); } }
        public new string DisplayMember { get { return base.DisplayMember; } set { base.DisplayMember = value; if (mSource is System.Data.DataSet) Rebind(); } }
        /// <summary>Keeps the columns of the current layout.</summary>
        public void HoldFields() { }

        /// <summary>
        /// Columns in this stub only lists field names taken from the bound list; the drop-down
        /// shows a single DisplayMember column as a plain ComboBox does, unlike C1Combo, which
        /// shows its columns in a multi-column grid.
        /// </summary>
        public C1DataColumnCollection Columns { get; }
        public ComboStyleEnum ComboStyle
        {
            get { return mStyle; }
            set { mStyle = value; DropDownStyle = value == ComboStyleEnum.DropdownList ? ComboBoxStyle.DropDownList : value == ComboStyleEnum.SimpleCombo ? ComboBoxStyle.Simple : ComboBoxStyle.DropDown; }
        }
        public bool LimitToList { get; set; }
        public DropdownPositionEnum DropdownPosition { get; set; }
        public new FlatModeEnum FlatStyle { get; set; }
        public CharacterCasing CharacterCasing { get; set; }
        public string AddItemSeparator { get; set; }
        public string Caption { get; set; }
        public int CaptionHeight { get; set; }
        public bool ColumnHeaders { get; set; }
        public int ColumnWidth { get; set; }
        public int ColumnCaptionHeight { get; set; }
        public int ColumnFooterHeight { get; set; }
        public int ContentHeight { get; set; }
        public int EditorHeight { get; set; }
        public Font EditorFont { get { return Font; } set { if (value != null) Font = value; } }
        public Color EditorBackColor { get { return BackColor; } set { if (!value.IsEmpty) BackColor = value; } }
        public Color EditorForeColor { get { return ForeColor; } set { if (!value.IsEmpty) ForeColor = value; } }
        public Color DeadAreaBackColor { get; set; }
        public bool ExtendRightColumn { get; set; }
        public int MatchEntryTimeout { get; set; }
        public Cursor MouseCursor { get; set; }
        public Color RowSubDividerColor { get; set; }
        public GridLines RowDivider { get; } = new GridLines();
        public bool AllowColMove { get; set; }
        public bool AllowColSelect { get; set; }
        public bool AllowSort { get; set; }
        public List<Image> Images { get; } = new List<Image>();
        public string PropBag { get; set; }
        public Style CaptionStyle { get; set; }
        public Style EvenRowStyle { get; set; }
        public Style FooterStyle { get; set; }
        public Style HeadingStyle { get; set; }
        public Style HighLightRowStyle { get; set; }
        public Style OddRowStyle { get; set; }
        public Style SelectedStyle { get; set; }
        public Style Style { get; set; }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (CharacterCasing == CharacterCasing.Upper && char.IsLower(e.KeyChar)) { e.KeyChar = char.ToUpper(e.KeyChar); }
            else if (CharacterCasing == CharacterCasing.Lower && char.IsUpper(e.KeyChar)) { e.KeyChar = char.ToLower(e.KeyChar); }
        }
        protected override void OnValidating(CancelEventArgs e)
        {
            // With LimitToList a typed text must be one of the items.
            base.OnValidating(e);
            if (LimitToList && DropDownStyle != ComboBoxStyle.DropDownList && Text.Length > 0 && FindStringExact(Text) < 0) e.Cancel = true;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
