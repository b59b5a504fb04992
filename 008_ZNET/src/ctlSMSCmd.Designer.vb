<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlSMSCmd
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Closing()
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlSMSCmd))
        Me.RegExTextBox13 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox14 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox15 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox16 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox17 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox18 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox19 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox20 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox10 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox11 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox12 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox5 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox6 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox7 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox8 = New Landador.Controlli.RegExTextBox2
        Me.txtVariabile0 = New Landador.Controlli.RegExTextBox2
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.RegExTextBox9 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox21 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox22 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox23 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox24 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox25 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox26 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox27 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox28 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox29 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox30 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox31 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox32 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox33 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox34 = New Landador.Controlli.RegExTextBox2
        Me.txtCmd0 = New Landador.Controlli.RegExTextBox2
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.btnVariabile0 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.RegExTextBox4 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox3 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox2 = New Landador.Controlli.RegExTextBox2
        Me.RegExTextBox1 = New Landador.Controlli.RegExTextBox2
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNumTel0 = New Landador.Controlli.RegExTextBox2
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'RegExTextBox13
        '
        Me.RegExTextBox13.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.RegExTextBox13, "RegExTextBox13")
        Me.RegExTextBox13.Name = "RegExTextBox13"
        Me.RegExTextBox13.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox14
        '
        Me.RegExTextBox14.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.RegExTextBox14, "RegExTextBox14")
        Me.RegExTextBox14.Name = "RegExTextBox14"
        Me.RegExTextBox14.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox15
        '
        resources.ApplyResources(Me.RegExTextBox15, "RegExTextBox15")
        Me.RegExTextBox15.Name = "RegExTextBox15"
        Me.RegExTextBox15.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox16
        '
        resources.ApplyResources(Me.RegExTextBox16, "RegExTextBox16")
        Me.RegExTextBox16.Name = "RegExTextBox16"
        Me.RegExTextBox16.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox17
        '
        resources.ApplyResources(Me.RegExTextBox17, "RegExTextBox17")
        Me.RegExTextBox17.Name = "RegExTextBox17"
        Me.RegExTextBox17.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox18
        '
        resources.ApplyResources(Me.RegExTextBox18, "RegExTextBox18")
        Me.RegExTextBox18.Name = "RegExTextBox18"
        Me.RegExTextBox18.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox19
        '
        resources.ApplyResources(Me.RegExTextBox19, "RegExTextBox19")
        Me.RegExTextBox19.Name = "RegExTextBox19"
        Me.RegExTextBox19.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox20
        '
        resources.ApplyResources(Me.RegExTextBox20, "RegExTextBox20")
        Me.RegExTextBox20.Name = "RegExTextBox20"
        Me.RegExTextBox20.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox10
        '
        resources.ApplyResources(Me.RegExTextBox10, "RegExTextBox10")
        Me.RegExTextBox10.Name = "RegExTextBox10"
        Me.RegExTextBox10.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox11
        '
        resources.ApplyResources(Me.RegExTextBox11, "RegExTextBox11")
        Me.RegExTextBox11.Name = "RegExTextBox11"
        Me.RegExTextBox11.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox12
        '
        resources.ApplyResources(Me.RegExTextBox12, "RegExTextBox12")
        Me.RegExTextBox12.Name = "RegExTextBox12"
        Me.RegExTextBox12.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox5
        '
        resources.ApplyResources(Me.RegExTextBox5, "RegExTextBox5")
        Me.RegExTextBox5.Name = "RegExTextBox5"
        Me.RegExTextBox5.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox6
        '
        resources.ApplyResources(Me.RegExTextBox6, "RegExTextBox6")
        Me.RegExTextBox6.Name = "RegExTextBox6"
        Me.RegExTextBox6.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox7
        '
        resources.ApplyResources(Me.RegExTextBox7, "RegExTextBox7")
        Me.RegExTextBox7.Name = "RegExTextBox7"
        Me.RegExTextBox7.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox8
        '
        resources.ApplyResources(Me.RegExTextBox8, "RegExTextBox8")
        Me.RegExTextBox8.Name = "RegExTextBox8"
        Me.RegExTextBox8.Pattern = "^(\w{0,5})$"
        '
        'txtVariabile0
        '
        resources.ApplyResources(Me.txtVariabile0, "txtVariabile0")
        Me.txtVariabile0.Name = "txtVariabile0"
        Me.txtVariabile0.Pattern = "^(\w{0,5})$"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'Label34
        '
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'RegExTextBox9
        '
        resources.ApplyResources(Me.RegExTextBox9, "RegExTextBox9")
        Me.RegExTextBox9.Name = "RegExTextBox9"
        Me.RegExTextBox9.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox21
        '
        resources.ApplyResources(Me.RegExTextBox21, "RegExTextBox21")
        Me.RegExTextBox21.Name = "RegExTextBox21"
        Me.RegExTextBox21.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox22
        '
        resources.ApplyResources(Me.RegExTextBox22, "RegExTextBox22")
        Me.RegExTextBox22.Name = "RegExTextBox22"
        Me.RegExTextBox22.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox23
        '
        resources.ApplyResources(Me.RegExTextBox23, "RegExTextBox23")
        Me.RegExTextBox23.Name = "RegExTextBox23"
        Me.RegExTextBox23.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox24
        '
        resources.ApplyResources(Me.RegExTextBox24, "RegExTextBox24")
        Me.RegExTextBox24.Name = "RegExTextBox24"
        Me.RegExTextBox24.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox25
        '
        resources.ApplyResources(Me.RegExTextBox25, "RegExTextBox25")
        Me.RegExTextBox25.Name = "RegExTextBox25"
        Me.RegExTextBox25.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox26
        '
        resources.ApplyResources(Me.RegExTextBox26, "RegExTextBox26")
        Me.RegExTextBox26.Name = "RegExTextBox26"
        Me.RegExTextBox26.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox27
        '
        resources.ApplyResources(Me.RegExTextBox27, "RegExTextBox27")
        Me.RegExTextBox27.Name = "RegExTextBox27"
        Me.RegExTextBox27.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox28
        '
        resources.ApplyResources(Me.RegExTextBox28, "RegExTextBox28")
        Me.RegExTextBox28.Name = "RegExTextBox28"
        Me.RegExTextBox28.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox29
        '
        resources.ApplyResources(Me.RegExTextBox29, "RegExTextBox29")
        Me.RegExTextBox29.Name = "RegExTextBox29"
        Me.RegExTextBox29.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox30
        '
        resources.ApplyResources(Me.RegExTextBox30, "RegExTextBox30")
        Me.RegExTextBox30.Name = "RegExTextBox30"
        Me.RegExTextBox30.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox31
        '
        resources.ApplyResources(Me.RegExTextBox31, "RegExTextBox31")
        Me.RegExTextBox31.Name = "RegExTextBox31"
        Me.RegExTextBox31.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox32
        '
        Me.RegExTextBox32.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.RegExTextBox32, "RegExTextBox32")
        Me.RegExTextBox32.Name = "RegExTextBox32"
        Me.RegExTextBox32.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox33
        '
        resources.ApplyResources(Me.RegExTextBox33, "RegExTextBox33")
        Me.RegExTextBox33.Name = "RegExTextBox33"
        Me.RegExTextBox33.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox34
        '
        resources.ApplyResources(Me.RegExTextBox34, "RegExTextBox34")
        Me.RegExTextBox34.Name = "RegExTextBox34"
        Me.RegExTextBox34.Pattern = "^(\w{0,5})$"
        '
        'txtCmd0
        '
        resources.ApplyResources(Me.txtCmd0, "txtCmd0")
        Me.txtCmd0.Name = "txtCmd0"
        Me.txtCmd0.Pattern = "^(\w{0,5})$"
        '
        'Button9
        '
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Name = "Button9"
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Name = "Button10"
        '
        'Button11
        '
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.Name = "Button11"
        '
        'Button12
        '
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Name = "Button12"
        '
        'Button13
        '
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.Name = "Button13"
        '
        'Button14
        '
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.Name = "Button14"
        '
        'Button15
        '
        resources.ApplyResources(Me.Button15, "Button15")
        Me.Button15.Name = "Button15"
        '
        'Button16
        '
        resources.ApplyResources(Me.Button16, "Button16")
        Me.Button16.Name = "Button16"
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        '
        'btnVariabile0
        '
        resources.ApplyResources(Me.btnVariabile0, "btnVariabile0")
        Me.btnVariabile0.Name = "btnVariabile0"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'RegExTextBox4
        '
        resources.ApplyResources(Me.RegExTextBox4, "RegExTextBox4")
        Me.RegExTextBox4.Name = "RegExTextBox4"
        Me.RegExTextBox4.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox3
        '
        resources.ApplyResources(Me.RegExTextBox3, "RegExTextBox3")
        Me.RegExTextBox3.Name = "RegExTextBox3"
        Me.RegExTextBox3.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox2
        '
        resources.ApplyResources(Me.RegExTextBox2, "RegExTextBox2")
        Me.RegExTextBox2.Name = "RegExTextBox2"
        Me.RegExTextBox2.Pattern = "^(\w{0,5})$"
        '
        'RegExTextBox1
        '
        resources.ApplyResources(Me.RegExTextBox1, "RegExTextBox1")
        Me.RegExTextBox1.Name = "RegExTextBox1"
        Me.RegExTextBox1.Pattern = "^(\w{0,5})$"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtNumTel0
        '
        resources.ApplyResources(Me.txtNumTel0, "txtNumTel0")
        Me.txtNumTel0.Name = "txtNumTel0"
        Me.txtNumTel0.Pattern = "^$"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtNumTel0)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.RegExTextBox1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.RegExTextBox2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.RegExTextBox3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.RegExTextBox4)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.txtCmd0)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox23)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtVariabile0)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox22)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox24)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Button16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox21)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox25)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Button15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox8)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox9)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox26)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Button14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox7)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox27)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox13)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox6)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox28)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox14)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox5)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox29)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox15)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox12)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox30)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox16)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox11)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox31)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox17)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox10)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox32)
        Me.GroupBox2.Controls.Add(Me.btnVariabile0)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox18)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox20)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox33)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox34)
        Me.GroupBox2.Controls.Add(Me.RegExTextBox19)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label20)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'ctlSMSCmd
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlSMSCmd"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents RegExTextBox9 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox21 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox22 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox23 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox24 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox25 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox26 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox27 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox28 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox29 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox30 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox31 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox32 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox33 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox34 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtCmd0 As Landador.Controlli.RegExTextBox2
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnVariabile0 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RegExTextBox13 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox14 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox15 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox16 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox17 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox18 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox19 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox20 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox10 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox11 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox12 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox5 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox6 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox7 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox8 As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVariabile0 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents RegExTextBox1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumTel0 As Landador.Controlli.RegExTextBox2
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
