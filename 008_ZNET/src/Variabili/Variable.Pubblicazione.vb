' Holds a variable's publishing flags and network settings, with setters that keep the flags
' consistent. Clearing IsPlcINI clears IsMovicon, IsOPC and IsIsaGraf, while setting IsIsaGraf or
' IsMovicon sets IsPlcINI, and IsMovicon also sets IsOPC. Because setters change other flags, the
' order of assignments matters: setting IsIsaGraf True and then IsPlcINI False leaves both False,
' while the reverse order leaves both True. Among these members, only IsPlcINI, IsIsaGraf and
' IsInputIsaGraf take part in XML serialization.
Imports System.Xml.Serialization

Namespace Variabili
    ''' <summary>
    ''' Publishing flags of the older configurator's variables (PLC INI, IsaGraf, Movicon, OPC read group,
    ''' network address, flash, public), used by its pump-rotation and variable screens.
    ''' </summary>
    Partial Public Class Variable

        ''' <summary>
        ''' The OPC read group defaults to 1, and the other fields start at False or 0.
        ''' </summary>
        Dim mGruppoOPC As Integer = 1
        Dim mNetworkAddress As Integer
        Dim mIsPlcINI As Boolean
        Dim mIsMovicon As Boolean
        Dim mIsIsaGraf As Boolean
        Dim mIsInputIsaGraf As Boolean
        Dim mFlash As Boolean
        Dim mIsPublic As Boolean

        <XmlIgnore()> Public Property IsPublic() As Boolean
            Get
                Return mIsPublic
            End Get
            Set(ByVal Value As Boolean)
                mIsPublic = Value
            End Set
        End Property

        <XmlIgnore()> Public Property Flash() As Boolean
            Get
                Return mFlash
            End Get
            Set(ByVal Value As Boolean)
                mFlash = Value
            End Set
        End Property

        <XmlIgnore()> Public Property GruppoLetturaOPC() As Integer
            Get
                Return mGruppoOPC
            End Get
            Set(ByVal Value As Integer)
                mGruppoOPC = Value
            End Set
        End Property

        <XmlIgnore()> Public Property NetworkAddress() As Integer
            Get
                Return mNetworkAddress
            End Get
            Set(ByVal Value As Integer)
                mNetworkAddress = Value
            End Set
        End Property

        Public Property IsPlcINI() As Boolean
            Get
                Return mIsPlcINI
            End Get
            Set(ByVal Value As Boolean)
                ' Clearing is one-way: turning IsPlcINI back on does not restore the flags cleared
                ' here.
                If Not Value Then
                    mIsMovicon = False
                    mIsOPC = False
                    mIsIsaGraf = False
                End If
                mIsPlcINI = Value
            End Set
        End Property

        Public Property IsIsaGraf() As Boolean
            Get
                Return mIsIsaGraf
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    mIsPlcINI = True
                End If
                mIsIsaGraf = Value
            End Set
        End Property

        Public Property IsInputIsaGraf() As Boolean
            Get
                ' TipoRegistro 1 or 3 always reads as input whatever the stored flag, and the
                ' setter stores True for them. Assigning False with TipoRegistro 3 still gives
                ' True.
                If TipoRegistro = 1 Or TipoRegistro = 3 Then
                    Return True
                End If
                Return mIsInputIsaGraf
            End Get
            Set(ByVal Value As Boolean)
                If TipoRegistro = 1 Or TipoRegistro = 3 Then
                    mIsInputIsaGraf = True
                Else
                    mIsInputIsaGraf = Value
                End If
            End Set
        End Property

        <XmlIgnore()> Public Property IsMovicon() As Boolean
            Get
                Return mIsMovicon
            End Get
            Set(ByVal Value As Boolean)
                ' Setting False clears only this flag, and IsOPC and IsPlcINI keep their values.
                If Value Then
                    mIsOPC = True
                    mIsPlcINI = True
                End If
                mIsMovicon = Value
            End Set
        End Property

    End Class
End Namespace
