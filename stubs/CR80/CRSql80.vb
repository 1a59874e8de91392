' Stands in for CRSql80 (CRSql): turns the program's neutral marker SQL into MariaDB SQL.
' %n number · #x decimal (, or .) · @dd/mm/yyyy[ hh:mm[:ss]] date · $[text] text literal ( ]] = ] )
' · text in single quotes copied as is · NULL after a join condition in an ON clause dropped.
Imports System.Text

Namespace CRSql80
    Public Class CRSql
        ' Class of the target database; any class but 0 (Access) gets the MariaDB forms below.
        Public Property CR_ClasseBD As Short = 2
        Public ReadOnly Property CR_SQLGerado As String = ""
        Public ReadOnly Property CR_MsgErro As String = ""

        Private Shared ReadOnly NaoOperando As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "ON", "AND", "OR", "NOT", "IS", "IN", "LIKE", "BETWEEN", "SELECT", "WHERE", "SET", "VALUES", "THEN", "ELSE", "WHEN"}

        Public Function CR_Traduz(ByVal sql As String, Optional ByVal flag As Boolean = False) As Boolean
            Dim s = If(sql, ""), o As New StringBuilder(), i = 0, clausula = "", operando = False
            _CR_MsgErro = ""
            Do While i < s.Length
                Dim c = s(i)
                If c = "'"c Then
                    Dim j = i + 1
                    Do While j < s.Length
                        If s(j) = "'"c Then
                            If j + 1 < s.Length AndAlso s(j + 1) = "'"c Then j += 1 Else Exit Do
                        End If
                        j += 1
                    Loop
                    j = Math.Min(j, s.Length - 1)
                    o.Append(s, i, j - i + 1) : i = j + 1 : operando = True
                ElseIf c = "$"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "["c Then
                    Dim t As New StringBuilder(), j = i + 2
                    Do
                        If j >= s.Length Then Return Falha("Texto sem ']' de fechamento", o.Append(s, i, s.Length - i))
                        If s(j) = "]"c Then
                            If j + 1 < s.Length AndAlso s(j + 1) = "]"c Then j += 1 Else Exit Do
                        End If
                        t.Append(s(j)) : j += 1
                    Loop
                    o.Append("'").Append(t.Replace("\", "\\").Replace("'", "''")).Append("'")
                    i = j + 1 : operando = True
                ElseIf c = "%"c OrElse c = "#"c OrElse c = "@"c Then
                    Dim m = Marcador(c).Match(s, i + 1)
                    If Not m.Success Then Return Falha(If(c = "@"c, "Data inválida", "Número inválido") & " após '" & c & "'", o.Append(s, i, s.Length - i))
                    Dim v = m.Groups(1).Value
                    If c = "#"c Then
                        v = If(v.Equals("True", StringComparison.OrdinalIgnoreCase), "1", If(v.Equals("False", StringComparison.OrdinalIgnoreCase), "0", v.Replace(","c, "."c)))
                    ElseIf c = "@"c Then
                        Dim d As Date
                        If Not Date.TryParseExact(v, {"d/M/yyyy", "d/M/yyyy H:mm", "d/M/yyyy H:mm:ss"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
                            Return Falha("Data inválida: " & v, o.Append(s, i, s.Length - i))
                        End If
                        v = "'" & d.ToString(If(v.Contains(":"), "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"), Globalization.CultureInfo.InvariantCulture) & "'"
                    End If
                    o.Append(v) : i = m.Index + m.Length : operando = True
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    Dim j = i
                    Do While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "."c OrElse s(j) = "*"c)
                        j += 1
                    Loop
                    Dim w = s.Substring(i, j - i)
                    If w.Equals("NULL", StringComparison.OrdinalIgnoreCase) AndAlso operando AndAlso clausula = "ON" Then
                        ' Outer-join marker after a join condition: ANSI joins need none.
                        Do While o.Length > 0 AndAlso o(o.Length - 1) = " "c
                            o.Length -= 1
                        Loop
                    Else
                        o.Append(w)
                        Select Case w.ToUpperInvariant()
                            Case "ON", "WHERE", "SET", "VALUES", "SELECT", "FROM", "JOIN", "ORDER", "GROUP", "HAVING"
                                clausula = w.ToUpperInvariant()
                        End Select
                        operando = Not NaoOperando.Contains(w)
                    End If
                    i = j
                Else
                    o.Append(c) : i += 1
                    If c = ")"c OrElse Char.IsDigit(c) Then
                        operando = True
                    ElseIf Not Char.IsWhiteSpace(c) Then
                        operando = False
                    End If
                End If
            Loop
            _CR_SQLGerado = o.ToString()
            Return True
        End Function

        Private Shared Function Marcador(ByVal c As Char) As RegularExpressions.Regex
            Select Case c
                Case "%"c : Return New RegularExpressions.Regex("\G *(-?\d+)")
                Case "#"c : Return New RegularExpressions.Regex("\G *(-?\d+(?:[.,]\d+)?(?:E[-+]?\d+)?|True|False)", RegularExpressions.RegexOptions.IgnoreCase)
                Case Else : Return New RegularExpressions.Regex("\G(\d{1,2}/\d{1,2}/\d{4}(?: \d{1,2}:\d{2}(?::\d{2})?)?)")
            End Select
        End Function

        Private Function Falha(ByVal msg As String, ByVal gerado As StringBuilder) As Boolean
            _CR_MsgErro = msg
            _CR_SQLGerado = gerado.ToString()
            Return False
        End Function
    End Class
End Namespace
