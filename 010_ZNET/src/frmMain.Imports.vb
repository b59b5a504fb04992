#Region " Imports "

Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp

Imports NetUtility

Imports ZNET.Utility
Imports ZNET.Classi
#End Region


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli

End Class
