' Stand-in for the company library clsSYOHN: runs the product search's SQL on the stand-in database.
' MariaDB does not read Oracle's (+) outer joins, so before the text is sent the outer query's (+)
' conditions are turned into ANSI LEFT JOINs (this is the stand-in's own work; the given SQL stays).
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Text.RegularExpressions

Namespace clsSYOHN
    Public Class mclsSYOHN
        Public mcnnMate As DbConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mDBTable As DataTable

        ''' <summary>Runs strSQL and puts its rows into a new mDBTable; on a database error shows it and returns False.</summary>
        Public Function fncSQL_DataTable_EXEC(ByVal strSQL As String) As Boolean
            Try
                Using cmd As DbCommand = fncCommand(mcnnMate, fncOuterJoin_Ansi(strSQL))
                    Using rdr As DbDataReader = cmd.ExecuteReader()
                        Dim tbl As New DataTable
                        For i As Integer = 0 To rdr.FieldCount - 1
                            tbl.Columns.Add(rdr.GetName(i), rdr.GetFieldType(i))
                        Next
                        Dim values(rdr.FieldCount - 1) As Object
                        While rdr.Read()
                            rdr.GetValues(values)
                            tbl.Rows.Add(values)
                        End While
                        mDBTable = tbl
                    End Using
                End Using
                Return True
            Catch ex As DbException
                MsgBox(ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Moves each condition of the outer WHERE that marks a column of alias X with (+) into
        ''' "LEFT JOIN (X's FROM entry) ON ...", without the (+). The other FROM entries stay inner
        ''' joins ahead of the LEFT JOINs. Only parenthesis depth 0 is read, so subqueries stay as they are.
        ''' </summary>
        Private Shared Function fncOuterJoin_Ansi(ByVal strSQL As String) As String
            Dim strTop As String = fncDepth0(strSQL)
            Dim mFrom As Match = Regex.Match(strTop, "\bFROM\b", RegexOptions.IgnoreCase)
            If Not mFrom.Success Then Return strSQL
            Dim mWhere As Match = New Regex("\bWHERE\b", RegexOptions.IgnoreCase).Match(strTop, mFrom.Index)
            If Not mWhere.Success Then Return strSQL
            Dim intWhere As Integer = mWhere.Index + mWhere.Length
            Dim mEnd As Match = New Regex("\b(GROUP|ORDER)\s+BY\b", RegexOptions.IgnoreCase).Match(strTop, intWhere)
            Dim intEnd As Integer = If(mEnd.Success, mEnd.Index, strSQL.Length)
            If strTop.IndexOf("(+)", intWhere, intEnd - intWhere) < 0 Then Return strSQL

            Dim intFrom As Integer = mFrom.Index + mFrom.Length
            Dim lstEntries As List(Of String) = fncSplit(strSQL, strTop, intFrom, mWhere.Index, ",")
            Dim lstConds As List(Of String) = fncSplit(strSQL, strTop, intWhere, intEnd, "\bAND\b")

            Dim dicOuter As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
            Dim lstInner As New List(Of String)
            For Each strCond As String In lstConds
                Dim mAlias As Match = Regex.Match(strCond, "(\w+)\s*\.\s*\w+\s*\(\+\)")
                If mAlias.Success Then
                    If Not dicOuter.ContainsKey(mAlias.Groups(1).Value) Then dicOuter(mAlias.Groups(1).Value) = New List(Of String)
                    dicOuter(mAlias.Groups(1).Value).Add(strCond.Replace("(+)", ""))
                Else
                    lstInner.Add(strCond)
                End If
            Next

            Dim lstJoined As New List(Of String)
            Dim lstLeft As New List(Of String)
            For Each strEntry As String In lstEntries
                Dim strAlias As String = Regex.Match(strEntry, "(\w+)\s*$").Groups(1).Value
                If dicOuter.ContainsKey(strAlias) Then
                    lstLeft.Add(" LEFT JOIN " & strEntry & " ON " & String.Join(" AND ", dicOuter(strAlias)))
                Else
                    lstJoined.Add(strEntry)
                End If
            Next

            Return strSQL.Substring(0, mFrom.Index) & "FROM " & String.Join(" CROSS JOIN ", lstJoined) & String.Join("", lstLeft) _
                & If(lstInner.Count = 0, " ", " WHERE " & String.Join(" AND ", lstInner) & " ") & strSQL.Substring(intEnd)
        End Function

        ''' <summary>strSQL with everything inside quotes or parentheses masked by '_', the parentheses and (+) kept.</summary>
        Private Shared Function fncDepth0(ByVal strSQL As String) As String
            Dim chars() As Char = strSQL.ToCharArray()
            Dim intDepth As Integer = 0
            Dim blnQuote As Boolean = False
            For i As Integer = 0 To chars.Length - 1
                Dim c As Char = chars(i)
                If Not blnQuote AndAlso intDepth = 0 AndAlso String.CompareOrdinal(strSQL, i, "(+)", 0, 3) = 0 Then
                    i += 2
                    Continue For
                End If
                If c = "'"c Then
                    blnQuote = Not blnQuote
                ElseIf Not blnQuote AndAlso c = "("c Then
                    intDepth += 1
                    If intDepth = 1 Then Continue For
                ElseIf Not blnQuote AndAlso c = ")"c Then
                    intDepth -= 1
                    If intDepth = 0 Then Continue For
                End If
                If blnQuote OrElse intDepth > 0 OrElse c = "'"c Then chars(i) = "_"c
            Next
            Return New String(chars)
        End Function

        ''' <summary>The trimmed pieces of strSQL between intStart and intEnd, cut where strTop matches strSep.</summary>
        Private Shared Function fncSplit(ByVal strSQL As String, ByVal strTop As String, ByVal intStart As Integer, ByVal intEnd As Integer, ByVal strSep As String) As List(Of String)
            Dim lst As New List(Of String)
            Dim intPiece As Integer = intStart
            For Each m As Match In New Regex(strSep, RegexOptions.IgnoreCase).Matches(strTop.Substring(0, intEnd), intStart)
                lst.Add(strSQL.Substring(intPiece, m.Index - intPiece).Trim())
                intPiece = m.Index + m.Length
            Next
            lst.Add(strSQL.Substring(intPiece, intEnd - intPiece).Trim())
            lst.RemoveAll(Function(s) s = "")
            Return lst
        End Function
    End Class
End Namespace
