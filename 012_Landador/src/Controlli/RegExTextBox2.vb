Imports System.ComponentModel
Imports Landador.Utility


Namespace Controlli
''' <summary>
''' TextBox che gestisce le Regular Expressions
''' </summary>
Public Class RegExTextBox2
    Inherits TextBox
    ' Members
    Protected mErrorMessage As String = ResourceStrings.sf(207409044)
    ''' <summary>
    ''' Patterns.null means no predefined type is selected; a custom Pattern also resets the type to
    ''' this value.
    ''' </summary>
    Dim mExpression_Flag As RegularExpressions.RegExp.Patterns = RegularExpressions.RegExp.Patterns.null
    Dim mErrorMsg_Flag As RegularExpressions.RegExp.Patterns = RegularExpressions.RegExp.Patterns.null
    Protected mPattern As String = String.Empty
    Protected mEspressioneValidazione As Text.RegularExpressions.Regex
    Protected mErrorBackColor As Color = Color.LemonChiffon
    Protected mErrorForeColor As Color = Color.Red
    Protected mMinValue As String = String.Empty
    Protected mMaxValue As String = String.Empty
    Private mOriginalBackColor As Color
    Private mOriginalForeColor As Color
    Private m_ZeroOrOne As Boolean = False

    <Localizable(False), _
    DefaultValue(""), _
    Category("RegEx"), _
    Description("Valore Minimo: considerato solo per i valori numerici")> _
    Public Property MinValue() As String
        Get
            Return Me.mMinValue
        End Get
        Set(ByVal value As String)
            Me.mMinValue = value
            Me.prFormatControl()
        End Set
    End Property

    <Localizable(False), _
    DefaultValue(""), _
    Category("RegEx"), _
    Description("Valore Massimo: considerato solo per i valori numerici")> _
    Public Property MaxValue() As String
        Get
            Return Me.mMaxValue
        End Get
        Set(ByVal value As String)
            Me.mMaxValue = value
            Me.prFormatControl()
        End Set
    End Property

    ''' <summary>
    ''' Ottiene o imposta il tipo dell'espressione
    ''' </summary>
    <Localizable(False), _
    Category("RegEx"), _
    Description("Tipo dell'espressione regolare"), _
    RefreshProperties(RefreshProperties.All)> _
    Public Property RegExType() As RegularExpressions.RegExp.Patterns
        Get
            Return mExpression_Flag
        End Get
        Set(ByVal Value As RegularExpressions.RegExp.Patterns)
            mExpression_Flag = Value
            If (mExpression_Flag <> RegularExpressions.RegExp.Patterns.null) Then
                ' The built pattern depends on ZeroOrOne and MaxLength, so those setters rebuild
                ' it as well. Setting null keeps the previous pattern and regex, and IsValid goes
                ' on checking against them.
                mPattern = RegularExpressions.RegExp.GetPattern(mExpression_Flag, True, True, Me.m_ZeroOrOne, Me.MaxLength)
                mEspressioneValidazione = New Text.RegularExpressions.Regex(mPattern)
            End If
            prFormatControl()
        End Set
    End Property

    ''' <summary>
    ''' Ottiene o imposta il tipo del messaggio di errore
    ''' </summary>
    <Localizable(False), _
    Category("RegEx"), _
    Description("Messaggio dell'espressione regolare"), _
    RefreshProperties(RefreshProperties.All)> _
    Public Property RegExMsgType() As RegularExpressions.RegExp.Patterns
        Get
            Return mErrorMsg_Flag
        End Get
        Set(ByVal Value As RegularExpressions.RegExp.Patterns)
            mErrorMsg_Flag = Value
            ' The message type is recorded here, and GetErrorMessage builds the text from it when
            ' ErrorMessage still equals this resource string.
            If (mErrorMsg_Flag <> RegularExpressions.RegExp.Patterns.null) Then mErrorMessage = ResourceStrings.sf(207409044)
        End Set
    End Property

    ''' <summary>
    ''' Colore di sfondo che viene utilizzato quando il testo del TextBox non è valido
    ''' </summary>
    <Category("RegEx"), _
    DefaultValue(GetType(Color), "LemonChiffon"), _
    Localizable(False), _
    Description("Back Color in caso di errore")> _
    Public Property ErrorBackColor() As Color
        Get
            Return mErrorBackColor
        End Get
        Set(ByVal Value As Color)
            mErrorBackColor = Value
            prFormatControl()
        End Set
    End Property

    ''' <summary>
    ''' Colore di caratteri che viene utilizzato quando il testo del TextBox non è valido
    ''' </summary>
    <Localizable(False), _
    Category("RegEx"), _
    DefaultValue(GetType(Color), "Red"), _
    Description("Fore Color in caso di errore")> _
    Public Property ErrorForeColor() As Color
        Get
            Return mErrorForeColor
        End Get
        Set(ByVal Value As Color)
            mErrorForeColor = Value
            prFormatControl()
        End Set
    End Property

    ''' <summary>
    ''' Indica se l'espressione è valida
    ''' </summary>
    <Category("RegEx"), _
    Description("Ritorna se il testo del TextBox è valido")> _
    Public ReadOnly Property IsValid() As Boolean
        Get
            ' With no regex built yet, every text counts as valid, so prFormatControl shows the
            ' original colours.
            If Not (mEspressioneValidazione Is Nothing) Then
                Select Case RegExType
                    Case RegularExpressions.RegExp.Patterns.money
                        ' Money, integer and numeric text must pass the regex first and then lie
                        ' within MinValue..MaxValue inclusive. An empty bound sets no limit (as in
                        ' GetErrorMessage); an unparsable one makes Parse throw, and the catch
                        ' reports the text as invalid.
                        If (mEspressioneValidazione.IsMatch(Me.Text)) Then
                            Try
                                'Controllo MinValue
                                Dim v As Double
                                ' Double.Parse without a provider uses the current culture, so a
                                ' neutral UI culture falls back to it. Otherwise text and bounds
                                ' are all parsed with the UI culture's separators.
                                If System.Globalization.CultureInfo.CurrentUICulture.IsNeutralCulture Then
                                    v = Double.Parse(Me.Text)
                                    If Me.mMinValue <> String.Empty AndAlso v < Double.Parse(Me.mMinValue) Then
                                        Return False
                                    End If
                                    'Controllo MaxValue
                                    If Me.mMaxValue <> String.Empty AndAlso v > Double.Parse(Me.mMaxValue) Then
                                        Return False
                                    End If
                                Else
                                    v = Double.Parse(Me.Text, System.Globalization.CultureInfo.CurrentUICulture)
                                    If Me.mMinValue <> String.Empty AndAlso v < Double.Parse(Me.mMinValue, System.Globalization.CultureInfo.CurrentUICulture) Then
                                        Return False
                                    End If
                                    'Controllo MaxValue
                                    If Me.mMaxValue <> String.Empty AndAlso v > Double.Parse(Me.mMaxValue, System.Globalization.CultureInfo.CurrentUICulture) Then
                                        Return False
                                    End If
                                End If
                                Return True
                            Catch ex As Exception
                                Return False
                            End Try
                        Else
                            Return False
                        End If

                    Case RegularExpressions.RegExp.Patterns.integer
                        If (mEspressioneValidazione.IsMatch(Me.Text)) Then
                            ' The pattern takes an empty text only when ZeroOrOne allows it.
                            If Me.Text.Length = 0 Then Return True
                            Try
                                'Controllo MinValue
                                Dim v As Integer = Integer.Parse(Me.Text)
                                If Me.mMinValue <> String.Empty AndAlso v < Integer.Parse(Me.mMinValue) Then
                                    Return False
                                End If
                                'Controllo MaxValue
                                If Me.mMaxValue <> String.Empty AndAlso v > Integer.Parse(Me.mMaxValue) Then
                                    Return False
                                End If
                                Return True
                            Catch ex As Exception
                                Return False
                            End Try
                        Else
                            Return False
                        End If

                    Case RegularExpressions.RegExp.Patterns.numeric
                        If (mEspressioneValidazione.IsMatch(Me.Text)) Then
                            Try
                                'Controllo MinValue
                                Dim v As UInt32 = UInt32.Parse(Me.Text)
                                If Me.mMinValue <> String.Empty AndAlso v < UInt32.Parse(Me.mMinValue) Then
                                    Return False
                                End If
                                'Controllo MaxValue
                                If Me.mMaxValue <> String.Empty AndAlso v > UInt32.Parse(Me.mMaxValue) Then
                                    Return False
                                End If
                                Return True
                            Catch ex As Exception
                                Return False
                            End Try
                        Else
                            Return False
                        End If

                    Case Else
                        ' Any other type is checked only against the regex, with no range check.
                        Return mEspressioneValidazione.IsMatch(Me.Text)
                End Select
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Ottiene o imposta il Pattern (elemento chiave dell'espressione)
    ''' </summary>
    <Category("RegEx"), _
    Description("Pattern dell'Espressione Regolare"), _
    Localizable(False), _
    RefreshProperties(RefreshProperties.All)> _
    Public Property Pattern() As String
        Get
            Return mPattern
        End Get
        Set(ByVal Value As String)
            ' The Regex constructor throws on a malformed pattern before any field changes, so a
            ' rejected pattern leaves the previous state intact.
            mEspressioneValidazione = New Text.RegularExpressions.Regex(Value)
            mPattern = Value
            ' Clearing the type stops MaxLength from rebuilding the pattern over this custom one.
            mExpression_Flag = RegularExpressions.RegExp.Patterns.null
            prFormatControl()
        End Set
    End Property

    ''' <summary>
    ''' Ottiene o imposta il pattern contiene la zero o un
    ''' </summary>
    <Description("Permette la stringa vuota."), _
    Category("RegEx"), _
    Localizable(False), _
    DefaultValue(False), _
    RefreshProperties(RefreshProperties.All)> _
    Public Property ZeroOrOne() As Boolean
        Get
            Return Me.m_ZeroOrOne
        End Get
        Set(ByVal Value As Boolean)

            Me.m_ZeroOrOne = Value
            ' For a predefined type the pattern is rebuilt from the type and MaxLength so the new
            ' setting takes effect at once; a custom pattern is kept and only the empty text is added.
            If Me.mExpression_Flag <> RegularExpressions.RegExp.Patterns.null Then
                Me.mPattern = RegularExpressions.RegExp.GetPattern(Me.mExpression_Flag, True, True, Me.m_ZeroOrOne, Me.MaxLength)
                Me.mEspressioneValidazione = New Text.RegularExpressions.Regex(Me.mPattern)
            ElseIf Me.mPattern <> String.Empty Then
                Me.mEspressioneValidazione = New Text.RegularExpressions.Regex(If(Me.m_ZeroOrOne, "^$|", String.Empty) & Me.mPattern)
            End If
            prFormatControl()
        End Set
    End Property

    ''' <summary>
    ''' Formatta il controllo
    ''' </summary>
    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        ' Colours are refreshed on validation as well as on every text change.
        prFormatControl()
        MyBase.OnValidated(e)
    End Sub

    ''' <summary>
    ''' Formatta il controllo
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        ' Colouring comes before the base call, so TextChanged handlers already see the colours
        ' that match IsValid.
        prFormatControl()
        MyBase.OnTextChanged(e)
    End Sub

    Private Sub prFormatControl()
        ' In the designer the colours are left as set, so error colours are never shown or stored
        ' as property values.
        If Me.DesignMode Then Return
        If Not IsValid Then
            ' Writing through MyBase bypasses the BackColor and ForeColor overrides, so the
            ' remembered original colours survive and can be restored.
            MyBase.BackColor = mErrorBackColor
            MyBase.ForeColor = mErrorForeColor
        Else
            MyBase.BackColor = mOriginalBackColor
            MyBase.ForeColor = mOriginalForeColor
        End If
    End Sub

    ''' <summary>
    ''' Messaggio di errore che deve essere visualizzato quando il testo non è Valido
    ''' </summary>
    ''' <returns>
    ''' Messaggio dell'errore quando il testo non è valido
    ''' </returns>
    ''' <remarks>
    ''' Il metodo GetErrorMessage compone una stringa più completa nella quale vengono 
    ''' aggiunte, se necessario, delle informazioni aggiuntive.
    ''' Per ottenere il messaggio di errore completo richiamare il metodo GetErrorMessage
    ''' </remarks>
    <Category("RegEx"), _
    Localizable(True), _
    Description("Messaggio di Errore quando il testo non è valido"), _
    RefreshProperties(RefreshProperties.All), _
    DefaultValue("Default")> _
    Public Property ErrorMessage() As String
        Get
            Return mErrorMessage
        End Get
        Set(ByVal Value As String)
            ' Assigning this resource string ties the message type to the current RegExType. Any
            ' other text becomes a custom message and clears the message type.
            If Value = ResourceStrings.sf(207409044) Then
                'Assegno flag tipo messaggio
                mErrorMsg_Flag = mExpression_Flag
                mErrorMessage = Value
            Else
                mErrorMsg_Flag = RegularExpressions.RegExp.Patterns.null
                mErrorMessage = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ritorna il messaggio di errore da utilizzare quando il testo non è valido
    ''' </summary>
    ''' <returns>Il messaggio di errore</returns>
    ''' <remarks>
    ''' Se il messaggio di errore non è configurato restituisce il messaggio
    ''' di default associato al controllo
    ''' </remarks>
    Public Function GetErrorMessage() As String
        Return GetErrorMessage(String.Empty)
    End Function

    ''' <summary>
    ''' Ritorna il messaggio di errore da utilizzare quando il testo non è valido
    ''' </summary>
    ''' <returns>Il messaggio di errore</returns>
    ''' <remarks>
    ''' Il messaggio di errore che viene restituito è ottenuto in base
    ''' alle seguenti regole (in ordine decrescente di priorità):
    ''' 1) il messaggio resituito dalla GetErrorMessage(msg) se msg <> String.Empty
    ''' 2) personalizzazione del messaggio di errore ErrorMessage
    ''' 3) messaggio di default associato al controllo
    ''' </remarks>
    Public Function GetErrorMessage(ByVal msg As String) As String
        ' This local hides the property of the same name, so the property is read below as
        ' Me.ErrorMessage.
        Dim ErrorMessage As String = String.Empty

        If msg = String.Empty Then
            If Me.ErrorMessage = ResourceStrings.sf(207409044) Then
                ' Priority is the msg argument, then a custom ErrorMessage, then the text for the
                ' message type. The maxlenght type is built from MaxLength; every other type is
                ' looked up by the enum name.
                If mErrorMsg_Flag = RegularExpressions.RegExp.Patterns.maxlenght Then
                    ErrorMessage = GetMessage(Me.MaxLength)
                Else
                    ErrorMessage = GetMessage().GetString(mErrorMsg_Flag.ToString())
                End If
            Else
                ErrorMessage = Me.ErrorMessage
            End If
        Else
            ErrorMessage = msg
        End If

        'Impostazione valori Minimo e Massimo se
        '1 non sono stringhe vuote
        '2 il tipo RegEx è NUMERICO
        If Me.mExpression_Flag = RegularExpressions.RegExp.Patterns.integer OrElse Me.mExpression_Flag = RegularExpressions.RegExp.Patterns.money Then
            If Me.mMinValue <> String.Empty AndAlso _
                Me.mMaxValue <> String.Empty Then
                ErrorMessage += String.Format(ResourceStrings.sf(207409034), Me.mMinValue, Me.mMaxValue)
            End If
        End If

        Return ErrorMessage
    End Function

    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Value
            ' Remembered so that prFormatControl can restore this colour once the text becomes
            ' valid again.
            Me.mOriginalBackColor = Value
        End Set
    End Property

    Public Overrides Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            MyBase.ForeColor = Value
            Me.mOriginalForeColor = Value
        End Set
    End Property

    Public Overrides Property MaxLength() As Integer
        Get
            Return MyBase.MaxLength
        End Get
        Set(ByVal Value As Integer)
            MyBase.MaxLength = Value
            ' Only predefined types are rebuilt, because a custom Pattern has the type cleared and
            ' is kept as written.
            If Me.mExpression_Flag <> RegularExpressions.RegExp.Patterns.null Then
                Me.mPattern = RegularExpressions.RegExp.GetPattern(Me.mExpression_Flag, True, True, Me.m_ZeroOrOne, Me.MaxLength)
                Me.mEspressioneValidazione = New Text.RegularExpressions.Regex(Me.mPattern)
            End If
            prFormatControl()
        End Set
    End Property

End Class
End Namespace
