Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design

Namespace Controlli.Design

    ''' <summary>Designer dei controlli disegnati dalla libreria (ProgressBar, InfiniteProgress).</summary>
    Public Class McDesigner
        Inherits ControlDesigner
    End Class

    ''' <summary>
    ''' Designer di un controllo con il pannello delle azioni T (un DesignerActionList con un
    ''' costruttore che riceve il componente).
    ''' </summary>
    Public Class McControlDesigner(Of T As DesignerActionList)
        Inherits ControlDesigner

        Private mAzioni As DesignerActionListCollection

        Public Overrides ReadOnly Property ActionLists() As DesignerActionListCollection
            Get
                If mAzioni Is Nothing Then
                    mAzioni = New DesignerActionListCollection()
                    mAzioni.Add(DirectCast(Activator.CreateInstance(GetType(T), Me.Component), DesignerActionList))
                End If
                Return mAzioni
            End Get
        End Property
    End Class

    ''' <summary>Azioni di progettazione di LabelEx.</summary>
    Public Class McDesignerActionList
        Inherits DesignerActionList

        Public Sub New(ByVal component As IComponent)
            MyBase.New(component)
        End Sub
    End Class

    ''' <summary>Designer di PanelEx: un contenitore, con il pannello delle azioni T.</summary>
    Public Class PanelExDesigner(Of T As DesignerActionList)
        Inherits ParentControlDesigner

        Private mAzioni As DesignerActionListCollection

        Public Overrides ReadOnly Property ActionLists() As DesignerActionListCollection
            Get
                If mAzioni Is Nothing Then
                    mAzioni = New DesignerActionListCollection()
                    mAzioni.Add(DirectCast(Activator.CreateInstance(GetType(T), Me.Component), DesignerActionList))
                End If
                Return mAzioni
            End Get
        End Property
    End Class

    ''' <summary>Azioni di progettazione di PanelEx.</summary>
    Public Class PanelExDesignerActionList
        Inherits DesignerActionList

        Public Sub New(ByVal component As IComponent)
            MyBase.New(component)
        End Sub
    End Class

    ''' <summary>Designer di Wizard: un contenitore delle pagine.</summary>
    Public Class WizardTemplateDesigner
        Inherits ParentControlDesigner
    End Class

End Namespace
