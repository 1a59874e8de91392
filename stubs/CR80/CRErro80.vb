' Stands in for the CRErro80 component: the numbered message catalogue and the message and error
' boxes of the screens (the class of CR77Lib.oErr).
Namespace CRErro80
    Public Enum crBotao
        crSim = 6
    End Enum

    Public Class CRErro
        Private Shared ReadOnly Catalogo As New Dictionary(Of Integer, String) From {
            {12, "Confirma a exclusão do registro?"},
            {13, "Código inválido."},
            {15, "Registro já cadastrado."},
            {22, "Data inválida."},
            {24, "Valor inválido ou não informado."},
            {45, "Registro não encontrado."},
            {134, "A filial deve ser informada."},
            {238, "A data final não pode ser anterior à data inicial."},
            {304, "O limite de estações conectadas foi atingido."},
            {714, "Não há dados para gerar."},
            {725, "Feche todas as janelas antes de trocar de empresa."},
            {1002, "Não há conexão com o banco de dados."},
            {1019, "Erro na tradução da instrução SQL."},
            {1020, "A classe do banco de dados não foi definida."}}

        ''' <summary>Every message box of the CR*80 stand-ins (VB6Methods.MsgBoxResponde answers it in tests).</summary>
        Friend Shared Function Mostra(ByVal sTexto As String, ByVal nEstilo As Integer, ByVal sTitulo As String) As Integer
            Return VBLibrary.VB6Methods.MsgBox6(sTexto, CType(nEstilo, MsgBoxStyle), sTitulo)
        End Function

        Private Shared Function Texto(ByVal nNumero As Integer) As String
            Dim s As String = Nothing
            Return If(Catalogo.TryGetValue(nNumero, s), s, "Erro " & nNumero & ".")
        End Function

        ''' <summary>Shows catalogue message nMsg and returns the button pressed.</summary>
        Public Function CR_Msg(ByVal nMsg As Integer, ByVal nEstilo As Integer, ByVal sTitulo As String) As Integer
            Return Mostra(Texto(nMsg), nEstilo, sTitulo)
        End Function

        ''' <summary>
        ''' Shows an error. With nHelp 1 the text is the catalogue's (plus the description, unless it
        ''' is the generic one); with 0 the description is shown as given, or the catalogue's text when
        ''' it is empty or generic.
        ''' </summary>
        Public Function CR_ExibeErros(ByVal nErro As Integer, ByVal sDescricao As String, ByVal nEstilo As Integer, ByVal sTitulo As String, ByVal nHelp As Short) As Short
            Dim s As String = If(sDescricao, "").Trim()
            If nHelp = 1 OrElse s = "" OrElse s = ErrorToString(nErro) Then
                If s = ErrorToString(nErro) OrElse Catalogo.ContainsKey(nErro) AndAlso s = Catalogo(nErro) Then s = ""
                s = Texto(nErro) & If(s = "", "", vbCrLf & vbCrLf & s)
            End If
            Return CShort(Mostra(s & If(nErro = 0, "", vbCrLf & vbCrLf & "Código: " & nErro), nEstilo, sTitulo))
        End Function

        Public Function CR_TrataErros(ByVal nErro As Integer, ByVal sDescricao As String, ByVal nEstilo As Integer, ByVal sTitulo As String) As Short
            Return CR_ExibeErros(nErro, sDescricao, nEstilo, sTitulo, 0)
        End Function
    End Class
End Namespace
