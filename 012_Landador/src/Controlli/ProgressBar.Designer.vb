Namespace Controlli

    Partial Class ProgressBar

#Region "Design"

        <DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.Name = ResourceStrings.sf(207395156)
            Me.Size = New Size(420, 20)
        End Sub

#End Region
#Region "Dispose"

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                'destroy the image
                If (Not mImage Is Nothing) Then mImage.Dispose() : mImageBW.Dispose()
                If (Not components Is Nothing) Then components.Dispose()
                If (Not mFont Is Nothing) Then mFont.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

#End Region
#Region "Design Variables"
        Private components As System.ComponentModel.IContainer

#End Region

    End Class

End Namespace
