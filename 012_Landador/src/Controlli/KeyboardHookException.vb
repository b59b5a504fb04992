' Defines a serializable exception type with the four usual constructors, each passing its
' arguments unchanged to Exception; the protected one rebuilds an instance from serialized data.
#Region " Imports "

Imports System.Runtime.Serialization

#End Region

Namespace Controlli
	''' <summary>
	''' KeyboardHookException thrown on errors.
	''' </summary>
	<Serializable(), DebuggerNonUserCode()> _
	Public Class KeyboardHookException

#Region " Constructors "

		Inherits Exception
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(ByVal message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(ByVal message As String, ByVal ex As Exception)
			MyBase.New(message, ex)
		End Sub
		Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			MyBase.New(info, context)
		End Sub

#End Region

	End Class
End Namespace
