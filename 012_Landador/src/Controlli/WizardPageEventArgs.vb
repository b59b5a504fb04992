' Carries one WizardPage, fixed at construction and exposed read-only, as the payload of an event
' about that page.
Option Explicit On
Option Strict On

Namespace Controlli
      
      Public Class WizardPageEventArgs
            Inherits EventArgs

            Private mWizardPage As WizardPage
            Public Sub New(ByVal wizardPage As WizardPage)
                  mWizardPage = wizardPage
            End Sub
            Public ReadOnly Property WizardPage() As Landador.Controlli.WizardPage
                  Get
                        Return mWizardPage
                  End Get
            End Property
            
      End Class
      
End Namespace
