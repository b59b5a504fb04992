Namespace Controlli
    ''' <summary>
    ''' Renderer for the Navisight button bars of the main forms: it fills the bar's background with
    ''' one chosen colour (the forms pass the toolbar gradient colour, so the bar matches the toolbars).
    ''' </summary>
    Public Class NavisightRender
        Inherits Divelements.Navisight.Rendering.WindowsXPRenderer

#Region " Campi "
        Private mBackgroundColor As Color = Color.Empty
#End Region

#Region " Proprietà "
        ''' <summary>Background colour of the bar; Color.Empty keeps the colour scheme's.</summary>
        Public Property BackgroundColor() As Color
            Get
                Return mBackgroundColor
            End Get
            Set(ByVal value As Color)
                mBackgroundColor = value
            End Set
        End Property
#End Region

#Region " Disegno "
        ''' <summary>Fills the bar with BackgroundColor, or with the scheme's colour when none is set.</summary>
        Public Overrides Sub DrawBackground(ByVal g As Graphics, ByVal bounds As Rectangle)
            If mBackgroundColor.IsEmpty Then
                MyBase.DrawBackground(g, bounds)
            Else
                Using b As New SolidBrush(mBackgroundColor)
                    g.FillRectangle(b, bounds)
                End Using
            End If
        End Sub
#End Region
    End Class
End Namespace
