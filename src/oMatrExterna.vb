''' <summary>
''' Looks up a person's name (PESSOA_PESS) by CodPessoa. Retorno is 0 when found, 1 when not.
''' </summary>
Public Class oMatrExterna

    Public Property BD As ADODB.Connection
    Public Property TipoBanco As Short
    Public Property CodPessoa As Integer
    Public Property Retorno As Short = 1
    Public Property NomeExtenso As String = ""

    Public Sub BuscaPessoa()
        Dim cmd As New ADODB.Command With {.ActiveConnection = BD, .CommandText = "SELECT pesNomeExtenso FROM PESSOA_PESS WHERE pesCodPessoa = ?"}
        cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CodPessoa))
        Dim rs As ADODB.Recordset = cmd.Execute()
        Retorno = If(rs.EOF, 1, 0)
        NomeExtenso = If(rs.EOF, "", Trim("" & rs.Fields("pesNomeExtenso").Value))
        rs.Close()
    End Sub

End Class
