Imports PrcJud

' The registers keyed by a code: each through its own class as the screens call it.
<Collection("db")>
Public Class CadastroTests
    ' A note longer than two 250-character columns, with characters SQL must escape.
    Private Shared ReadOnly Nota As String = "O'Brien \ 50% #1 @x [a]] " & New String("x"c, 480)

    <Fact>
    Public Sub Juiz()
        Dim c As New o77CadJuiz With {.BDConexao = Cnx, .BDClasse = 2}
        Dim o As New o77Juiz With {.Codigo = c.Proximo(), .Nome = "Dra. D'Ávila", .Observacao = Nota, .CodigoVara = 3}
        c.Inclui(o)
        Assert.Equal(15, ErrNo(Sub() c.Inclui(o)))
        c.Carrega(o.Codigo)
        Assert.Equal({"Dra. D'Ávila", Nota, "3"}, {c(1).Nome, c(1).Observacao, CStr(c(1).CodigoVara)})
        Assert.Equal(o.Codigo + 1, c.Proximo())
        o.Observacao = "curta"
        c.Edita(o)
        c.Carrega(0, 3)
        Assert.Equal("curta", c(c.Contador).Observacao)
        c.Exclui(o)
        Assert.Equal(45, ErrNo(Sub() c.Edita(o)))
    End Sub

    <Fact>
    Public Sub Vara()
        Dim c As New o77CadVara With {.BDConexao = Cnx, .BDClasse = 2}
        Dim o As New o77Vara With {.CodigoVara = c.Proximo(), .Denominacao = "1ª Vara"}
        c.Inclui(o)
        Assert.Equal(15, ErrNo(Sub() c.Inclui(o)))
        o.Denominacao = "2ª Vara"
        c.Edita(o)
        c.Carrega(o.CodigoVara)
        Assert.Equal("2ª Vara", c(1).Denominacao)
        c.Exclui(o)
        Assert.Equal(45, ErrNo(Sub() c.Edita(o)))
    End Sub

    <Fact>
    Public Sub AdvogadoEEscritorio()
        Dim ce As New o77CadEscritAdvocacia With {.BDConexao = Cnx, .BDClasse = 2}
        Dim e As New o77EscritAdvocacia With {.CodEscritorio = 0, .NomeFantasia = "Silva & Souza", .Email = "a@b.com", .CodEndereco = 1}
        Assert.Equal(13, ErrNo(Sub() ce.Inclui(e)))
        e.CodEscritorio = ce.ProximoCodigo()
        ce.Inclui(e)
        Assert.Equal(15, ErrNo(Sub() ce.Inclui(e)))
        Dim ca As New o77CadAdvogado With {.BDConexao = Cnx, .BDClasse = 2}
        Dim a As New o77Advogado With {.Codigo = ca.Proximo(), .Nome = "Ana", .OAB = "SP1", .CodEscritorio = e.CodEscritorio, .Defende = 2, .DIDtEmissao = "05/03/2010", .Observacao = Nota}
        ca.Inclui(a)
        Assert.Equal(15, ErrNo(Sub() ca.Inclui(a)))
        ca.Carrega(a.Codigo, 2)
        Assert.Equal({"05/03/2010", Nota}, {ca(1).DIDtEmissao, ca(1).Observacao})
        a.DIDtEmissao = ""
        ca.Edita(a)
        ca.Carrega(a.Codigo)
        Assert.Equal("", ca(1).DIDtEmissao)
        ce.CarregaAdvogados(e.CodEscritorio)
        Assert.Equal(1, ce.Advogados.Count)
        e.RazaoSocial = "S&S Ltda"
        ce.Edita(e)
        ce.Carrega(e.CodEscritorio)
        Assert.Equal({"S&S Ltda", "a@b.com"}, {ce(1).RazaoSocial, ce(1).Email})
        ca.Exclui(a)
        ce.Exclui(e.CodEscritorio)
        Assert.Equal(45, ErrNo(Sub() ca.Edita(a)))
        Assert.Equal(45, ErrNo(Sub() ce.Edita(e)))
    End Sub

    <Fact>
    Public Sub Endereco()
        Dim c As New o77CadEndereco With {.BDConexao = Cnx, .BDClasse = 2}
        Dim o As New o77Endereco With {.Codigo = c.Proximo(), .Logradouro = "Rua A", .CEP = "01001000", .DDD = 11, .Estado = "SP"}
        c.Inclui(o)
        Assert.Equal(15, ErrNo(Sub() c.Inclui(o)))
        o.Numero = "12"
        c.Edita(o)
        c.Carrega(o.Codigo)
        Assert.Equal({"Rua A", "12", "11"}, {c(1).Logradouro, c(1).Numero, CStr(c(1).DDD)})
        c.Exclui(o)
        Assert.Equal(45, ErrNo(Sub() c.Edita(o)))
    End Sub

    <Fact>
    Public Sub TipoFase()
        Dim c As New o77CadTipoFase With {.BDConexao = Cnx, .BDClasse = 2}
        Dim o As New o77TipoFase With {.Codigo = c.Proximo(), .Denominacao = "Audiência", .CodInstancia = "1", .Observacao = Nota}
        c.Inclui(o)
        Assert.Equal(15, ErrNo(Sub() c.Inclui(o)))
        o.CodInstancia = "2"
        c.Edita(o)
        c.Carrega(o.Codigo)
        Assert.Equal({"2", Nota}, {c(1).CodInstancia, c(1).Observacao})
        c.Exclui(o)
        Assert.Equal(45, ErrNo(Sub() c.Edita(o)))
    End Sub

    <Fact>
    Public Sub Motivos()
        Dim ca As New o77CadMotivoAudiencia With {.BDConexao = Cnx, .BDClasse = 2}
        Dim a As New o77MotivoAudiencia With {.Codigo = ca.Proximo(), .Denominacao = "Adiada"}
        ca.Inclui(a)
        Assert.Equal(15, ErrNo(Sub() ca.Inclui(a)))
        a.Denominacao = "Redesignada"
        ca.Edita(a)
        ca.Carrega(a.Codigo)
        Assert.Equal("Redesignada", ca(1).Denominacao)
        ca.Exclui(a)
        Assert.Equal(45, ErrNo(Sub() ca.Edita(a)))
        Dim cd As New o77CadMotivoDeposito With {.BDConexao = Cnx, .BDClasse = 2}
        Dim d As New o77MotivoDeposito With {.Codigo = cd.Proximo(), .Denominacao = "Recursal"}
        cd.Inclui(d)
        Assert.Equal(15, ErrNo(Sub() cd.Inclui(d)))
        d.Denominacao = "Garantia"
        cd.Edita(d)
        cd.Carrega(d.Codigo)
        Assert.Equal("Garantia", cd(1).Denominacao)
        cd.Exclui(d)
        Assert.Equal(45, ErrNo(Sub() cd.Edita(d)))
    End Sub

    <Fact>
    Public Sub OutorganteEPreposto()
        Dim co As New o77CadOutorgante With {.BDConexao = Cnx, .BDClasse = 2}
        Dim o As New o77Outorgante With {.CodOutorgante = co.Proximo(), .CodEmpresa = "0001", .NroFilial = 1, .NomeExtenso = "João", .DIDtEmissao = "31/12/1999", .CodCBO2002 = "2410-05"}
        co.Inclui(o)
        Assert.Equal(15, ErrNo(Sub() co.Inclui(o)))
        o.Profissao = "Advogado"
        co.Edita(o)
        co.Carrega(o.CodOutorgante)
        Assert.Equal({"João", "31/12/1999", "Advogado", "1"}, {co(1).NomeExtenso, co(1).DIDtEmissao, co(1).Profissao, CStr(co(1).NroFilial)})
        co.Exclui(o)
        Assert.Equal(45, ErrNo(Sub() co.Edita(o)))
        Dim cp As New o77CadPreposto With {.BDConexao = Cnx, .BDClasse = 2}
        Dim p As New o77Preposto With {.CodPreposto = cp.Proximo(), .CodPessoa = 0, .NomeExtenso = "Maria", .DIDtEmissao = "01/02/2003", .EndCEP = "01001000"}
        cp.Inclui(p)
        Assert.Equal(15, ErrNo(Sub() cp.Inclui(p)))
        p.EndCidade = "Santos"
        cp.Edita(p)
        cp.Carrega(p.CodPreposto)
        Assert.Equal({"Maria", "01/02/2003", "Santos"}, {cp(1).NomeExtenso, cp(1).DIDtEmissao, cp(1).EndCidade})
        cp.Exclui(p)
        Assert.Equal(45, ErrNo(Sub() cp.Edita(p)))
    End Sub

    <Fact>
    Public Sub SemConexao()
        Assert.Equal(1002, ErrNo(Sub() Call New o77CadJuiz With {.BDClasse = 2}.Carrega(1)))
        Assert.Equal(1002, ErrNo(Sub() Call New o77CadProcesso With {.BDClasse = 2}.Inclui(New o77Processo)))
    End Sub
End Class
