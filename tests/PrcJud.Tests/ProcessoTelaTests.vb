Imports PrcJud
Imports VBLibrary

' The case screen f77CadProcesso and its print f77CadProcImp, driven through their own handlers.
<Collection("db")>
Public Class ProcessoTelaTests
    Implements IDisposable
    ''' <summary>
    ''' Drives the case screen and its print screen through their own controls, then checks what
    ''' they show, the rows written and the audit line. The constructor gives the screens a parent
    ''' form and the report connection, and swaps message boxes for a hook that records each prompt
    ''' in Msgs and answers Yes; Dispose removes that hook and any pick-list chooser. Botao presses
    ''' a toolbar button by code, Clica raises a control's Click, and Lista and Escolhe read and
    ''' pick grid rows by the case number in column 3. The constants are the button codes that Botao
    ''' casts to crEnumTBBotoes.
    ''' </summary>
    Private Const INCLUI As Short = 3, EDITA As Short = 4, EXCLUI As Short = 5, SALVA As Short = 6, IMPRIME As Short = 8
    ''' <summary>
    ''' Prompt texts in the order the screen raised them; tests assert it is empty, or clear it
    ''' right before the step whose prompts they count.
    ''' </summary>
    Private ReadOnly Msgs As New List(Of String)

    Public Sub New()
        ' A parent form is made only when none exists yet, so every test after the first reuses
        ' it.
        If FMDI Is Nothing Then FMDI = New Windows.Forms.Form
        CRLib80.CRConexao.Conexao = Cnx
        oModObj.CR_CodEmpresa = HSIS.CodEmpresa
        J_sCarregaOpcoes()
        ' Every prompt is answered Yes, so confirmations such as the delete question go ahead
        ' without a dialog.
        VB6Methods.MsgBoxResponde = Function(p, b, t)
                                        Msgs.Add(p)
                                        Return MsgBoxResult.Yes
                                    End Function
        ' Printing sends the report without a preview window; ImprimeComFiltros reads what was
        ' sent from LastReport.
        CRRelMgr80.CRGerenciadorRelatorios.MostraPrevia = False
    End Sub

    ''' <summary>
    ''' Both hooks are shared statics, so they are reset here; otherwise a later test would keep
    ''' writing prompts into this instance's Msgs.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        VB6Methods.MsgBoxResponde = Nothing
        CRLib80.CRLista.Escolha = Nothing
    End Sub

    Private Shared Sub Clica(ByVal c As Windows.Forms.Control)
        ' OnClick is protected, so it is reached by reflection; Invoke dispatches virtually, so an
        ' override in the grid class runs too, as with a real click.
        GetType(Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub Botao(ByVal f As Object, ByVal b As Short)
        ' f is taken as Object and bound late, so the same helper serves the case screen, the
        ' print screen and the pickers; for example SALVA, 6, is cast to the enum and clicked.
        f.CRTBAR1.CR_ClicaBotao(CType(b, CRToolBar80.crEnumTBBotoes))
    End Sub

    Private Shared Function Abre() As f77CadProcesso
        Dim f As New f77CadProcesso
        ' The form is loaded before Exibe; once Abre returns the grid already lists cases, which
        ' ListaEFiltros checks at once.
        VB6Methods.Load6(f)
        f.Exibe(False, 0)
        Return f
    End Function

    ' The numbers the grid lists (the hidden column 3 that a click reads).
    Private Shared Function Lista(ByVal f As f77CadProcesso) As String
        Dim s As New List(Of String)
        ' Row 0 is the header. Blank number cells are skipped, and the space-joined result, such
        ' as "200-2 200-1", lets tests check order as well as content; an empty grid gives "".
        For r = 1 To f.grGrid.Rows - 1
            If f.grGrid.TextMatrix(r, 3) <> "" Then s.Add(f.grGrid.TextMatrix(r, 3))
        Next
        Return String.Join(" ", s)
    End Function

    ' Picks the grid row of the number as a user clicks it.
    Private Shared Sub Escolhe(ByVal f As f77CadProcesso, ByVal n As String)
        For r = 1 To f.grGrid.Rows - 1
            ' Row is set before Click because the click handler reads the selected row; only the
            ' first match is used, and a missing number throws instead of clicking nothing.
            If f.grGrid.TextMatrix(r, 3) = n Then f.grGrid.Row = r : Clica(f.grGrid) : Exit Sub
        Next
        Throw New Exception(n & " not in grid")
    End Sub

    ' A mouse click on the grid cell (r, c) as the grid gets it: button down and up, then Click.
    Private Shared Sub ClicaCelula(ByVal g As VB6MSFlexGrid, ByVal r As Integer, ByVal c As Integer)
        ' GetCellDisplayRectangle takes the column first; the point is 2 pixels inside the cell's
        ' top-left corner so it falls inside that cell.
        Dim rc = g.GetCellDisplayRectangle(c, r, False)
        Dim m As New Windows.Forms.MouseEventArgs(Windows.Forms.MouseButtons.Left, 1, rc.X + 2, rc.Y + 2, 0)
        ' Down and up come before Click, in the order a real mouse gives them, so the grid can
        ' take its row from the pointer instead of from a Row set beforehand.
        For Each n In {"OnMouseDown", "OnMouseUp"}
            GetType(Windows.Forms.Control).GetMethod(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {m})
        Next
        Clica(g)
    End Sub

    Private Shared Sub Reclamante(ByVal n As String, ByVal nome As String, ByVal cpf As String)
        Dim cr As New o77CadReclamante With {.BDConexao = Cnx, .BDClasse = 2}
        ' Proximo(n) gives the next identification within case n; company "0001" and branch 1
        ' match the company the tests restore and the branch in the print filter.
        cr.Inclui(New o77Reclamante With {.Processo = n, .Identificacao = CStr(cr.Proximo(n)), .NomeReclamante = nome, .CPF = cpf, .CodEmpresa = "0001", .NroFilial = 1, .Preponderante = 1})
    End Sub

    <Fact>
    Public Sub IncluiMostraEditaExclui()
        ' A 20-digit number; under the mask below it splits 7, 2, 4, 1, 2 and 4 digits, so the
        ' grid later shows 0001234.25.2024.5.02.0001.
        Const N As String = "00012342520245020001"
        ' A vara and a judge with fresh codes, so the case can point to them and show their names
        ' once it is reopened.
        Dim cv As New o77CadVara With {.BDConexao = Cnx, .BDClasse = 2}
        Dim v As New o77Vara With {.CodigoVara = cv.Proximo(), .Denominacao = "3ª Vara do Trabalho"}
        cv.Inclui(v)
        Dim cj As New o77CadJuiz With {.BDConexao = Cnx, .BDClasse = 2}
        Dim j As New o77Juiz With {.Codigo = cj.Proximo(), .Nome = "Dr. Juiz Teste", .CodigoVara = v.CodigoVara}
        cj.Inclui(j)
        Dim f = Abre()
        Botao(f, INCLUI)
        ' Ticking this box switches the number to the mask asserted next, and it is saved as
        ' TipoCnjTst 1.
        f.chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked
        Assert.Equal("#######,##,####,#,##,####", f.txNumero.Mask)
        f.txNumero.Text = N
        f.txDataEntrada.Text = "10/01/2024"
        f.txDataEncerramento.Text = "10/01/2025"
        ' Amounts use a comma as the decimal sign and are read back as text in the same form.
        f.txValorEstimPedido.Text = "1000,00"
        f.txValorLiquidado.Text = "500,00"
        f.txComarca.Text = "2"
        f.txRegiao.Text = "15"
        f.txtCodigoVara.Text = CStr(v.CodigoVara)
        f.txCodJuiz.Text = CStr(j.Codigo)
        f.txemail1.Text = "rh@empresa.com"
        Botao(f, SALVA)
        ' A NULL column concatenates to "", which lets the check after the edit see the cleared
        ' closing date as "".
        Dim Col = Function(c As String) "" & Q("SELECT " & c & " FROM CPJ_PROCESSO WHERE Numero = '" & N & "'")
        ' Only the first 10 characters, the date, of the read-back entry date are compared.
        Assert.Equal({"1", "10/01/2024", "1000,00", "rh@empresa.com"}, {Col("TipoCnjTst"), Col("DataEntrada").Substring(0, 10), Col("ValorEstimPedido"), Col("Email1")})
        Assert.Equal("Cad. Processos/Inclui/Processo: " & N, Q("SELECT Texto FROM SIS_TRILHA_AUDITORIA ORDER BY Id DESC LIMIT 1"))
        Reclamante(N, "MARIA DA SILVA", "12345678909")
        ' Phase and hearing rows are inserted directly so that the delete later must also remove
        ' them; the loop over four tables checks this.
        Cnx.Execute("INSERT INTO CPJ_PROCESSO_FASE (Numero, TipoFase, DataFase) VALUES ('" & N & "', 7, '2024-02-01')")
        Cnx.Execute("INSERT INTO CPJ_FASE_AUDIENCIA (Processo, CodFase, DataFase, DataAudiencia) VALUES ('" & N & "', 7, '2024-02-01', '2024-03-01')")
        ' After Cancel the list shows open cases only, and N has a closing date, so it is absent
        ' until the closed-cases option is chosen.
        Botao(f, CRToolBar80.crEnumTBBotoes.CRTBCANCELA)
        Assert.DoesNotContain(N, Lista(f))
        f.opSitProc(1).Value = True
        Escolhe(f, N)
        Assert.Equal("", String.Join("|", Msgs))
        ' Comarca 2 and região 15 are shown by name. In the check after the existing comment, the
        ' 120,00 interest plus the 500,00 liquidated value gives the 620,00 total.
        Assert.Equal({"Dr. Juiz Teste", "3ª Vara do Trabalho", "Campinas", "15ª Região", "MARIA DA SILVA"}, {f.lblJuiz.Caption, f.txVaraJunta.Text, f.lblComarca.Caption, f.lblRegiao.Caption, f.lblReclamante.Caption})
        ' 12 months of 1 % on 1.000,00
        Assert.Equal({"120,00", "620,00"}, {f.txJuros.Text, f.lblTotal.Caption})
        Botao(f, EDITA)
        ' Clearing the closing date reopens the case, so it appears when all cases are listed.
        f.txDataEncerramento.Text = ""
        f.txValorCustas.Text = "30,5"
        ' Option index 2 is saved as TipoProbabilidade 3, and "30,5" is saved as 30,50.
        f.opProbabilidade(2).Value = True
        Botao(f, SALVA)
        Assert.Equal({"", "30,50", "3"}, {Col("DataEncerramento"), Col("ValorCustas"), Col("TipoProbabilidade")})
        ' A new case starts at "Provável", whatever the case shown before.
        Botao(f, INCLUI)
        ' Option 0 is set again even though the case just shown had option 2.
        Assert.True(f.opProbabilidade(0).Value)
        Botao(f, CRToolBar80.crEnumTBBotoes.CRTBCANCELA)
        f.opSitProc(2).Value = True
        Assert.Contains(N, Lista(f))
        ' The row is found by the hidden number column, and column 0 of that row holds the masked
        ' number.
        Dim linha = Enumerable.Range(1, f.grGrid.Rows - 1).First(Function(r) f.grGrid.TextMatrix(r, 3) = N)
        Assert.Equal("0001234.25.2024.5.02.0001", f.grGrid.TextMatrix(linha, 0))
        Escolhe(f, N)
        ' Cleared so that the delete confirmation is the only prompt counted; the hook answers
        ' Yes.
        Msgs.Clear()
        Botao(f, EXCLUI)
        Assert.Single(Msgs)
        ' The delete must remove the case together with its claimant, phase and hearing rows.
        For Each t In {"CPJ_PROCESSO WHERE Numero", "CPJ_PROCESSO_RECTE WHERE Processo", "CPJ_PROCESSO_FASE WHERE Numero", "CPJ_FASE_AUDIENCIA WHERE Processo"}
            Assert.Equal(0L, Q("SELECT COUNT(*) FROM " & t & " = '" & N & "'"))
        Next
        Assert.DoesNotContain(N, Lista(f))
        f.Close()
        ' The judge is removed before the vara it points to.
        cj.Exclui(j)
        cv.Exclui(v)
    End Sub

    ' Excluir answered No reloads the list on the last case; a click on the first case then picks it.
    <Fact>
    Public Sub CliqueAposRecargaPegaOCasoClicado()
        Dim c As New o77CadProcesso With {.BDConexao = Cnx, .BDClasse = 2}
        For Each n In {"T14-1", "T14-2"}
            ' Two cases under company T14, so that the screen lists exactly these two once the
            ' company is switched.
            c.Inclui(New o77Processo With {.numero = n, .CodEmpresa = "T14", .DataEntrada = "01/01/2024"})
        Next
        ' Set before Abre, because the screen lists the cases of the current company when it
        ' opens.
        HSIS.CodEmpresa = "T14"
        Try
            Dim f = Abre()
            Dim resposta = MsgBoxResult.No
            ' This hook reads resposta at call time, so one hook can answer No and then Yes; it
            ' does not record prompts.
            VB6Methods.MsgBoxResponde = Function(p, b, t) resposta
            ' Row 2 picks T14-2; the delete is answered No, which keeps the case and reloads the
            ' list.
            ClicaCelula(f.grGrid, 2, 0)
            Botao(f, EXCLUI)
            resposta = MsgBoxResult.Yes
            ' After the reload, a click on row 1 must show T14-1, not the case picked before the
            ' reload.
            ClicaCelula(f.grGrid, 1, 0)
            Assert.Equal("T14-1", f.txNumero.Text)
            Botao(f, EXCLUI)
            ' Only T14-1 is deleted, so T14-2 is left.
            Assert.Equal("T14-2", Lista(f))
            f.Close()
        Finally
            ' The company and both rows are restored even when an assertion fails.
            HSIS.CodEmpresa = "0001"
            For Each n In {"T14-1", "T14-2"}
                c.Exclui(New o77Processo With {.numero = n})
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ListaEFiltros()
        Dim c As New o77CadProcesso With {.BDConexao = Cnx, .BDClasse = 2}
        c.Inclui(New o77Processo With {.numero = "200-1", .CodEmpresa = "0001", .DataEntrada = "05/05/2024"})
        c.Inclui(New o77Processo With {.numero = "200-2", .CodEmpresa = "0001", .DataEntrada = "01/01/2020", .DataEncerramento = "01/06/2021"})
        ' 200-3 belongs to another company and never appears; 200-1 is open and 200-2 is closed.
        c.Inclui(New o77Processo With {.numero = "200-3", .CodEmpresa = "0002", .DataEntrada = "01/01/2020"})
        Reclamante("200-1", "JOSÉ ALVES", "11111111111")
        Reclamante("200-2", "ANA JOSEFA", "22222222222")
        Dim f = Abre()
        Assert.Equal("200-1", Lista(f))
        ' Option 0 lists open cases, 1 closed cases and 2 all cases.
        f.opSitProc(1).Value = True
        Assert.Equal("200-2", Lista(f))
        f.opSitProc(2).Value = True
        Assert.Equal("200-1 200-2", Lista(f))
        ' Order option 1 puts 200-2, entered in 2020, ahead of 200-1, entered in 2024.
        f.opOrdemExib(1).Value = True
        Assert.Equal("200-2 200-1", Lista(f))
        Clica(f.cmdFiltro)
        Assert.True(f.FrameFiltro.Visible)
        ' Lower-case "jos" with the default argument option finds JOSÉ ALVES but not ANA JOSEFA;
        ' running the search also hides the filter frame.
        f.txArgumento.Text = "jos"
        Clica(f.cmdBuscaNome)
        Assert.Equal("200-1", Lista(f))
        Assert.False(f.FrameFiltro.Visible)
        ' With argument option 1 the same text also finds ANA JOSEFA.
        f.optArgum(1).Value = True
        f.txArgumento.Text = "jos"
        Clica(f.cmdBuscaNome)
        Assert.Equal("200-2 200-1", Lista(f))
        ' The name search respects the status option, so open-only leaves 200-1.
        f.opSitProc(0).Value = True
        Clica(f.cmdBuscaNome)
        Assert.Equal("200-1", Lista(f))
        f.opSitProc(2).Value = True
        ' The CPF is typed with punctuation and still finds the claimant saved as plain digits.
        f.txeArgumentoCPF.Text = "222.222.222-22"
        Clica(f.cmdBuscaCPF)
        Assert.Equal("200-2", Lista(f))
        f.txeProcesso.Text = "200-1"
        Clica(f.cmdBuscaProcesso)
        Assert.Equal("200-1", Lista(f))
        Escolhe(f, "200-1")
        Assert.Equal({"200-1", "JOSÉ ALVES"}, {f.txNumero.Text, f.lblReclamante.Caption})
        ' Restore brings back the full list, still in order option 1.
        Clica(f.cmdRestaura)
        Assert.Equal("200-2 200-1", Lista(f))
        f.Close()
        For Each n In {"200-1", "200-2", "200-3"}
            c.Exclui(New o77Processo With {.numero = n})
        Next
    End Sub

    <Fact>
    Public Sub DataOuValorErradoNaoSalva()
        Dim f = Abre()
        Botao(f, INCLUI)
        f.txNumero.Text = "300-1"
        ' 31/02 is not a date and is refused; 29/02/2024 passes because 2024 is a leap year, and
        ' then "1,2,3" is refused as an amount.
        f.txDataEntrada.Text = "31/02/2024"
        Msgs.Clear()
        Botao(f, SALVA)
        f.txDataEntrada.Text = "29/02/2024"
        f.txValorCustas.Text = "1,2,3"
        Botao(f, SALVA)
        ' One prompt for each refused save, and no row written.
        Assert.Equal(2, Msgs.Count)
        Assert.Equal(0L, Q("SELECT COUNT(*) FROM CPJ_PROCESSO WHERE Numero = '300-1'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ListasESeletores()
        Dim f = Abre()
        Botao(f, INCLUI)
        Dim cod = ""
        ' The chooser returns the index of the row whose first column equals cod, read at call
        ' time; FindIndex gives -1 when none matches.
        CRLib80.CRLista.Escolha = Function(t, l) l.ToList().FindIndex(Function(r) r(0) = cod)
        cod = "2" : Clica(f.cmdPlist(2))
        cod = "15" : Clica(f.cmdPlist(3))
        ' With cod "" the região chosen before is cleared, as the assertion shows.
        cod = "" : Clica(f.cmdPlist(3))
        CRLib80.CRLista.Escolha = Nothing
        Assert.Equal({"2", "Campinas", "", ""}, {f.txComarca.Text, f.lblComarca.Caption, f.txRegiao.Text, f.lblRegiao.Caption})
        Dim cv As New o77CadVara With {.BDConexao = Cnx, .BDClasse = 2}
        Dim v As New o77Vara With {.CodigoVara = cv.Proximo(), .Denominacao = "Vara Seletor"}
        cv.Inclui(v)
        Dim cj As New o77CadJuiz With {.BDConexao = Cnx, .BDClasse = 2}
        Dim j As New o77Juiz With {.Codigo = cj.Proximo(), .Nome = "Juiz Seletor", .CodigoVara = v.CodigoVara}
        cj.Inclui(j)
        ' A preposto and an outorgante inserted directly under company 0001, branch 1, so the
        ' pickers can list them.
        Cnx.Execute("INSERT INTO CPJ_PREPOSTO (CodPreposto, CodPessoa, NomeExtenso) VALUES (901, 0, 'Preposto Seletor')")
        Cnx.Execute("INSERT INTO CPJ_OUTORGANTE (CodOutorgante, CodEmpresa, NroFilial, NomeExtenso) VALUES (902, '0001', 1, 'Outorgante Seletor')")
        ' Each button opens a picker; Seleciona picks the row by its shown text, and the code and
        ' name come back to the case screen.
        Clica(f.cmdVara) : Seleciona(Of f77CadVara)(v.Denominacao)
        Clica(f.cmdJuiz) : Seleciona(Of f77CadJuiz)(j.Nome)
        Clica(f.cmdPreposto) : Seleciona(Of f77CadPreposto)("Preposto Seletor")
        Clica(f.cmdOutorgante) : Seleciona(Of f77CadOutorgante)("Outorgante Seletor")
        Assert.Equal({CStr(v.CodigoVara), "Vara Seletor", CStr(j.Codigo), "Juiz Seletor", "901", "Preposto Seletor", "902", "Outorgante Seletor"},
                     {f.txtCodigoVara.Text, f.txVaraJunta.Text, f.txCodJuiz.Text, f.lblJuiz.Caption, f.txtCodPreposto.Text, f.lblDenPreposto.Caption, f.txtCodOutorgante.Text, f.lblDenOutorgante.Caption})
        f.Close()
        Cnx.Execute("DELETE FROM CPJ_PREPOSTO WHERE CodPreposto = 901")
        Cnx.Execute("DELETE FROM CPJ_OUTORGANTE WHERE CodOutorgante = 902")
        cj.Exclui(j)
        cv.Exclui(v)
    End Sub

    ' In the picker that the button opened: the grid row that shows the text, then Selecionar.
    Private Shared Sub Seleciona(Of T As VB6Form)(ByVal texto As String)
        ' The last open form of type T is the picker the button just opened; CallByName reads its
        ' grid, which VB6Form does not expose.
        Dim p = Windows.Forms.Application.OpenForms.OfType(Of T)().Last()
        Dim g As VB6MSFlexGrid = CallByName(p, "grGrid", CallType.Get)
        For r = 1 To g.Rows - 1
            For k = 0 To g.Cols - 1
                ' Row then Click, as a user selects; Exit For leaves only the column loop.
                If g.TextMatrix(r, k) = texto Then g.Row = r : Clica(g) : Exit For
            Next
        Next
        ' The click can already close the picker; otherwise toolbar button 2 confirms the choice.
        If Not p.IsDisposed Then Botao(p, 2)
    End Sub

    <Fact>
    Public Sub ImprimeComFiltros()
        ' Phase types are inserted first so that the print screen's list has entries; code 715 is
        ' shown as "07-15".
        Cnx.Execute("INSERT INTO CPJ_TIPO_FASE (Codigo, Denominacao) VALUES (715, 'Audiência'), (1203, 'Recurso'), (1301, 'Execução')")
        Dim f = Abre()
        Botao(f, IMPRIME)
        Assert.Equal("", String.Join("|", Msgs))
        ' Exactly one print form must be open.
        Dim p = Windows.Forms.Application.OpenForms.OfType(Of f77CadProcImp)().Single()
        Assert.Equal("07-15 - Audiência", p.lstTpFases.List(0))
        p.txDataEntradaI.Text = "01/01/2024"
        p.txDataEntradaF.Text = "31/12/2024"
        p.lstTpFases.Selected(0) = True
        p.lstTpFases.Selected(1) = True
        p.txCodAdvRecte.Text = "3"
        p.txProcesso.Text = "200-1"
        Botao(p, IMPRIME)
        Assert.Equal("", String.Join("|", Msgs))
        ' Each filled field adds an AND term: company and branch, the entry date range as
        ' Date(...) to Date(...), the two selected phases joined by OR inside parentheses, the
        ' lawyer code and the case number.
        Assert.Equal("{CPJ_PROCESSO.CodEmpresa} = '0001' AND {CPJ_PROCESSO_RECTE.NroFilial} = 1 AND {CPJ_PROCESSO.DataEntrada} in Date(2024,1,1) to  Date(2024,12,31) AND ({CPJ_PROCESSO_FASE.TipoFase} = 715 OR {CPJ_PROCESSO_FASE.TipoFase} = 1203) AND {CPJ_PROCESSO.CodAdvRecte} = 3 AND {CPJ_PROCESSO.Numero} = '200-1'", CRRelMgr80.CRGerenciadorRelatorios.LastReport.SelectionFormula)
        p.lstTpFases.Selected(2) = True
        ' A third phase and a closing start date with no end date give exactly one prompt.
        p.txDataEncI.Text = "01/02/2024"
        Msgs.Clear()
        Botao(p, IMPRIME)
        Assert.Single(Msgs)
        p.Close()
        f.Close()
        ' Empties the phase types table.
        Cnx.Execute("DELETE FROM CPJ_TIPO_FASE")
    End Sub
End Class
