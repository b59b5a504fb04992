' Orders ExpListItem rows for a list sort, using a column and direction fixed at construction. It
' first tests the subitem text of that column, placing empty values last when ascending. When
' directXP is off it puts folders ahead of files. It then compares by column type: size, date,
' number or plain text. With both grouping and directXP set, a Type column defers wholly to
' CShItemCmp.
Imports System.Windows.Forms
Imports System.Collections
Imports Landador.Controlli

Partial Friend NotInheritable Class ExpListItemComparer : Implements IComparer

    ''' <summary>
    ''' Its Index picks the subitem text, and its ColumnType selects the comparison branch below.
    ''' </summary>
    Private mCol As ExpListColumn
    Private mOrder As SortOrder
    Private mGroupByType As Boolean
    Private mDirectXP As Boolean

    Friend Sub New(ByVal col As ExpListColumn, ByVal ord As SortOrder, Optional ByVal groupByType As Boolean = False, Optional ByVal directXP As Boolean = False)
        MyBase.New()
        mCol = col
        mOrder = ord
        mGroupByType = groupByType
        mDirectXP = directXP
    End Sub

    ''' <summary>
    ''' Both arguments must be ExpListItem instances, because they are converted to that type
    ''' without a check.
    ''' </summary>
    Friend Overloads Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

        Dim lvx As ExpListItem = x
        Dim lvy As ExpListItem = y

        If mGroupByType AndAlso mDirectXP AndAlso mCol.ColumnType = ExpListColumnType.Type Then Return CShItemCmp(lvx.CShItem, lvy.CShItem)

        Dim vx As String = lvx.SubItems(mCol.Index).Text
        Dim vy As String = lvy.SubItems(mCol.Index).Text

        If vx = vy Then Return 0

        ' Empty text sorts after non-empty text when ascending and before it when descending.
        ' Identical text, including two empty values, has already returned 0.
        If vx = String.Empty AndAlso vy <> String.Empty Then
            If mOrder = SortOrder.Ascending Then Return 1
            Return -1
        End If

        If vy = String.Empty AndAlso vx <> String.Empty Then
            If mOrder = SortOrder.Ascending Then Return -1
            Return 1
        End If

        Dim iRes As Integer

        ' Folder-first ordering runs only after the text tests, so a folder with empty text can
        ' still land after a file.
        If Not mDirectXP Then

            If lvx.CShItem.IsFolder = True AndAlso lvy.CShItem.IsFolder = False Then
                If mOrder = SortOrder.Ascending Then Return -1
                Return 1
            End If

            If lvy.CShItem.IsFolder = True AndAlso lvx.CShItem.IsFolder = False Then
                If mOrder = SortOrder.Ascending Then Return 1
                Return -1
            End If

        End If

        Select Case mCol.ColumnType
            ' Sizes are ordered by the shell item's Length, not by the displayed text.
            Case ExpListColumnType.Size
                If mOrder = SortOrder.Ascending Then
                    If (lvx.CShItem.Length - lvy.CShItem.Length) < 0 Then
                        Return -1
                    Else
                        Return 1
                    End If
                Else
                    If (lvy.CShItem.Length - lvx.CShItem.Length) < 0 Then
                        Return -1
                    Else
                        Return 1
                    End If
                End If
            Case ExpListColumnType.Modified, ExpListColumnType.Created, ExpListColumnType.CustomDate
                Try
                    ' The text converts to Date through the current culture. If it will not parse,
                    ' an exception with an empty message is thrown.
                    Dim dx As Date = vx
                    Dim dy As Date = vy
                    If mOrder = SortOrder.Ascending Then
                        iRes = Date.Compare(dx, dy)
                    Else
                        iRes = Date.Compare(dy, dx)
                    End If
                Catch ex As Exception
                    Throw New Exception("")
                End Try
            Case ExpListColumnType.CustomNumeric
                Dim res As Double
                Try
                    ' Subtracting the strings converts both to Double. Non-numeric text is
                    ' rethrown with both values in the message.
                    res = vx - vy
                Catch ex As Exception
                    Throw New Exception(" '" & vx & "'  '" & vy & "' ")
                End Try
                If mOrder = SortOrder.Ascending Then
                    If res >= 0 Then
                        Return 1
                    Else
                        Return -1
                    End If
                Else
                    If res >= 0 Then
                        Return -1
                    Else
                        Return 1
                    End If
                End If

            Case Else
                If mOrder = SortOrder.Ascending Then
                    Return String.Compare(vx, vy)
                Else
                    Return String.Compare(vy, vx)
                End If
        End Select

        ' Only the date branch sets iRes; every other branch returns earlier.
        Return iRes

    End Function
End Class
