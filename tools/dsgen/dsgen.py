#!/usr/bin/env python3
"""dsgen: completes the fragmented typed DataSets of the project.

The typed DataSet classes (008 DS/*, 007 DataRec/*) were kept only in pieces: many tables lack
their row class, their RowChangeEvent class, their RowChangeEventHandler delegate, the dataset's
table property, or the dataset's InitClass. This script reads every piece of one DataSet class,
collects its tables, columns (from InitClass, InitVars, column fields, row properties and AddXRow
parameters) and relations, and writes ONE extra partial file holding only the members that no
piece declares, in the form the Visual Studio typed-DataSet generator uses.

Usage: dsgen.py <DataSetClass> <Namespace> <out.vb> <file.vb>...
"""
import re
import sys

MODS = r'(?:(?:Public|Private|Friend|Protected|Overrides|Overloads|Shadows|Shared|ReadOnly|Default|Overridable|WriteOnly|Partial)\s+)*'
MEMBER_RE = re.compile(r'^\s*' + MODS + r'(Sub|Function|Property|Event|Delegate\s+Sub|Delegate\s+Function|Class)\s+(\w+)\s*(\(([^)]*)\))?', re.I)
FIELD_RE = re.compile(r'^\s*(?:Private|Friend|Public|Protected)\s+(?:Shared\s+)?(\w+)\s+As\s+', re.I)
END_CLASS_RE = re.compile(r'^\s*End\s+Class\b', re.I)
COLNEW_RE = re.compile(r'Me\.column(\w+)\s*=\s*New\s+Global\.System\.Data\.DataColumn\("([^"]+)",\s*GetType\(([^)]+)\)')
COLVAR_RE = re.compile(r'Me\.column(\w+)\s*=\s*MyBase\.Columns\("([^"]+)"\)')
REL_RE = re.compile(r'New\s+Global\.System\.Data\.DataRelation\("([^"]+)",\s*New\s+Global\.System\.Data\.DataColumn\(\)\s*\{Me\.table(\w+)\.(\w+)Column\},\s*New\s+Global\.System\.Data\.DataColumn\(\)\s*\{Me\.table(\w+)\.(\w+)Column\}')
ROWPROP_RE = re.compile(r'^\s*Public\s+Property\s+(\w+)\(\)\s+As\s+([\w.]+)')
GEN = 'Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")'
ATTR = '<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), ' + GEN + '>'


class Cls:
    def __init__(self):
        self.members = {}   # name(lower) -> list of param counts
        self.fields = set()
        self.text = []
        self.inherits = False


def parse(files, dsname):
    ds = Cls()
    nested = {}
    for f in files:
        lines = open(f, encoding='utf-8-sig', errors='replace').read().split('\n')
        stack = []  # class names
        for ln in lines:
            s = ln.split("'")[0] if not ln.strip().startswith("'") else ''
            if not s.strip():
                continue
            m = MEMBER_RE.match(s)
            if m and m.group(1).lower() == 'class':
                stack.append(m.group(2))
                if len(stack) >= 2 and stack[0] == dsname and len(stack) == 2:
                    nested.setdefault(m.group(2), Cls())
                continue
            if END_CLASS_RE.match(s):
                if stack:
                    stack.pop()
                continue
            if not stack or stack[0] != dsname:
                continue
            tgt = ds if len(stack) == 1 else nested.setdefault(stack[1], Cls())
            tgt.text.append(s)
            if re.match(r'^\s*Inherits\b', s, re.I):
                tgt.inherits = True
            if m:
                kind = m.group(1).lower().replace(' ', '')
                name = m.group(2)
                pc = 0 if not m.group(4) or not m.group(4).strip() else m.group(4).count(',') + 1
                if kind.startswith('delegate'):
                    ds.members.setdefault('delegate:' + name.lower(), []).append(pc)
                else:
                    tgt.members.setdefault(name.lower(), []).append(pc)
                continue
            fm = FIELD_RE.match(s)
            if fm:
                tgt.fields.add(fm.group(1).lower())
    return ds, nested


def vbtype(t):
    t = t.strip()
    if t.startswith('Global.'):
        t = t[7:]
    if t.startswith('System.') and t.count('.') == 1:
        t = t[7:]
    return {'Int32': 'Integer', 'Int16': 'Short', 'Int64': 'Long', 'Single': 'Single', 'Double': 'Double',
            'Boolean': 'Boolean', 'String': 'String', 'DateTime': 'Date', 'Decimal': 'Decimal',
            'Byte': 'Byte', 'UInt16': 'UShort', 'UInt32': 'UInteger', 'Object': 'Object'}.get(t, t)


def gettype(t):
    return {'Integer': 'Integer', 'Short': 'Short', 'Long': 'Long', 'Date': 'Date', 'UShort': 'UShort',
            'UInteger': 'UInteger'}.get(t, t)


def main():
    global KEYS
    args = sys.argv[1:]
    KEYS = [a[6:] for a in args if a.startswith('--key=')]
    args = [a for a in args if not a.startswith('--key=')]
    dsname, ns, out = args[0], args[1], args[2]
    files = args[3:]
    ds, nested = parse(files, dsname)
    alltext = '\n'.join(ds.text + [l for c in nested.values() for l in c.text])
    # tables
    tables = []
    for n in nested:
        if n.endswith('DataTable'):
            tables.append(n[:-9])
    for f in ds.fields:
        pass
    for m in re.finditer(r'Private\s+table(\w+)\s+As\s+(\w+)DataTable', '\n'.join(ds.text)):
        if m.group(2) not in tables:
            tables.append(m.group(2))
    for m in re.finditer(r'\b(\w+)RowChangeEventHandler\b', alltext):
        if m.group(1) not in tables and (m.group(1) + 'Row') in nested:
            tables.append(m.group(1))
    # columns per table
    cols = {t: [] for t in tables}
    ctypes = {}

    def addcol(t, c, ty=None):
        if t not in cols:
            return
        if c not in cols[t]:
            cols[t].append(c)
        if ty and (t, c) not in ctypes:
            ctypes[(t, c)] = vbtype(ty)
    for t in tables:
        tc = nested.get(t + 'DataTable', Cls())
        txt = '\n'.join(tc.text)
        for m in COLNEW_RE.finditer(txt):
            addcol(t, m.group(2), m.group(3))
        for m in COLVAR_RE.finditer(txt):
            addcol(t, m.group(2))
        am = re.search(r'Function\s+Add' + t + r'Row\(([^)]*)\)\s+As', txt)
        if am:
            for p in am.group(1).split(','):
                pm = re.match(r'\s*ByVal\s+(\w+)\s+As\s+([\w.]+)', p)
                if pm and not pm.group(2).endswith('Row'):
                    addcol(t, pm.group(1), pm.group(2))
        for f in sorted(tc.fields):
            pass
        for m in re.finditer(r'Private\s+column(\w+)\s+As', txt):
            addcol(t, m.group(1))
        for m in re.finditer(r'Public\s+ReadOnly\s+Property\s+(\w+)Column\(\)', txt):
            addcol(t, m.group(1))
        rc = nested.get(t + 'Row', Cls())
        rtxt = rc.text
        for i, l in enumerate(rtxt):
            pm = ROWPROP_RE.match(l)
            if pm:
                body = ' '.join(rtxt[i:i + 12])
                if re.search(r'Me\.table' + t + r'\.' + pm.group(1) + r'Column', body):
                    addcol(t, pm.group(1), pm.group(2))
        for m in re.finditer(r'Me\.table' + t + r'\.(\w+)Column', '\n'.join(rtxt)):
            addcol(t, m.group(1))
    rels = []
    for m in REL_RE.finditer(alltext):
        rels.append((m.group(1), m.group(2), m.group(3), m.group(4), m.group(5)))
        addcol(m.group(2), m.group(3))
        addcol(m.group(4), m.group(5))
    # types: also from DataSet-wide GetType of columns referenced in relations; default
    for t in tables:
        for c in cols[t]:
            if (t, c) not in ctypes:
                ctypes[(t, c)] = 'Integer' if c in ('ID',) or c.startswith('ID') else 'String'
    keys = {}
    for t in tables:
        txt = '\n'.join(nested.get(t + 'DataTable', Cls()).text)
        km = re.search(r'Function\s+FindBy(\w+)\(([^)]*)\)', txt)
        if km:
            ks = [re.match(r'\s*ByVal\s+(\w+)', p).group(1) for p in km.group(2).split(',')]
            if all(k in cols[t] for k in ks):
                keys[t] = ks
    for kv in KEYS:
        t, ks = kv.split('=')
        if t in cols:
            keys[t] = ks.split('+')

    import os
    if os.environ.get('DSGEN_LIST'):
        for t in tables:
            sys.stderr.write('%s: %s\n' % (t, ', '.join('%s:%s' % (c, ctypes[(t, c)]) for c in cols[t])))
        for r in rels:
            sys.stderr.write('rel %s\n' % (r,))
    o = []
    w = o.append
    w("' Generated by tools/dsgen/dsgen.py: the members of the typed DataSet " + dsname + " that none of its")
    w("' pieces declares (delegates, row-change event classes, row classes, table properties, InitClass).")
    w('Option Strict Off')
    w('Option Explicit On')
    w('')
    if ns:
        w('Namespace ' + ns)
    w('Partial Public Class ' + dsname)
    w('    Inherits Global.System.Data.DataSet')
    w('')
    dm = ds.members
    for t in tables:
        if 'table' + t.lower() not in ds.fields:
            w('    Private table%s As %sDataTable' % (t, t))
    for r in rels:
        if 'relation' + r[0].lower() not in ds.fields:
            w('    Private relation%s As Global.System.Data.DataRelation' % r[0])
    w('')
    if 'new' not in dm or 0 not in dm['new']:
        w('    ' + ATTR + ' _')
        w('    Public Sub New()')
        w('        MyBase.New')
        w('        Me.BeginInit')
        w('        Me.InitClass')
        w('        Me.EndInit')
        w('    End Sub')
        w('')
    for t in tables:
        if t.lower() not in dm:
            w('    ' + ATTR + ' _')
            w('    Public ReadOnly Property %s() As %sDataTable' % (t, t))
            w('        Get')
            w('            Return Me.table%s' % t)
            w('        End Get')
            w('    End Property')
            w('')
    if 'initclass' not in dm:
        w('    ' + ATTR + ' _')
        w('    Private Sub InitClass()')
        w('        Me.DataSetName = "%s"' % dsname)
        w('        Me.Prefix = ""')
        w('        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")')
        w('        Me.EnforceConstraints = true')
        for t in tables:
            w('        Me.table%s = New %sDataTable()' % (t, t))
            w('        MyBase.Tables.Add(Me.table%s)' % t)
        for r in rels:
            w('        Me.relation%s = New Global.System.Data.DataRelation("%s", New Global.System.Data.DataColumn() {Me.table%s.%sColumn}, New Global.System.Data.DataColumn() {Me.table%s.%sColumn}, false)' % (r[0], r[0], r[1], r[2], r[3], r[4]))
            w('        Me.Relations.Add(Me.relation%s)' % r[0])
        w('    End Sub')
        w('')
    if 'initvars' not in dm:
        w('    ' + ATTR + ' _')
        w('    Friend Overloads Sub InitVars()')
        w('        Me.InitVars(true)')
        w('    End Sub')
        w('')
        w('    ' + ATTR + ' _')
        w('    Friend Overloads Sub InitVars(ByVal initTable As Boolean)')
        for t in tables:
            w('        Me.table%s = CType(MyBase.Tables("%s"),%sDataTable)' % (t, t, t))
            w('        If (initTable = true) AndAlso (Not (Me.table%s) Is Nothing) Then Me.table%s.InitVars' % (t, t))
        for r in rels:
            w('        Me.relation%s = Me.Relations("%s")' % (r[0], r[0]))
        w('    End Sub')
        w('')
    for t in tables:
        if 'delegate:' + (t + 'RowChangeEventHandler').lower() not in dm:
            w('    Public Delegate Sub %sRowChangeEventHandler(ByVal sender As Object, ByVal e As %sRowChangeEvent)' % (t, t))
            w('')
    for t in tables:
        gen_table(w, t, nested.get(t + 'DataTable'), cols[t], ctypes, keys.get(t), rels)
        gen_row(w, t, nested.get(t + 'Row'), cols[t], ctypes, rels, tables)
        gen_event(w, t, nested.get(t + 'RowChangeEvent'))
    w('End Class')
    if ns:
        w('End Namespace')
    open(out, 'w', encoding='utf-8').write('\n'.join(o) + '\n')


def has(c, name, pc=None):
    if c is None:
        return False
    if name.lower() not in c.members:
        return False
    return pc is None or pc in c.members[name.lower()]


def gen_table(w, t, c, cl, ctypes, key, rels):
    exists = c is not None and c.inherits
    w('    Partial Public Class %sDataTable' % t)
    if not exists:
        w('        Inherits Global.System.Data.TypedTableBase(Of %sRow)' % t)
    w('')
    fields = c.fields if c else set()
    for col in cl:
        if 'column' + col.lower() not in fields:
            w('        Private column%s As Global.System.Data.DataColumn' % col)
    if not has(c, 'New', 0):
        w('        ' + ATTR + ' _')
        w('        Public Sub New()')
        w('            MyBase.New')
        w('            Me.TableName = "%s"' % t)
        w('            Me.BeginInit')
        w('            Me.InitClass')
        w('            Me.EndInit')
        w('        End Sub')
    if not has(c, 'New', 1):
        w('        ' + ATTR + ' _')
        w('        Friend Sub New(ByVal table As Global.System.Data.DataTable)')
        w('            MyBase.New')
        w('            Me.TableName = table.TableName')
        w('            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive')
        w('            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then Me.Locale = table.Locale')
        w('            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace')
        w('            Me.Prefix = table.Prefix')
        w('            Me.MinimumCapacity = table.MinimumCapacity')
        w('        End Sub')
    for col in cl:
        if not has(c, col + 'Column'):
            w('        ' + ATTR + ' _')
            w('        Public ReadOnly Property %sColumn() As Global.System.Data.DataColumn' % col)
            w('            Get')
            w('                Return Me.column%s' % col)
            w('            End Get')
            w('        End Property')
    if not has(c, 'Count'):
        w('        ' + ATTR + ' _')
        w('        Public ReadOnly Property Count() As Integer')
        w('            Get')
        w('                Return Me.Rows.Count')
        w('            End Get')
        w('        End Property')
    if not has(c, 'Item'):
        w('        ' + ATTR + ' _')
        w('        Public Default ReadOnly Property Item(ByVal index As Integer) As %sRow' % t)
        w('            Get')
        w('                Return CType(Me.Rows(index),%sRow)' % t)
        w('            End Get')
        w('        End Property')
    for ev in ('Changing', 'Changed', 'Deleting', 'Deleted'):
        if not has(c, t + 'Row' + ev):
            w('        Public Event %sRow%s As %sRowChangeEventHandler' % (t, ev, t))
    if not has(c, 'Add' + t + 'Row', 1):
        w('        ' + ATTR + ' _')
        w('        Public Overloads Sub Add%sRow(ByVal row As %sRow)' % (t, t))
        w('            Me.Rows.Add(row)')
        w('        End Sub')
    if not has(c, 'Add' + t + 'Row', len(cl)) and len(cl) != 1:
        ps = ', '.join('ByVal %s As %s' % (col, ctypes[(t, col)]) for col in cl)
        w('        ' + ATTR + ' _')
        w('        Public Overloads Function Add%sRow(%s) As %sRow' % (t, ps, t))
        w('            Dim row%sRow As %sRow = CType(Me.NewRow,%sRow)' % (t, t, t))
        w('            Dim columnValuesArray() As Object = New Object() {%s}' % ', '.join(cl))
        w('            row%sRow.ItemArray = columnValuesArray' % t)
        w('            Me.Rows.Add(row%sRow)' % t)
        w('            Return row%sRow' % t)
        w('        End Function')
    if key and not has(c, 'FindBy' + ''.join(key)):
        w('        ' + ATTR + ' _')
        w('        Public Function FindBy%s(%s) As %sRow' % (''.join(key), ', '.join('ByVal %s As %s' % (k, ctypes[(t, k)]) for k in key), t))
        w('            Return CType(Me.Rows.Find(New Object() {%s}),%sRow)' % (', '.join(key), t))
        w('        End Function')
    if not has(c, 'Clone'):
        w('        ' + ATTR + ' _')
        w('        Public Overrides Function Clone() As Global.System.Data.DataTable')
        w('            Dim cln As %sDataTable = CType(MyBase.Clone,%sDataTable)' % (t, t))
        w('            cln.InitVars')
        w('            Return cln')
        w('        End Function')
    if not has(c, 'CreateInstance'):
        w('        ' + ATTR + ' _')
        w('        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable')
        w('            Return New %sDataTable()' % t)
        w('        End Function')
    if not has(c, 'InitVars'):
        w('        ' + ATTR + ' _')
        w('        Friend Sub InitVars()')
        for col in cl:
            w('            Me.column%s = MyBase.Columns("%s")' % (col, col))
        w('        End Sub')
    if not has(c, 'InitClass'):
        w('        ' + ATTR + ' _')
        w('        Private Sub InitClass()')
        for col in cl:
            w('            Me.column%s = New Global.System.Data.DataColumn("%s", GetType(%s), Nothing, Global.System.Data.MappingType.Element)' % (col, col, gettype(ctypes[(t, col)])))
            w('            MyBase.Columns.Add(Me.column%s)' % col)
        if key:
            w('            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {%s}, true))' % ', '.join('Me.column' + k for k in key))
            for k in key:
                w('            Me.column%s.AllowDBNull = false' % k)
            if len(key) == 1:
                w('            Me.column%s.Unique = true' % key[0])
        w('        End Sub')
    if not has(c, 'New' + t + 'Row'):
        w('        ' + ATTR + ' _')
        w('        Public Function New%sRow() As %sRow' % (t, t))
        w('            Return CType(Me.NewRow,%sRow)' % t)
        w('        End Function')
    if not has(c, 'NewRowFromBuilder'):
        w('        ' + ATTR + ' _')
        w('        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow')
        w('            Return New %sRow(builder)' % t)
        w('        End Function')
    if not has(c, 'GetRowType'):
        w('        ' + ATTR + ' _')
        w('        Protected Overrides Function GetRowType() As Global.System.Type')
        w('            Return GetType(%sRow)' % t)
        w('        End Function')
    for ev, base in (('Changed', 'OnRowChanged'), ('Changing', 'OnRowChanging'), ('Deleted', 'OnRowDeleted'), ('Deleting', 'OnRowDeleting')):
        if not has(c, base):
            w('        ' + ATTR + ' _')
            w('        Protected Overrides Sub %s(ByVal e As Global.System.Data.DataRowChangeEventArgs)' % base)
            w('            MyBase.%s(e)' % base)
            w('            RaiseEvent %sRow%s(Me, New %sRowChangeEvent(CType(e.Row,%sRow), e.Action))' % (t, ev, t, t))
            w('        End Sub')
    if not has(c, 'Remove' + t + 'Row'):
        w('        ' + ATTR + ' _')
        w('        Public Sub Remove%sRow(ByVal row As %sRow)' % (t, t))
        w('            Me.Rows.Remove(row)')
        w('        End Sub')
    w('    End Class')
    w('')


def gen_row(w, t, c, cl, ctypes, rels, tables):
    exists = c is not None and c.inherits
    w('    Partial Public Class %sRow' % t)
    if not exists:
        w('        Inherits Global.System.Data.DataRow')
    w('')
    fields = c.fields if c else set()
    if 'table' + t.lower() not in fields:
        w('        Private table%s As %sDataTable' % (t, t))
    if not has(c, 'New'):
        w('        ' + ATTR + ' _')
        w('        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)')
        w('            MyBase.New(rb)')
        w('            Me.table%s = CType(Me.Table,%sDataTable)' % (t, t))
        w('        End Sub')
    for col in cl:
        ty = ctypes[(t, col)]
        if not has(c, col):
            w('        ' + ATTR + ' _')
            w('        Public Property %s() As %s' % (col, ty))
            w('            Get')
            w('                Try')
            w('                    Return CType(Me(Me.table%s.%sColumn),%s)' % (t, col, ty))
            w('                Catch e As Global.System.InvalidCastException')
            w('                    Throw New Global.System.Data.StrongTypingException("The value for column \'%s\' in table \'%s\' is DBNull.", e)' % (col, t))
            w('                End Try')
            w('            End Get')
            w('            Set')
            w('                Me(Me.table%s.%sColumn) = value' % (t, col))
            w('            End Set')
            w('        End Property')
        if not has(c, 'Is' + col + 'Null'):
            w('        ' + ATTR + ' _')
            w('        Public Function Is%sNull() As Boolean' % col)
            w('            Return Me.IsNull(Me.table%s.%sColumn)' % (t, col))
            w('        End Function')
        if not has(c, 'Set' + col + 'Null'):
            w('        ' + ATTR + ' _')
            w('        Public Sub Set%sNull()' % col)
            w('            Me(Me.table%s.%sColumn) = Global.System.Convert.DBNull' % (t, col))
            w('        End Sub')
    # parent / child accessors
    parents = [r for r in rels if r[3] == t]
    for r in rels:
        name, pt, pc, ct, cc = r
        if ct == t:
            same = [x for x in parents if x[1] == pt]
            pname = pt + 'Row' if len(same) == 1 else pt + 'RowBy' + name
            if not has(c, pname):
                w('        ' + ATTR + ' _')
                w('        Public Property %s() As %sRow' % (pname, pt))
                w('            Get')
                w('                Return CType(Me.GetParentRow(Me.Table.ParentRelations("%s")),%sRow)' % (name, pt))
                w('            End Get')
                w('            Set')
                w('                Me.SetParentRow(value, Me.Table.ParentRelations("%s"))' % name)
                w('            End Set')
                w('        End Property')
        if pt == t:
            kids = [x for x in rels if x[1] == t and x[3] == ct]
            gname = 'Get' + ct + 'Rows' if len(kids) == 1 else 'Get' + ct + 'RowsBy' + name
            if not has(c, gname):
                w('        ' + ATTR + ' _')
                w('        Public Function %s() As %sRow()' % (gname, ct))
                w('            If (Me.Table.ChildRelations("%s") Is Nothing) Then' % name)
                w('                Return New %sRow(-1) {}' % ct)
                w('            Else')
                w('                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("%s")),%sRow())' % (name, ct))
                w('            End If')
                w('        End Function')
    w('    End Class')
    w('')


def gen_event(w, t, c):
    w('    Partial Public Class %sRowChangeEvent' % t)
    if c is None or not c.inherits:
        w('        Inherits Global.System.EventArgs')
    fields = c.fields if c else set()
    if 'eventrow' not in fields:
        w('        Private eventRow As %sRow' % t)
    if 'eventaction' not in fields:
        w('        Private eventAction As Global.System.Data.DataRowAction')
    if not has(c, 'New'):
        w('        ' + ATTR + ' _')
        w('        Public Sub New(ByVal row As %sRow, ByVal action As Global.System.Data.DataRowAction)' % t)
        w('            MyBase.New')
        w('            Me.eventRow = row')
        w('            Me.eventAction = action')
        w('        End Sub')
    if not has(c, 'Row'):
        w('        ' + ATTR + ' _')
        w('        Public ReadOnly Property Row() As %sRow' % t)
        w('            Get')
        w('                Return Me.eventRow')
        w('            End Get')
        w('        End Property')
    if not has(c, 'Action'):
        w('        ' + ATTR + ' _')
        w('        Public ReadOnly Property Action() As Global.System.Data.DataRowAction')
        w('            Get')
        w('                Return Me.eventAction')
        w('            End Get')
        w('        End Property')
    w('    End Class')
    w('')


if __name__ == '__main__':
    main()
