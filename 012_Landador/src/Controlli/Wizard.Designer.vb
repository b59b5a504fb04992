Namespace Controlli

    Partial Class Wizard
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Form Designer
        Private components As System.ComponentModel.IContainer

        Friend WithEvents LineTop As Landador.Controlli.ThreeDLine
        Friend WithEvents pnlButton As System.Windows.Forms.Panel
        Friend WithEvents btnCancel As System.Windows.Forms.Button
        Friend WithEvents btnPrevious As System.Windows.Forms.Button
        Friend WithEvents btnNext As System.Windows.Forms.Button
        Friend WithEvents pnlHeader As System.Windows.Forms.Panel
        Friend WithEvents ThreeDLineTop As Landador.Controlli.ThreeDLine
        Friend WithEvents lblSubHeaderCaption As System.Windows.Forms.Label
        Friend WithEvents lblHeaderCaption As System.Windows.Forms.Label
        Friend WithEvents pbBanner As System.Windows.Forms.PictureBox
        Friend WithEvents pbMargin As System.Windows.Forms.PictureBox
        Friend WithEvents btnHelp As System.Windows.Forms.Button
        Friend WithEvents ThreeDLineBottom As Landador.Controlli.ThreeDLine
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Wizard))
            Me.pnlButton = New System.Windows.Forms.Panel
            Me.btnHelp = New System.Windows.Forms.Button
            Me.btnPrevious = New System.Windows.Forms.Button
            Me.btnNext = New System.Windows.Forms.Button
            Me.btnCancel = New System.Windows.Forms.Button
            Me.ThreeDLineBottom = New Landador.Controlli.ThreeDLine
            Me.pnlHeader = New System.Windows.Forms.Panel
            Me.pbBanner = New System.Windows.Forms.PictureBox
            Me.ThreeDLineTop = New Landador.Controlli.ThreeDLine
            Me.lblSubHeaderCaption = New System.Windows.Forms.Label
            Me.lblHeaderCaption = New System.Windows.Forms.Label
            Me.pbMargin = New System.Windows.Forms.PictureBox
            Me.pnlButton.SuspendLayout()
            Me.pnlHeader.SuspendLayout()
            CType(Me.pbBanner, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.pbMargin, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'pnlButton
            '
            Me.pnlButton.Controls.Add(Me.btnHelp)
            Me.pnlButton.Controls.Add(Me.btnPrevious)
            Me.pnlButton.Controls.Add(Me.btnNext)
            Me.pnlButton.Controls.Add(Me.btnCancel)
            Me.pnlButton.Controls.Add(Me.ThreeDLineBottom)
            resources.ApplyResources(Me.pnlButton, "pnlButton")
            Me.pnlButton.Name = "pnlButton"
            '
            'btnHelp
            '
            resources.ApplyResources(Me.btnHelp, "btnHelp")
            Me.btnHelp.Name = "btnHelp"
            '
            'btnPrevious
            '
            resources.ApplyResources(Me.btnPrevious, "btnPrevious")
            Me.btnPrevious.Name = "btnPrevious"
            '
            'btnNext
            '
            resources.ApplyResources(Me.btnNext, "btnNext")
            Me.btnNext.Name = "btnNext"
            '
            'btnCancel
            '
            resources.ApplyResources(Me.btnCancel, "btnCancel")
            Me.btnCancel.Name = "btnCancel"
            '
            'ThreeDLineBottom
            '
            Me.ThreeDLineBottom.BackColor = System.Drawing.SystemColors.Control
            resources.ApplyResources(Me.ThreeDLineBottom, "ThreeDLineBottom")
            Me.ThreeDLineBottom.Name = "ThreeDLineBottom"
            '
            'pnlHeader
            '
            Me.pnlHeader.BackColor = System.Drawing.SystemColors.Window
            Me.pnlHeader.Controls.Add(Me.pbBanner)
            Me.pnlHeader.Controls.Add(Me.ThreeDLineTop)
            Me.pnlHeader.Controls.Add(Me.lblSubHeaderCaption)
            Me.pnlHeader.Controls.Add(Me.lblHeaderCaption)
            resources.ApplyResources(Me.pnlHeader, "pnlHeader")
            Me.pnlHeader.Name = "pnlHeader"
            '
            'pbBanner
            '
            resources.ApplyResources(Me.pbBanner, "pbBanner")
            Me.pbBanner.Name = "pbBanner"
            Me.pbBanner.TabStop = False
            '
            'ThreeDLineTop
            '
            resources.ApplyResources(Me.ThreeDLineTop, "ThreeDLineTop")
            Me.ThreeDLineTop.Name = "ThreeDLineTop"
            '
            'lblSubHeaderCaption
            '
            resources.ApplyResources(Me.lblSubHeaderCaption, "lblSubHeaderCaption")
            Me.lblSubHeaderCaption.BackColor = System.Drawing.Color.Transparent
            Me.lblSubHeaderCaption.Name = "lblSubHeaderCaption"
            '
            'lblHeaderCaption
            '
            resources.ApplyResources(Me.lblHeaderCaption, "lblHeaderCaption")
            Me.lblHeaderCaption.BackColor = System.Drawing.Color.Transparent
            Me.lblHeaderCaption.Name = "lblHeaderCaption"
            '
            'pbMargin
            '
            Me.pbMargin.BackColor = System.Drawing.SystemColors.ActiveCaption
            resources.ApplyResources(Me.pbMargin, "pbMargin")
            Me.pbMargin.Name = "pbMargin"
            Me.pbMargin.TabStop = False
            '
            'Wizard
            '
            Me.Controls.Add(Me.pbMargin)
            Me.Controls.Add(Me.pnlButton)
            Me.Controls.Add(Me.pnlHeader)
            Me.Name = "Wizard"
            resources.ApplyResources(Me, "$this")
            Me.pnlButton.ResumeLayout(False)
            Me.pnlHeader.ResumeLayout(False)
            Me.pnlHeader.PerformLayout()
            CType(Me.pbBanner, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.pbMargin, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
