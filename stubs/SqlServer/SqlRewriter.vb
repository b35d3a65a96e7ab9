' Stand-in for Microsoft SQL Server (stubs/SqlServer), which hands every statement on to MariaDB.
' This file rewrites the T-SQL forms that the program's own SQL uses into MariaDB's, and only those:
'   EXEC sp a, b            -> CALL sp(a, b, NULL for each parameter left out)
'   SELECT [DISTINCT] TOP n -> LIMIT n at the end of the statement
'   WITH(NOLOCK)            -> dropped
'   CONVERT(type, x[, 120]) -> CAST(x AS type); a datetime cast to text reads yyyy-mm-dd hh:mi:ss, as style 120
'   a + next to a string    -> || (the session runs with PIPES_AS_CONCAT)
'   DELETE table WHERE      -> DELETE FROM table WHERE
' String literals (N'..' too) and quoted aliases ('x' as 'Name') are MariaDB's already.

Public Module SqlRewriter
    Private ReadOnly TokenPattern As New Regex("N?'(?:[^']|'')*'|--[^\n]*|/\*[\s\S]*?\*/|\s+|\w+|.")

    ''' <summary>Rewrites a batch statement by statement; paramCount gives a procedure's parameter count.</summary>
    Public Function Rewrite(ByVal sql As String, ByVal paramCount As Func(Of String, Integer)) As String
        Dim parts As New List(Of String)
        Dim t As New List(Of String)
        For Each m As Match In TokenPattern.Matches(sql & ";")
            If m.Value = ";" Then
                If t.Exists(AddressOf IsCode) Then parts.Add(RewriteStatement(t, paramCount))
                t = New List(Of String)
            Else
                t.Add(m.Value)
            End If
        Next
        Return String.Join(";" & vbLf, parts)
    End Function

    Private Function IsCode(ByVal tok As String) As Boolean
        Return tok <> "" AndAlso Not (Char.IsWhiteSpace(tok(0)) OrElse tok.StartsWith("--") OrElse tok.StartsWith("/*"))
    End Function

    Private Function IsString(ByVal tok As String) As Boolean
        Return tok.StartsWith("'") OrElse tok.StartsWith("N'")
    End Function

    Private Function RewriteStatement(ByVal t As List(Of String), ByVal paramCount As Func(Of String, Integer)) As String
        Dim c As List(Of Integer) = Enumerable.Range(0, t.Count).Where(Function(i) IsCode(t(i))).ToList()
        Dim w As Func(Of Integer, String) = Function(k) If(k >= 0 AndAlso k < c.Count, t(c(k)).ToUpperInvariant(), "")

        If w(0) = "EXEC" OrElse w(0) = "EXECUTE" Then
            Dim args As String = String.Concat(t.Skip(c(1) + 1)).Trim()
            Dim given As Integer = If(args = "", 0, 1)
            Dim depth As Integer = 0
            For k As Integer = 2 To c.Count - 1
                If w(k) = "(" Then depth += 1
                If w(k) = ")" Then depth -= 1
                If w(k) = "," AndAlso depth = 0 Then given += 1
            Next
            For k As Integer = given + 1 To paramCount(t(c(1)))
                args &= If(args = "", "NULL", ", NULL")
            Next
            Return "CALL " & t(c(1)) & "(" & args & ")"
        End If

        Dim limit As String = ""
        For k As Integer = 0 To c.Count - 1
            If w(k) = "WITH" AndAlso w(k + 1) = "(" AndAlso w(k + 2) = "NOLOCK" AndAlso w(k + 3) = ")" Then
                For j As Integer = k To k + 3 : t(c(j)) = "" : Next
            ElseIf w(k) = "TOP" AndAlso (w(k - 1) = "SELECT" OrElse w(k - 1) = "DISTINCT") AndAlso IsNumeric(w(k + 1)) Then
                If limit = "" Then limit = w(k + 1)
                t(c(k)) = "" : t(c(k + 1)) = ""
            ElseIf w(k) = "+" AndAlso (IsString(w(k - 1)) OrElse IsString(w(k + 1))) Then
                t(c(k)) = "||"
            ElseIf w(k) = "DELETE" AndAlso k = 0 AndAlso w(1) <> "FROM" Then
                t(c(k)) = "DELETE FROM"
            End If
        Next

        ' CONVERT, innermost first: CONVERT ( type , expr [, style] )
        For k As Integer = c.Count - 1 To 0 Step -1
            If w(k) <> "CONVERT" OrElse w(k + 1) <> "(" Then Continue For
            Dim commas As New List(Of Integer)
            Dim close As Integer = -1, depth As Integer = 0
            For j As Integer = k + 2 To c.Count - 1
                If w(j) = "(" Then depth += 1
                If w(j) = "," AndAlso depth = 0 Then commas.Add(j)
                If w(j) = ")" Then
                    If depth = 0 Then close = j : Exit For
                    depth -= 1
                End If
            Next
            If close < 0 OrElse commas.Count = 0 Then Continue For
            Dim typeText As String = String.Concat(t.GetRange(c(k + 2), c(commas(0)) - c(k + 2))).Trim()
            Dim exprEnd As Integer = If(commas.Count > 1, commas(1), close)
            Dim expr As String = String.Concat(t.GetRange(c(commas(0)) + 1, c(exprEnd) - c(commas(0)) - 1)).Trim()
            Dim typeName As String = w(k + 2)
            If typeName.EndsWith("CHAR") Then
                typeText = "CHAR" & typeText.Substring(typeName.Length)
            ElseIf typeName.EndsWith("INT") Then
                typeText = "SIGNED"
            End If
            For j As Integer = c(k) To c(close) : t(j) = "" : Next
            t(c(k)) = "CAST(" & expr & " AS " & typeText & ")"
        Next

        Return String.Concat(t) & If(limit = "", "", vbLf & "LIMIT " & limit)
    End Function
End Module
