Imports PrcJud

' The error paths of the data classes that no screen reaches: a repeated key (15), a row gone (45), no connection
' (1002), a bad date (1019), and a text that SQL must escape.
<Collection("db")>
Public Class CadastroTests
    ' A note longer than two 250-character columns, with characters SQL must escape.
    Private Shared ReadOnly Nota As String = "O'Brien \ 50% #1 @x [a]] " & New String("x"c, 480)
    ''' <summary>
    ''' The date of the phase shared by every phase record and the deadline below, so that they all
    ''' point at process "990-1", phase 7, on one day.
    ''' </summary>
    Private Const DF As String = "15/03/2024"

    <Fact>
    Public Sub ChaveRepetidaRegistroAusenteSemConexao()
        ' Each row pairs a data class (column 0) with a record it writes (column 1), keyed on 9901
        ' or on process "990-1". Each row is included and deleted within its own pass, so the
        ' process row is already gone when the phase, request and lawyer rows of that process are
        ' written.
        Dim casos(,) As Object = {
            {New o77CadJuiz, New o77Juiz With {.Codigo = 9901, .Nome = "Dra. D'Ávila", .Observacao = Nota}},
            {New o77CadVara, New o77Vara With {.CodigoVara = 9901, .Denominacao = "1ª Vara"}},
            {New o77CadEscritAdvocacia, New o77EscritAdvocacia With {.CodEscritorio = 9901, .NomeFantasia = "Silva & Souza"}},
            {New o77CadAdvogado, New o77Advogado With {.Codigo = 9901, .Nome = "Ana", .DIDtEmissao = "05/03/2010"}},
            {New o77CadEndereco, New o77Endereco With {.Codigo = 9901, .Logradouro = "Rua A"}},
            {New o77CadTipoFase, New o77TipoFase With {.Codigo = 9901, .Denominacao = "Audiência"}},
            {New o77CadMotivoAudiencia, New o77MotivoAudiencia With {.Codigo = 9901, .Denominacao = "Adiada"}},
            {New o77CadMotivoDeposito, New o77MotivoDeposito With {.Codigo = 9901, .Denominacao = "Recursal"}},
            {New o77CadOutorgante, New o77Outorgante With {.CodOutorgante = 9901, .CodEmpresa = "0001", .NomeExtenso = "João", .DIDtEmissao = "31/12/1999"}},
            {New o77CadPreposto, New o77Preposto With {.CodPreposto = 9901, .NomeExtenso = "Maria", .DIDtEmissao = "01/02/2003"}},
            {New o77CadProcesso, New o77Processo With {.numero = "990-1", .CodEmpresa = "0001", .DataEntrada = "10/01/2024", .TipoSituacao = 1}},
            {New o77CadReclamante, New o77Reclamante With {.Processo = "990-1", .Identificacao = "1", .NomeReclamante = "José", .CodEmpresa = "0001", .NroFilial = 1}},
            {New o77CadProcFase, New o77ProcFase With {.Numero = "990-1", .TipoFase = 7, .DataFase = DF}},
            {New o77CadFaseAudiencia, New o77FaseAudiencia With {.Processo = "990-1", .CodFase = 7, .DataFase = DF, .DataAudiencia = "02/04/2024", .HoraAudiencia = "14:30"}},
            {New o77CadFaseBloqueioBanco, New o77FaseBloqueioBanco With {.Processo = "990-1", .CodFase = 7, .DataFase = DF, .DataBloqueio = "20/03/2024", .CodBanco = "0010001"}},
            {New o77CadFaseBloqueioBens, New o77FaseBloqueioBens With {.Processo = "990-1", .CodFase = 7, .DataFase = DF, .DataBloqueio = "21/03/2024", .NroBem = "B1"}},
            {New o77CadFaseDepJud, New o77FaseDepJud With {.Processo = "990-1", .CodFase = 7, .DataFase = DF, .DataDeposito = "18/03/2024", .Valor = 150.5}},
            {New o77CadProcPedido, New o77ProcPedido With {.Processo = "990-1", .codPedido = "2", .Status = "1"}},
            {New o77CadProcAdvRec, New o77AdvRec With {.Processo = "990-1", .codAdvReclam = "3"}},
            {New o77CadProcAdvDef, New o77AdvDef With {.Processo = "990-1", .codAdvDefesa = "5"}},
            {New o77CadProcMotRelv, New o77MotRelv With {.Processo = "990-1", .codMotivoRelv = "2"}}}
        ' Each pass includes once, expects Err 15 on a second include of the same record, deletes,
        ' then expects Err 45 when editing the row just deleted.
        For i = 0 To casos.GetUpperBound(0)
            Dim c = casos(i, 0), o = casos(i, 1)
            ' The array is typed Object, so these members and the calls below are late-bound;
            ' every class gets the shared connection and the same class value 2.
            c.BDConexao = Cnx
            c.BDClasse = 2
            c.Inclui(o)
            Assert.Equal(15, ErrNo(Sub() c.Inclui(o)))
            ' Only the judge row is read back, checking that the apostrophe and the note survive:
            ' 25 leading characters plus 480 x's make 505, more than the 500 of two 250-character
            ' columns.
            If i = 0 Then
                c.Carrega(9901)
                ' c(1) is the first record the load put in the collection.
                Assert.Equal({"Dra. D'Ávila", Nota}, {c(1).Nome, c(1).Observacao})
            End If
            ' For the law firm (row 2) Exclui takes the office code; every other class takes the
            ' record itself.
            c.Exclui(If(i = 2, o.CodEscritorio, o))
            Assert.Equal(45, ErrNo(Sub() c.Edita(o)))
        Next
        ' The deadline class is tested apart because its Carrega takes the process, phase, phase
        ' date and two strings rather than one key.
        Dim cz As New o77CadProcPrazo With {.BDConexao = Cnx, .BDClasse = 2}
        Dim z As New o77ProcPrazo With {.CodProcesso = "990-1", .TipoFase = 7, .DataFase = DF, .CodigoPrazo = "1", .DataPublicacao = "18/03/2024", .DataVencimento = "02/04/2024"}
        cz.Inclui(z)
        Assert.Equal(15, ErrNo(Sub() cz.Inclui(z)))
        ' "32/03/2024" is not a date, since March has 31 days, so loading with it must raise 1019.
        Assert.Equal(1019, ErrNo(Sub() cz.Carrega("990-1", 7, "32/03/2024", "", "")))
        cz.Exclui(z)
        ' With no BDConexao set, both a read (Carrega) and a write (Inclui) must raise 1002.
        Assert.Equal(1002, ErrNo(Sub() Call New o77CadJuiz With {.BDClasse = 2}.Carrega(1)))
        Assert.Equal(1002, ErrNo(Sub() Call New o77CadProcesso With {.BDClasse = 2}.Inclui(New o77Processo)))
    End Sub
End Class
