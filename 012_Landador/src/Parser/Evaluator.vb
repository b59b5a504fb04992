Imports System.Globalization
Imports System.Reflection

Namespace Parser

    ''' <summary>
    ''' Restituisce il valore della variabile di nome name, o Nothing se la variabile non esiste (o
    ''' non ha un valore valido).
    ''' </summary>
    Public Delegate Function VariableResolver(ByVal name As String) As Object

    ''' <summary>
    ''' Errore di sintassi o di valutazione di un'espressione.
    ''' </summary>
    Public Class ParserException
        Inherits Exception

        ''' <summary>
        ''' The message is what IsValid stores in ErrorString and what callers of EvalDouble
        ''' receive.
        ''' </summary>
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>
    ''' Valuta espressioni dei canali calcolati, ad esempio "50 * sin(x + 0.39) + 50" oppure
    ''' "Bit(Stato, 3) AND NOT Allarme".
    ''' </summary>
    ''' <remarks>
    ''' Operatori, dal legame più debole: OR, XOR, AND, NOT, confronti (= &lt;&gt; &lt; &gt; &lt;=
    ''' &gt;=), + -, * / MOD, segno, ^. I numeri usano il punto decimale; le stringhe stanno tra
    ''' virgolette doppie. Gli identificatori sono variabili (risolte dal VariableResolver) o, se
    ''' seguiti da una parentesi, funzioni: i metodi pubblici degli oggetti passati ad AddFunctions,
    ''' senza distinzione di maiuscole. Un valore logico vale 1 o 0 nei calcoli.
    ''' </remarks>
    Public Class Evaluator

#Region " Campi "

        ''' <summary>
        ''' May be Nothing. In that case controlla reports every variable as unknown and valuta
        ''' reports it as without value.
        ''' </summary>
        Private ReadOnly mResolver As VariableResolver
        ''' <summary>
        ''' Maps a name, ignoring case, to the (instance, method) pairs registered under it. Several
        ''' pairs under one name act as overloads told apart only by argument count, and
        ''' trovaFunzione takes the first one added that fits.
        ''' </summary>
        Private ReadOnly mFunzioni As New Dictionary(Of String, List(Of KeyValuePair(Of Object, MethodInfo)))(StringComparer.OrdinalIgnoreCase)
        ''' <summary>
        ''' Written only by IsValid; EvalDouble leaves it untouched.
        ''' </summary>
        Private mErrorString As String = String.Empty

#End Region

#Region " Costruttore "

        Public Sub New(ByVal resolver As VariableResolver)
            mResolver = resolver
        End Sub

#End Region

#Region " Proprietà "

        ''' <summary>
        ''' Descrizione dell'errore trovato dall'ultimo IsValid (vuota se l'espressione è valida).
        ''' </summary>
        Public ReadOnly Property ErrorString() As String
            Get
                Return mErrorString
            End Get
        End Property

#End Region

#Region " Metodi pubblici "

        ''' <summary>
        ''' Rende disponibili come funzioni i metodi pubblici d'istanza dell'oggetto.
        ''' </summary>
        Public Sub AddFunctions(ByVal functions As Object)
            ' DeclaredOnly leaves out inherited members such as ToString or GetHashCode.
            ' IsSpecialName drops property accessors and operators, and Subs are skipped because a
            ' function must yield a value.
            For Each mi As MethodInfo In functions.GetType().GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                If mi.IsSpecialName OrElse mi.ReturnType Is GetType(Void) Then Continue For
                Dim lista As List(Of KeyValuePair(Of Object, MethodInfo)) = Nothing
                If Not mFunzioni.TryGetValue(mi.Name, lista) Then
                    lista = New List(Of KeyValuePair(Of Object, MethodInfo))
                    mFunzioni.Add(mi.Name, lista)
                End If
                ' Registering the same object twice adds duplicate pairs; lookups still find the
                ' first one.
                lista.Add(New KeyValuePair(Of Object, MethodInfo)(functions, mi))
            Next
        End Sub

        ''' <summary>
        ''' Controlla sintassi, variabili e funzioni senza calcolare. In caso di errore ErrorString
        ''' ne riporta la descrizione.
        ''' </summary>
        Public Function IsValid(ByVal expression As String) As Boolean
            Try
                ' Validation builds the same tree EvalDouble would, then walks it without
                ' computing anything.
                Dim radice As Nodo = New Analizzatore(expression).Analizza()
                ' controlla calls the resolver for each variable, so a variable that has no value
                ' at validation time is reported as unknown.
                controlla(radice)
                mErrorString = String.Empty
                Return True
            Catch ex As ParserException
                mErrorString = ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Valuta l'espressione. Solleva ParserException per un errore di sintassi, una variabile
        ''' senza valore o una funzione sconosciuta.
        ''' </summary>
        Public Function EvalDouble(ByVal expression As String) As Double
            ' The expression is parsed again on every call. The result goes through aDouble, so "2
            ' > 1" returns 1.0, and a string result must be numeric text such as "3.5".
            Return aDouble(valuta(New Analizzatore(expression).Analizza()))
        End Function

#End Region

#Region " Albero "

        Private Enum TipoNodo
            Numero
            Testo
            Variabile
            Funzione
            Unario
            Binario
        End Enum

        ''' <summary>
        ''' Valore is used by Numero and Testo, Nome by Variabile and Funzione, and Operatore by
        ''' Unario and Binario. Figli holds the operands, or a function's arguments in order.
        ''' </summary>
        Private Class Nodo
            Public Tipo As TipoNodo
            Public Valore As Object
            Public Nome As String
            Public Operatore As String
            Public Figli As New List(Of Nodo)
        End Class

#End Region

#Region " Analisi sintattica "

        ''' <summary>
        ''' Analizzatore a discesa ricorsiva: un metodo per livello di precedenza.
        ''' </summary>
        Private Class Analizzatore

            Private ReadOnly mTesto As String
            ''' <summary>
            ''' Always points just past the current token, so the positions in error messages fall
            ''' after the offending symbol.
            ''' </summary>
            Private mPos As Integer
            Private mToken As String
            Private mTipoToken As Char   ' N numero, S stringa, I identificatore, O operatore, E fine

            Public Sub New(ByVal testo As String)
                If testo Is Nothing Then testo = String.Empty
                mTesto = testo
                ' Reads the first token up front; every parse method expects mToken and mTipoToken
                ' to already hold the current symbol.
                avanza()
            End Sub

            Public Function Analizza() As Nodo
                ' Covers empty, Nothing and whitespace-only text.
                If mTipoToken = "E"c Then Throw New ParserException("Espressione vuota")
                Dim n As Nodo = orExpr()
                ' Leftover input after a complete expression is an error. For "1 2", the parser
                ' stops after 1 and reports '2' at position 3.
                If mTipoToken <> "E"c Then Throw New ParserException("Simbolo inatteso '" & mToken & "' in posizione " & mPos)
                Return n
            End Function

            ''' <summary>
            ''' Matches the current token against the given names ignoring case, and returns the
            ''' name in upper case without consuming it. Quoted strings never match, so "OR" in
            ''' quotes stays text. Identifiers do match, so a variable called "and" or "mod" is read
            ''' as an operator.
            ''' </summary>
            Private Function parola(ByVal ParamArray nomi As String()) As String
                If mTipoToken = "I"c OrElse mTipoToken = "O"c Then
                    For Each nome As String In nomi
                        If String.Equals(mToken, nome, StringComparison.OrdinalIgnoreCase) Then Return nome.ToUpperInvariant()
                    Next
                End If
                Return Nothing
            End Function

            Private Function binario(ByVal op As String, ByVal a As Nodo, ByVal b As Nodo) As Nodo
                Dim n As New Nodo With {.Tipo = TipoNodo.Binario, .Operatore = op}
                n.Figli.Add(a)
                n.Figli.Add(b)
                Return n
            End Function

            ''' <summary>
            ''' Each binary level loops, which makes its operators left-associative: "a OR b OR c"
            ''' becomes (a OR b) OR c. The nesting of calls gives OR the weakest binding, then XOR,
            ''' then AND.
            ''' </summary>
            Private Function orExpr() As Nodo
                Dim n As Nodo = xorExpr()
                Do While parola("OR") IsNot Nothing
                    avanza()
                    n = binario("OR", n, xorExpr())
                Loop
                Return n
            End Function

            Private Function xorExpr() As Nodo
                Dim n As Nodo = andExpr()
                Do While parola("XOR") IsNot Nothing
                    avanza()
                    n = binario("XOR", n, andExpr())
                Loop
                Return n
            End Function

            Private Function andExpr() As Nodo
                Dim n As Nodo = notExpr()
                Do While parola("AND") IsNot Nothing
                    avanza()
                    n = binario("AND", n, notExpr())
                Loop
                Return n
            End Function

            ''' <summary>
            ''' NOT sits above the comparisons, so "NOT a = b" means NOT (a = b). Repeated NOTs nest
            ''' through recursion.
            ''' </summary>
            Private Function notExpr() As Nodo
                If parola("NOT") IsNot Nothing Then
                    avanza()
                    Dim n As New Nodo With {.Tipo = TipoNodo.Unario, .Operatore = "NOT"}
                    n.Figli.Add(notExpr())
                    Return n
                End If
                Return confronto()
            End Function

            ''' <summary>
            ''' Only one comparison is allowed. In "1 &lt; 2 &lt; 3", the second '&lt;' is left over
            ''' and Analizza raises "Simbolo inatteso".
            ''' </summary>
            Private Function confronto() As Nodo
                Dim n As Nodo = somma()
                Dim op As String = parola("=", "<>", "<", ">", "<=", ">=")
                If op IsNot Nothing Then
                    avanza()
                    n = binario(op, n, somma())
                End If
                Return n
            End Function

            ''' <summary>
            ''' Example: "10 - 3 - 2" is built as (10 - 3) - 2 and gives 5.
            ''' </summary>
            Private Function somma() As Nodo
                Dim n As Nodo = prodotto()
                Dim op As String = parola("+", "-")
                Do While op IsNot Nothing
                    avanza()
                    n = binario(op, n, prodotto())
                    op = parola("+", "-")
                Loop
                Return n
            End Function

            Private Function prodotto() As Nodo
                Dim n As Nodo = segno()
                ' MOD is read as an identifier token; parola accepts identifiers, so "7 mod 2"
                ' works as well.
                Dim op As String = parola("*", "/", "MOD")
                Do While op IsNot Nothing
                    avanza()
                    n = binario(op, n, segno())
                    op = parola("*", "/", "MOD")
                Loop
                Return n
            End Function

            ''' <summary>
            ''' Sign binds looser than '^': "-2^2" is -(2^2) = -4.
            ''' </summary>
            Private Function segno() As Nodo
                Dim op As String = parola("+", "-")
                If op IsNot Nothing Then
                    avanza()
                    Dim n As New Nodo With {.Tipo = TipoNodo.Unario, .Operatore = op}
                    n.Figli.Add(segno())
                    Return n
                End If
                Return potenza()
            End Function

            Private Function potenza() As Nodo
                Dim n As Nodo = primario()
                ' The exponent is parsed with segno, so a signed exponent is allowed: "2^-1" gives
                ' 0.5.
                If parola("^") IsNot Nothing Then
                    avanza()
                    ' Right associative: 2^3^2 = 2^(3^2).
                    n = binario("^", n, segno())
                End If
                Return n
            End Function

            Private Function primario() As Nodo
                Dim n As Nodo
                Select Case mTipoToken
                    Case "N"c
                        ' Cannot fail here, because avanza already checked the same text with
                        ' TryParse.
                        n = New Nodo With {.Tipo = TipoNodo.Numero, .Valore = Double.Parse(mToken, NumberStyles.Float, CultureInfo.InvariantCulture)}
                        avanza()
                    Case "S"c
                        n = New Nodo With {.Tipo = TipoNodo.Testo, .Valore = mToken}
                        avanza()
                    Case "I"c
                        Dim nome As String = mToken
                        avanza()
                        ' An identifier followed directly by '(' is a function call. "f()" gets no
                        ' arguments, and each argument is a full expression separated by commas.
                        If mTipoToken = "O"c AndAlso mToken = "(" Then
                            n = New Nodo With {.Tipo = TipoNodo.Funzione, .Nome = nome}
                            avanza()
                            If Not (mTipoToken = "O"c AndAlso mToken = ")") Then
                                n.Figli.Add(orExpr())
                                Do While mTipoToken = "O"c AndAlso mToken = ","
                                    avanza()
                                    n.Figli.Add(orExpr())
                                Loop
                            End If
                            ' An unclosed call such as "f(1, 2" raises "Atteso ')'".
                            attendi(")")
                        ElseIf String.Equals(nome, "TRUE", StringComparison.OrdinalIgnoreCase) Then
                            n = New Nodo With {.Tipo = TipoNodo.Numero, .Valore = 1.0}
                        ElseIf String.Equals(nome, "FALSE", StringComparison.OrdinalIgnoreCase) Then
                            n = New Nodo With {.Tipo = TipoNodo.Numero, .Valore = 0.0}
                        Else
                            ' Only the name is stored; the resolver is asked for the value in
                            ' controlla and again in valuta.
                            n = New Nodo With {.Tipo = TipoNodo.Variabile, .Nome = nome}
                        End If
                    Case "O"c
                        If mToken = "(" Then
                            avanza()
                            n = orExpr()
                            attendi(")")
                        Else
                            ' Any other operator where a value is expected, such as the '*' in
                            ' "*3", is rejected here.
                            Throw New ParserException("Simbolo inatteso '" & mToken & "' in posizione " & mPos)
                        End If
                    Case Else
                        ' Reached at end of input, as in "1 +", where the right operand is
                        ' missing.
                        Throw New ParserException("Espressione incompleta")
                End Select
                Return n
            End Function

            Private Sub attendi(ByVal simbolo As String)
                If Not (mTipoToken = "O"c AndAlso mToken = simbolo) Then
                    Throw New ParserException("Atteso '" & simbolo & "' in posizione " & mPos)
                End If
                avanza()
            End Sub

            ''' <summary>
            ''' Legge il simbolo successivo in mToken/mTipoToken.
            ''' </summary>
            Private Sub avanza()
                Do While mPos < mTesto.Length AndAlso Char.IsWhiteSpace(mTesto(mPos))
                    mPos += 1
                Loop
                If mPos >= mTesto.Length Then
                    mToken = String.Empty
                    mTipoToken = "E"c
                    Return
                End If
                Dim c As Char = mTesto(mPos)
                Dim inizio As Integer = mPos
                ' A number starts with a digit, or with '.' followed by a digit, as in ".5". The
                ' loop accepts any number of dots, so "1.2.3" is read as one token and rejected at
                ' the TryParse.
                If Char.IsDigit(c) OrElse (c = "."c AndAlso mPos + 1 < mTesto.Length AndAlso Char.IsDigit(mTesto(mPos + 1))) Then
                    Do While mPos < mTesto.Length AndAlso (Char.IsDigit(mTesto(mPos)) OrElse mTesto(mPos) = "."c)
                        mPos += 1
                    Loop
                    ' Exponent, e.g. 1.5E-3.
                    If mPos < mTesto.Length AndAlso (mTesto(mPos) = "E"c OrElse mTesto(mPos) = "e"c) Then
                        ' The exponent is taken only if digits follow the optional sign. In "2e",
                        ' the 'e' becomes the next token and ends up reported as an unexpected
                        ' symbol.
                        Dim p As Integer = mPos + 1
                        If p < mTesto.Length AndAlso (mTesto(p) = "+"c OrElse mTesto(p) = "-"c) Then p += 1
                        If p < mTesto.Length AndAlso Char.IsDigit(mTesto(p)) Then
                            mPos = p
                            Do While mPos < mTesto.Length AndAlso Char.IsDigit(mTesto(mPos))
                                mPos += 1
                            Loop
                        End If
                    End If
                    mToken = mTesto.Substring(inizio, mPos - inizio)
                    Dim d As Double
                    ' InvariantCulture keeps '.' as the decimal separator whatever the system
                    ' locale is.
                    If Not Double.TryParse(mToken, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
                        Throw New ParserException("Numero non valido '" & mToken & "'")
                    End If
                    mTipoToken = "N"c
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    ' Dots are allowed after the first character, so "Modulo1.Temp" reaches the
                    ' resolver as one name.
                    Do While mPos < mTesto.Length AndAlso (Char.IsLetterOrDigit(mTesto(mPos)) OrElse mTesto(mPos) = "_"c OrElse mTesto(mPos) = "."c)
                        mPos += 1
                    Loop
                    mToken = mTesto.Substring(inizio, mPos - inizio)
                    mTipoToken = "I"c
                ElseIf c = """"c Then
                    ' Reads up to the closing quote. A doubled quote gives one quote, so the text
                    ' "a""b" becomes a"b.
                    Dim sb As New System.Text.StringBuilder
                    mPos += 1
                    Do
                        If mPos >= mTesto.Length Then Throw New ParserException("Stringa non chiusa")
                        If mTesto(mPos) = """"c Then
                            ' A doubled quote stands for one quote inside the string.
                            If mPos + 1 < mTesto.Length AndAlso mTesto(mPos + 1) = """"c Then
                                sb.Append(""""c)
                                mPos += 2
                                Continue Do
                            End If
                            mPos += 1
                            Exit Do
                        End If
                        sb.Append(mTesto(mPos))
                        mPos += 1
                    Loop
                    mToken = sb.ToString()
                    mTipoToken = "S"c
                Else
                    Dim due As String = If(mPos + 1 < mTesto.Length, mTesto.Substring(mPos, 2), String.Empty)
                    ' Two-character operators are checked first; otherwise "<=" would be read as
                    ' '<' followed by '='.
                    If due = "<>" OrElse due = "<=" OrElse due = ">=" Then
                        mToken = due
                        mPos += 2
                    ElseIf "+-*/^(),=<>".IndexOf(c) >= 0 Then
                        mToken = c.ToString()
                        mPos += 1
                    Else
                        ' Characters outside the operator set, such as '&' or ';', stop parsing at
                        ' once.
                        Throw New ParserException("Carattere non valido '" & c & "' in posizione " & mPos)
                    End If
                    mTipoToken = "O"c
                End If
            End Sub

        End Class

#End Region

#Region " Controllo e valutazione "

        ''' <summary>
        ''' Walks the whole tree. Functions are checked for existence and argument count only;
        ''' argument types are converted, and may fail, only in chiama.
        ''' </summary>
        Private Sub controlla(ByVal n As Nodo)
            Select Case n.Tipo
                Case TipoNodo.Variabile
                    If mResolver Is Nothing OrElse mResolver(n.Nome) Is Nothing Then
                        Throw New ParserException("Variabile sconosciuta '" & n.Nome & "'")
                    End If
                Case TipoNodo.Funzione
                    trovaFunzione(n.Nome, n.Figli.Count)
            End Select
            For Each figlio As Nodo In n.Figli
                controlla(figlio)
            Next
        End Sub

        ''' <summary>
        ''' Parameter types are not considered: the first method registered under the name with the
        ''' matching count is used.
        ''' </summary>
        Private Function trovaFunzione(ByVal nome As String, ByVal numeroArgomenti As Integer) As KeyValuePair(Of Object, MethodInfo)
            Dim lista As List(Of KeyValuePair(Of Object, MethodInfo)) = Nothing
            If Not mFunzioni.TryGetValue(nome, lista) Then
                Throw New ParserException("Funzione sconosciuta '" & nome & "'")
            End If
            For Each f As KeyValuePair(Of Object, MethodInfo) In lista
                If f.Value.GetParameters().Length = numeroArgomenti Then Return f
            Next
            Throw New ParserException("Numero di argomenti errato per '" & nome & "'")
        End Function

        ''' <summary>
        ''' Both operands of every binary node are evaluated, including AND and OR. A function call
        ''' on the right therefore runs even when the left side already decides the result.
        ''' </summary>
        Private Function valuta(ByVal n As Nodo) As Object
            Select Case n.Tipo
                Case TipoNodo.Numero, TipoNodo.Testo
                    Return n.Valore
                Case TipoNodo.Variabile
                    Dim v As Object = Nothing
                    ' The resolver is called again here, so its value may differ from the one seen
                    ' during IsValid.
                    If mResolver IsNot Nothing Then v = mResolver(n.Nome)
                    If v Is Nothing Then Throw New ParserException("Variabile senza valore '" & n.Nome & "'")
                    Return v
                Case TipoNodo.Funzione
                    Return chiama(n)
                Case TipoNodo.Unario
                    Dim a As Object = valuta(n.Figli(0))
                    Select Case n.Operatore
                        Case "-"
                            Return -aDouble(a)
                        Case "+"
                            Return aDouble(a)
                        Case Else ' NOT
                            ' NOT returns a Boolean, which later counts as 1 or 0 in arithmetic.
                            Return Not aBoolean(a)
                    End Select
                Case Else
                    Return binario(n.Operatore, valuta(n.Figli(0)), valuta(n.Figli(1)))
            End Select
        End Function

        Private Function binario(ByVal op As String, ByVal a As Object, ByVal b As Object) As Object
            Select Case op
                Case "OR"
                    ' Numbers count as true when non-zero: "2 AND 0" gives False.
                    Return aBoolean(a) Or aBoolean(b)
                Case "XOR"
                    Return aBoolean(a) Xor aBoolean(b)
                Case "AND"
                    Return aBoolean(a) And aBoolean(b)
                Case "+"
                    ' Concatenation happens only when both sides are strings. "1" + 2 gives 3,
                    ' while "a" + 1 raises "Valore non numerico 'a'".
                    If TypeOf a Is String AndAlso TypeOf b Is String Then Return CStr(a) & CStr(b)
                    Return aDouble(a) + aDouble(b)
                Case "-"
                    Return aDouble(a) - aDouble(b)
                Case "*"
                    Return aDouble(a) * aDouble(b)
                Case "/"
                    ' Double division by zero raises no exception; it gives Infinity, or NaN for 0
                    ' / 0.
                    Return aDouble(a) / aDouble(b)
                Case "MOD"
                    ' Works on fractions too: 7.5 MOD 2 gives 1.5.
                    Return aDouble(a) Mod aDouble(b)
                Case "^"
                    Return Math.Pow(aDouble(a), aDouble(b))
                Case Else
                    Dim c As Integer
                    If TypeOf a Is String AndAlso TypeOf b Is String Then
                        ' When both sides are strings the comparison is ordinal, so "10" < "9" is
                        ' true. With a number on either side both are compared numerically.
                        c = String.Compare(CStr(a), CStr(b), StringComparison.Ordinal)
                    Else
                        ' Double.CompareTo treats NaN as equal to NaN and lower than any number,
                        ' so "=" between two NaN results is true.
                        c = aDouble(a).CompareTo(aDouble(b))
                    End If
                    Select Case op
                        Case "="
                            Return c = 0
                        Case "<>"
                            Return c <> 0
                        Case "<"
                            Return c < 0
                        Case ">"
                            Return c > 0
                        Case "<="
                            Return c <= 0
                        Case Else
                            Return c >= 0
                    End Select
            End Select
        End Function

        Private Function chiama(ByVal n As Nodo) As Object
            Dim f As KeyValuePair(Of Object, MethodInfo) = trovaFunzione(n.Nome, n.Figli.Count)
            Dim parametri As ParameterInfo() = f.Value.GetParameters()
            ' Sized by the parameter count, which trovaFunzione has already matched to the number
            ' of arguments. For a method with no parameters, the array is empty.
            Dim argomenti(parametri.Length - 1) As Object
            For i As Integer = 0 To parametri.Length - 1
                Dim v As Object = valuta(n.Figli(i))
                Dim t As Type = parametri(i).ParameterType
                ' Math.Round in the last branch rounds halves to even, so 2.5 becomes 2 and 3.5
                ' becomes 4. Any failed conversion, including to a type that Convert cannot
                ' handle, becomes the ParserException below.
                Try
                    If t Is GetType(Boolean) Then
                        argomenti(i) = aBoolean(v)
                    ElseIf t Is GetType(String) Then
                        argomenti(i) = Convert.ToString(v, CultureInfo.InvariantCulture)
                    ElseIf t Is GetType(Object) Then
                        argomenti(i) = v
                    ElseIf t Is GetType(Double) OrElse t Is GetType(Single) OrElse t Is GetType(Decimal) Then
                        argomenti(i) = Convert.ChangeType(aDouble(v), t, CultureInfo.InvariantCulture)
                    Else
                        ' Integer parameters take the rounded value, as VB's CInt does.
                        argomenti(i) = Convert.ChangeType(Math.Round(aDouble(v)), t, CultureInfo.InvariantCulture)
                    End If
                Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException OrElse TypeOf ex Is FormatException
                    ' The argument number in the message starts from 1.
                    Throw New ParserException("Argomento " & (i + 1) & " non valido per '" & n.Nome & "'")
                End Try
            Next
            Try
                ' The method runs on the object it was registered with. An exception thrown inside
                ' it arrives wrapped in TargetInvocationException and is passed on with only its
                ' message.
                Return f.Value.Invoke(f.Key, argomenti)
            Catch ex As TargetInvocationException
                Throw New ParserException(n.Nome & ": " & ex.InnerException.Message)
            End Try
        End Function

        Private Shared Function aDouble(ByVal v As Object) As Double
            If TypeOf v Is Boolean Then Return If(CBool(v), 1.0, 0.0)
            If TypeOf v Is String Then
                Dim d As Double
                If Double.TryParse(CStr(v), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
                Throw New ParserException("Valore non numerico '" & CStr(v) & "'")
            End If
            Try
                Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
            Catch ex As InvalidCastException
                Throw New ParserException("Valore non numerico '" & Convert.ToString(v) & "'")
            End Try
        End Function

        Private Shared Function aBoolean(ByVal v As Object) As Boolean
            If TypeOf v Is Boolean Then Return CBool(v)
            ' Anything that is not a Boolean is true when its numeric value is non-zero: "0.0" is
            ' false, and non-numeric text raises a ParserException.
            Return aDouble(v) <> 0
        End Function

#End Region

    End Class

End Namespace
