Imports PrcJud

' A case and everything hung on it: claimants, lawyers, phases, hearings, blocks, deposits, deadlines.
<Collection("db")>
Public Class ProcessoTests
    Private Const DF As String = "15/03/2024"

    Private Shared Function NovoProcesso(ByVal n As String) As o77Processo
        Dim p As New o77Processo With {.numero = n, .CodEmpresa = "0001", .DataEntrada = "10/01/2024", .ValorEstimado = 1234.56, .Provisao = 0.5, .Reclamacao1 = "Horas 'extras'", .Email1 = "rh@empresa.com", .TipoSituacao = 1}
        Call New o77CadProcesso With {.BDConexao = Cnx, .BDClasse = 2}.Inclui(p)
        Return p
    End Function

    <Fact>
    Public Sub ProcessoEReclamante()
        Dim c As New o77CadProcesso With {.BDConexao = Cnx, .BDClasse = 2}
        Dim p = NovoProcesso("100-1")
        Assert.Equal(15, ErrNo(Sub() c.Inclui(p)))
        c.Carrega("100-1", "0001")
        Assert.Equal({"10/01/2024", "", "Horas 'extras'", "rh@empresa.com"}, {c(1).DataEntrada, c(1).DataEncerramento, c(1).Reclamacao1, c(1).Email1})
        Assert.Equal({1234.56, 0.5}, {c(1).ValorEstimado, c(1).Provisao})
        Dim cr As New o77CadReclamante With {.BDConexao = Cnx, .BDClasse = 2}
        Dim r As New o77Reclamante With {.Processo = "100-1", .Identificacao = CStr(cr.Proximo("100-1")), .NomeReclamante = "JOSÉ D'ÁVILA SILVA", .CPF = "12345678901", .CodEmpresa = "0001", .NroFilial = 1, .Preponderante = 1}
        cr.Inclui(r)
        Assert.Equal(15, ErrNo(Sub() cr.Inclui(r)))
        r.Matricula = cr.Proximo("100-1")
        r.EndCidade = "Santos"
        cr.Edita(r)
        cr.Carrega("100-1", "")
        Assert.Equal({"Santos", "1"}, {cr(1).EndCidade, CStr(cr(1).Matricula)})
        c.CarregaFiltros("1", "d'ávila")
        Assert.Equal(1, c.Contador)
        c.CarregaFiltros("2", "12345678901")
        Assert.Equal("100-1", c(1).numero)
        cr.AtualizaPrep("100-1", r.Identificacao, 0)
        c.CarregaFiltros("3", "100-1")
        Assert.Equal(0, c.Contador)
        p.DataEncerramento = "20/02/2024"
        p.ValorLiquidado = 99.9
        c.Edita(p)
        c.SitProcesso = 2
        c.Carrega("", "0001")
        Assert.Equal({"20/02/2024", "99,9"}, {c(c.Contador).DataEncerramento, CStr(c(c.Contador).ValorLiquidado)})
        c.Exclui(p)
        Assert.Equal(0L, Q("SELECT COUNT(*) FROM CPJ_PROCESSO_RECTE WHERE Processo = '100-1'"))
        Assert.Equal(45, ErrNo(Sub() c.Edita(p)))
        cr.Exclui(r)
        Assert.Equal(45, ErrNo(Sub() cr.Edita(r)))
    End Sub

    <Fact>
    Public Sub FaseEAudiencia()
        Dim c As New o77CadProcFase With {.BDConexao = Cnx, .BDClasse = 2}
        Dim f As New o77ProcFase With {.Numero = "100-2", .TipoFase = 7, .DataFase = DF, .Observacao1 = "Início d'audiência"}
        c.Inclui(f)
        Assert.Equal(15, ErrNo(Sub() c.Inclui(f)))
        f.Observacao2 = "segunda"
        c.Edita(f)
        c.Carrega("100-2", DF, 7)
        Assert.Equal({DF, "Início d'audiência", "segunda"}, {c(1).DataFase, c(1).Observacao1, c(1).Observacao2})
        Dim ca As New o77CadFaseAudiencia With {.BDConexao = Cnx, .BDClasse = 2}
        Dim a As New o77FaseAudiencia With {.Processo = "100-2", .CodFase = 7, .DataFase = DF, .DataAudiencia = "02/04/2024", .HoraAudiencia = "14:30", .CodMotivo = 1, .Observacao = "Testemunha 'A' " & New String("y"c, 300)}
        ca.Inclui(a)
        Assert.Equal(15, ErrNo(Sub() ca.Inclui(a)))
        a.HoraAudiencia = "15:00"
        ca.Edita(a)
        ca.Carrega("100-2", 7, "", DF)
        Assert.Equal({"02/04/2024", "15:00", a.Observacao}, {ca(1).DataAudiencia, ca(1).HoraAudiencia, ca(1).Observacao})
        ca.Exclui(a)
        Assert.Equal(45, ErrNo(Sub() ca.Edita(a)))
        c.Exclui(f)
        Assert.Equal(45, ErrNo(Sub() c.Edita(f)))
    End Sub

    <Fact>
    Public Sub Bloqueios()
        Dim cb As New o77CadFaseBloqueioBanco With {.BDConexao = Cnx, .BDClasse = 2}
        Dim b As New o77FaseBloqueioBanco With {.Processo = "100-3", .CodFase = 7, .DataFase = DF, .DataBloqueio = "20/03/2024", .CodBanco = "0010001", .NumeroConta = "123-4", .ValorBloqueado = 2500.75, .Pagto = 0}
        cb.Inclui(b)
        Assert.Equal(15, ErrNo(Sub() cb.Inclui(b)))
        b.DataDesBloqueio = "25/03/2024"
        b.Pagto = 1
        cb.Edita(b)
        cb.Carrega("100-3", 7, "", "", DF)
        Assert.Equal({"25/03/2024", "2500,75", "1"}, {cb(1).DataDesBloqueio, CStr(cb(1).ValorBloqueado), CStr(cb(1).Pagto)})
        cb.Exclui(b)
        Assert.Equal(45, ErrNo(Sub() cb.Edita(b)))
        Dim ce As New o77CadFaseBloqueioBens With {.BDConexao = Cnx, .BDClasse = 2}
        Dim e As New o77FaseBloqueioBens With {.Processo = "100-3", .CodFase = 7, .DataFase = DF, .DataBloqueio = "21/03/2024", .NroBem = "B1", .NomeBem = "Veículo", .ValorReal = 50000, .ValorPenhorado = 30000.5}
        ce.Inclui(e)
        Assert.Equal(15, ErrNo(Sub() ce.Inclui(e)))
        e.DataBaixa = "22/03/2024"
        ce.Edita(e)
        ce.Carrega("100-3", 7, "21/03/2024", "B1", DF)
        Assert.Equal({"22/03/2024", "Veículo", "30000,5"}, {ce(1).DataBaixa, ce(1).NomeBem, CStr(ce(1).ValorPenhorado)})
        ce.Exclui(e)
        Assert.Equal(45, ErrNo(Sub() ce.Edita(e)))
    End Sub

    <Fact>
    Public Sub DepositoEImpetrados()
        NovoProcesso("100-4")
        Call New o77CadReclamante With {.BDConexao = Cnx, .BDClasse = 2}.Inclui(New o77Reclamante With {.Processo = "100-4", .Identificacao = "1", .NomeReclamante = "Ana", .CodEmpresa = "0001", .NroFilial = 1, .CodLotacao = "0001", .Preponderante = 1})
        Call New o77CadProcFase With {.BDConexao = Cnx, .BDClasse = 2}.Inclui(New o77ProcFase With {.Numero = "100-4", .TipoFase = 7, .DataFase = DF})
        Call New o77CadProcFase With {.BDConexao = Cnx, .BDClasse = 2}.Inclui(New o77ProcFase With {.Numero = "100-4", .TipoFase = 8, .DataFase = DF})
        Dim c As New o77CadFaseDepJud With {.BDConexao = Cnx, .BDClasse = 2}
        Dim d As New o77FaseDepJud With {.Processo = "100-4", .CodFase = 7, .DataFase = DF, .DataDeposito = "18/03/2024", .Valor = 150.5, .CodMotivo = 1, .Pago = 0}
        c.Inclui(d)
        Assert.Equal(15, ErrNo(Sub() c.Inclui(d)))
        d.Pago = 1
        c.Edita(d)
        c.Carrega("100-4", 7, "18/03/2024", DF, 1)
        Assert.Equal({"150,5", "1"}, {CStr(c(1).Valor), CStr(c(1).Pago)})
        ' The NULL outer-join marks of this query keep the phase without a deposit.
        Dim ci As New o77CadProcImpetr With {.BDConexao = Cnx, .BDClasse = 2, .CodEmpresa = "0001", .DataEntradaInicial = "01/01/2024", .DataEntradaFinal = "31/01/2024"}
        ci.Carrega(1, {0, 7, 8}, 2, True, 1)
        Assert.Equal(2, ci.Contador)
        Assert.Equal({"", "Ana", "18/03/2024", "150,5"}, {ci(1).DataDeposito, ci(2).NomeReclamante, ci(2).DataDeposito, CStr(ci(2).Valor)})
        c.Exclui(d)
        Assert.Equal(45, ErrNo(Sub() c.Edita(d)))
    End Sub

    <Fact>
    Public Sub PrazoEPedido()
        Dim c As New o77CadProcPrazo With {.BDConexao = Cnx, .BDClasse = 2}
        Dim z As New o77ProcPrazo With {.CodProcesso = "100-5", .TipoFase = 7, .DataFase = DF, .CodigoPrazo = "1", .DataPublicacao = "18/03/2024", .DataVencimento = "02/04/2024"}
        c.Inclui(z)
        Assert.Equal(15, ErrNo(Sub() c.Inclui(z)))
        c.Carrega("100-5", 7, DF, "", "")
        Dim lido = c(1)
        Assert.Equal({DF, "02/04/2024", ""}, {lido.DataFase, lido.DataVencimento, lido.DataProtocolo})
        lido.DataProtocolo = "01/04/2024"
        c.Edita(lido)
        c.Carrega("100-5", 7, DF, "1", "18/03/2024")
        Assert.Equal("01/04/2024", c(1).DataProtocolo)
        Assert.Equal(1019, ErrNo(Sub() c.Carrega("100-5", 7, "32/03/2024", "", "")))
        c.Exclui(lido)
        Dim cp As New o77CadProcPedido With {.BDConexao = Cnx, .BDClasse = 2}
        Dim p As New o77ProcPedido With {.Processo = "100-5", .codPedido = "2", .ValorEstimado = 800.25, .Status = "1", .Observacao = "Pedido 'A'"}
        cp.Inclui(p)
        Assert.Equal(15, ErrNo(Sub() cp.Inclui(p)))
        p.Status = "3"
        cp.Edita(p)
        cp.Carrega("100-5", "2")
        Assert.Equal({"3", "800,25", "Pedido 'A'"}, {cp(1).Status, CStr(cp(1).ValorEstimado), cp(1).Observacao})
        cp.Exclui(p)
        Assert.Equal(45, ErrNo(Sub() cp.Edita(p)))
    End Sub

    <Fact>
    Public Sub AdvogadosEMotivos()
        Dim cr As New o77CadProcAdvRec With {.BDConexao = Cnx, .BDClasse = 2}
        Dim r As New o77AdvRec With {.Processo = "100-6", .codAdvReclam = "3", .Preponderante = 0}
        cr.Inclui(r)
        Assert.Equal(15, ErrNo(Sub() cr.Inclui(r)))
        Assert.Equal(4, cr.Proximo("100-6"))
        cr.AtualizaPrep("100-6", "3", 1)
        cr.AdvPreponderante = 1
        cr.Carrega("100-6", "")
        Assert.Equal(1, cr(1).Preponderante)
        cr.Exclui(r)
        Assert.Equal(45, ErrNo(Sub() cr.Edita(r)))
        Dim cd As New o77CadProcAdvDef With {.BDConexao = Cnx, .BDClasse = 2}
        Dim d As New o77AdvDef With {.Processo = "100-6", .codAdvDefesa = "5", .Preponderante = 1}
        cd.Inclui(d)
        Assert.Equal(15, ErrNo(Sub() cd.Inclui(d)))
        Assert.Equal(6, cd.Proximo("100-6"))
        d.Preponderante = 0
        cd.Edita(d)
        cd.Carrega("100-6", "5")
        Assert.Equal(0, cd(1).Preponderante)
        cd.Exclui(d)
        Assert.Equal(45, ErrNo(Sub() cd.Edita(d)))
        Dim cm As New o77CadProcMotRelv With {.BDConexao = Cnx, .BDClasse = 2}
        Dim m As New o77MotRelv With {.Processo = "100-6", .codMotivoRelv = "2"}
        cm.Inclui(m)
        Assert.Equal(15, ErrNo(Sub() cm.Inclui(m)))
        Assert.Equal(3, cm.Proximo("100-6"))
        cm.Edita(m)
        cm.Carrega("100-6", "")
        Assert.Equal("2", cm(1).codMotivoRelv)
        cm.Exclui(m)
        Assert.Equal(45, ErrNo(Sub() cm.Edita(m)))
    End Sub
End Class
