' Fills a process list grid and a detail form from the shared oCadProc object. Exibe configures
' the toolbar and a four-column grid header, stores the selection mode and a target process number
' in fModoExibe and sNumero, then calls sCarregaGrade and shows the form. The three grid loaders
' apply the situation and order option buttons to oCadProc, load processes, and write one row per
' process with a claimant summary and an open or closed status. When the form opens in selection
' mode with a number, the loader calls sCarregaObjeto, which reloads oCadProc with sNumero and
' copies the first process's fields, lookups, computed interest and total into the detail
' controls. Every loader sets fLoading and an hourglass cursor and restores both at its Sair
' label, including after an error.
Partial Friend Class f77CadProcesso
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' ModoSelecao is stored in fModoExibe and pNumero in sNumero before sCarregaGrade runs,
    ''' because the loader reads both to decide whether to open the matching process right after
    ''' filling the grid.
    ''' </summary>
    Public Sub Exibe(ModoSelecao As Boolean, pNumero As String)
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222221")
        fModoExibe = ModoSelecao
        sNumero = pNumero
        With grGrid 'A seguir, é definido o cabeçalho da grade
            .Cols = 4
            .Row = 0
            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 3000
            .Text = "Processo"
            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(1) = 7650
            .Text = "Reclamante"
            .Col = 2
            .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(2) = 1600
            .Text = "Situação"
            .Col = 3
            ' Column 3 has zero width, so it stays hidden; sCarregaGrade and sCarregaGradeFiltro
            ' write the raw, unformatted process number there, while column 0 may hold a masked
            ' version for display.
            .ColWidth(3) = 0
            .Text = ""
        End With
        ' Loading happens before Show, so the form appears already filled; in selection mode this
        ' load may also open the detail of sNumero.
        sCarregaGrade()
        Show()
    End Sub


    ''' <summary>
    ''' Forwards the flag to the toolbar, so a caller can change the title display after Exibe has
    ''' applied the session setting.
    ''' </summary>
    Public Sub MostraTituloTBar(Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the process list loaded for the session company, applying the
    ''' situation and order option buttons, formatting numbers by TipoCnjTst and summarising
    ''' claimants per row.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo Erro_
        Dim sNome As String
        Dim oCadReclamante As New o77CadReclamante
        Dim oReclamante As New o77Reclamante
        Dim i As Short
        Dim iPosic As Short
        sNome = ""
        ' The hourglass and fLoading stay set for the whole fill and are reset at Sair, which both
        ' the normal path and the error handler reach.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadReclamante
            ' oCadReclamante uses the session's database class and connection, since it is queried
            ' twice for every process row below.
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With 'Carrega a grade
        With grGrid
            .Rows = 1
            ' Setting Rows to 1 drops every previous data row, then the grid is preallocated at
            ' twice Height/230 rows; for a Height of 2300 that is 10 × 2 = 20 rows. Larger result
            ' sets grow the grid inside the loop, and smaller ones leave blank rows at the end.
            .Rows = (((.Height) / 230) * 2)
        End With
        i = 0
        With oCadProc
            '//Aqui, filtra se tá em aberto ( 1 ), encerrado ( 2 ) ou ambos ( 3 )
            If opSitProc(0).Value = True Then
                .SitProcesso = 1
            ElseIf opSitProc(1).Value = True Then
                .SitProcesso = 2
            Else
                .SitProcesso = 3
            End If
            ' Option 0 of opOrdemExib selects OrdemSet 1; any other choice selects 2.
            If opOrdemExib(0).Value = True Then
                .OrdemSet = 1
            Else
                .OrdemSet = 2
            End If
            ' The empty first argument is used for the list load, while sCarregaObjeto passes
            ' sNumero in the same position; the result is read from .Processos.
            .Carrega("", CR77LibLogin.HSIS.CodEmpresa)
            For Each oProc In .Processos
                i = i + 1
                With grGrid
                    ' Row 0 is the header, so process i goes in row i; with 20 rows the last index
                    ' is 19, so the 20th process sets Rows to 21.
                    If i > .Rows - 1 Then .Rows = i + 1
                    .Row = i
                    .Col = 0
                    ' TipoCnjTst 1 applies a 20-character mask grouped 7.2.4.1.2.4, and type 2 a
                    ' 17-character mask grouped 5-4-3-2-2-1, so 12345678901234567 becomes
                    ' 12345-6789-012-34-56-7; any other type shows the number as stored.
                    If oProc.TipoCnjTst = 1 Then
                        .Text = VBLibrary.VB6Methods.Format6(oProc.numero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
                    ElseIf oProc.TipoCnjTst = 2 Then
                        .Text = VBLibrary.VB6Methods.Format6(oProc.numero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
                    Else
                        .Text = oProc.numero
                    End If
                    ' iPosic remembers the row of the process Exibe asked for, comparing raw
                    ' numbers; if no row matches it keeps 0.
                    If sNumero = oProc.numero Then iPosic = i
                    .Col = 1
                    .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    ' Two claimant queries run per row: the first, with ReclPreponderante 1,
                    ' supplies the name from its first item; the second, with 0, decides whether
                    ' the cell is blank, the plain name, or the name with " e Outros" appended.
                    oCadReclamante.ReclPreponderante = 1
                    oCadReclamante.Carrega(oProc.numero, "")
                    If oCadReclamante.Contador > 0 Then
                        oReclamante = oCadReclamante.Reclamantes.Item(1)
                        sNome = oReclamante.NomeReclamante
                    Else
                        sNome = ""
                    End If
                    oCadReclamante.ReclPreponderante = 0
                    oCadReclamante.Carrega(oProc.numero, "")
                    If oCadReclamante.Contador > 0 Then
                        oReclamante = oCadReclamante.Reclamantes.Item(1)
                        ' With more than one claimant the name is cut to 50 characters first, so a
                        ' 60-character name and a Contador of 3 show its first 50 characters
                        ' followed by " e Outros".
                        If oCadReclamante.Contador > 1 Then
                            .Text = Strings.Left(sNome, 50) & " e Outros"
                        Else
                            .Text = sNome
                        End If
                    Else
                        ' When the second query returns nothing, the cell is cleared even if the
                        ' first query found a name.
                        .Text = ""
                    End If
                    .Col = 2
                    .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    ' Status depends only on whether DataEncerramento parses as a date, not on
                    ' SitProcesso; a blank value shows Aberto.
                    If VBLibrary.VB6Methods.IsDate6(oProc.DataEncerramento) Then
                        .Text = "Encerrado"
                    Else
                        .Text = "Aberto"
                    End If
                    .Col = 3
                    ' The hidden column receives the raw number, so the selected row keeps the
                    ' unformatted number next to the masked display.
                    .Text = oProc.numero
                End With
                ' DoEvents6 after each row lets the form repaint and handle input while a long
                ' list loads.
                VBLibrary.VB6Methods.DoEvents6()
            Next
            SSTab1.Enabled = True
            ' The detail is opened only when at least one row was loaded and Exibe was called in
            ' selection mode with a number.
            If i > 0 Then
                SSTab1.Enabled = True
                If fModoExibe And sNumero <> "" Then
                    ' sCarregaObjeto reloads oCadProc, so the loop over .Processos must already be
                    ' finished when it runs.
                    sCarregaObjeto()
                    grGrid.Row = iPosic
                    grGrid.Col = 0
                    ' Selects the whole matching row, from column 0 to the last column, before the
                    ' toolbar click.
                    grGrid.ColSel = grGrid.Cols - 1
                    ' The toolbar click runs with the matching row selected; fModoExibe is then
                    ' cleared so later reloads of the grid do not open the detail again.
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBotaoCL)
                    fModoExibe = False
                End If
            End If
        End With 'LIBERA OBJETOS DE TRABALHO TEMPORARIOS
Sair:
        fLoading = False
        oCadReclamante = Nothing
        oReclamante = Nothing
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' A runtime error during the fill shows a message titled Carga da Tela and resumes at Sair, so the
' cursor, fLoading and the temporary objects are still reset.
Erro_:
        J_sExibeMsg(Err, "Carga da Tela")
        Resume Sair
        Resume
    End Sub

    ''' <summary>
    ''' Same flow as sCarregaGrade, but the processes come from CarregaFiltros(pNro, pConteudo).
    ''' Column 0 shows the unmasked number.
    ''' </summary>
    Private Sub sCarregaGradeFiltro(pNro As Short, pConteudo As String)
        On Error GoTo Erro_
        Dim sNome As String
        Dim oCadReclamante As New o77CadReclamante
        Dim oReclamante As New o77Reclamante
        Dim iPosic As Short
        Dim i As Short
        sNome = ""
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadReclamante
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With 'Carrega a grade
        With grGrid
            .Rows = 1
            ' Same preallocation as sCarregaGrade: the grid is cleared to the header, then sized
            ' at twice Height/230 rows.
            .Rows = (((.Height) / 230) * 2)
        End With
        i = 0
        With oCadProc
            '//Aqui, filtra se tá em aberto ( 1 ), encerrado ( 2 ) ou ambos ( 3 )
            If opSitProc(0).Value = True Then
                .SitProcesso = 1
            ElseIf opSitProc(1).Value = True Then
                .SitProcesso = 2
            Else
                .SitProcesso = 3
            End If
            If opOrdemExib(0).Value = True Then
                .OrdemSet = 1
            Else
                .OrdemSet = 2
            End If
            ' pNro and pConteudo go unchanged to CarregaFiltros; SitProcesso and OrdemSet are set
            ' on oCadProc before this call, as in the unfiltered load.
            .CarregaFiltros(pNro, pConteudo)
            For Each oProc In .Processos
                i = i + 1
                With grGrid
                    If i > .Rows - 1 Then .Rows = i + 1
                    .Row = i
                    .Col = 0
                    .Text = oProc.numero
                    ' The comparison uses the raw number, the same form as sNumero passed to
                    ' Exibe.
                    If sNumero = oProc.numero Then iPosic = i
                    .Col = 1
                    .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    oCadReclamante.ReclPreponderante = 1
                    oCadReclamante.Carrega(oProc.numero, "")
                    If oCadReclamante.Contador > 0 Then
                        oReclamante = oCadReclamante.Reclamantes.Item(1)
                        sNome = oReclamante.NomeReclamante
                    Else
                        sNome = ""
                    End If
                    oCadReclamante.ReclPreponderante = 0
                    oCadReclamante.Carrega(oProc.numero, "")
                    If oCadReclamante.Contador > 0 Then
                        oReclamante = oCadReclamante.Reclamantes.Item(1)
                        If oCadReclamante.Contador > 1 Then
                            .Text = Strings.Left(sNome, 50) & " e Outros"
                        Else
                            .Text = sNome
                        End If
                    Else
                        .Text = ""
                    End If
                    .Col = 2
                    .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    If VBLibrary.VB6Methods.IsDate6(oProc.DataEncerramento) Then
                        .Text = "Encerrado"
                    Else
                        .Text = "Aberto"
                    End If
                    .Col = 3
                    .Text = oProc.numero
                End With
                VBLibrary.VB6Methods.DoEvents6()
            Next
            SSTab1.Enabled = True
            If i > 0 Then
                SSTab1.Enabled = True
                ' Exibe's own load clears fModoExibe after opening the process, so this branch is
                ' reached here only if that load did not open it, for example when the unfiltered
                ' list was empty.
                If fModoExibe And sNumero <> "" Then
                    sCarregaObjeto()
                    grGrid.Row = iPosic
                    grGrid.Col = 0
                    grGrid.ColSel = grGrid.Cols - 1
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBotaoCL)
                    fModoExibe = False
                End If
            End If
        End With
Sair:
        fLoading = False
        oCadReclamante = Nothing
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_:
        ' Errors here carry the title Carga da Tela (Filtros), which tells them apart from the
        ' unfiltered load.
        J_sExibeMsg(Err, "Carga da Tela (Filtros)")
        Resume Sair
    End Sub

    ''' <summary>
    ''' Fills the grid from the same unfiltered company load as sCarregaGrade, but column 0 always
    ''' gets the raw number and the grid is preallocated at Height/230 rows only, so a Height of
    ''' 2300 gives 10 rows.
    ''' </summary>
    Private Sub sCarregaGradePedidos()
        On Error GoTo Erro_
        Dim sNome As String
        Dim oCadReclamante As New o77CadReclamante
        Dim oReclamante As New o77Reclamante
        Dim iPosic As Short
        Dim i As Short
        sNome = ""
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadReclamante
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With 'Carrega a grade
        With grGrid
            .Rows = 1
            .Rows = (((.Height) / 230))
        End With
        i = 0
        With oCadProc
            If opSitProc(0).Value = True Then
                .SitProcesso = 1
            ElseIf opSitProc(1).Value = True Then
                .SitProcesso = 2
            Else
                .SitProcesso = 3
            End If
            If opOrdemExib(0).Value = True Then
                .OrdemSet = 1
            Else
                .OrdemSet = 2
            End If
            .Carrega("", CR77LibLogin.HSIS.CodEmpresa)
            For Each oProc In .Processos
                i = i + 1
                With grGrid
                    If i > .Rows - 1 Then .Rows = i + 1
                    .Row = i
                    .Col = 0
                    .Text = oProc.numero
                    If sNumero = oProc.numero Then iPosic = i
                    .Col = 1
                    .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    oCadReclamante.ReclPreponderante = 1
                    oCadReclamante.Carrega(oProc.numero, "")
                    If oCadReclamante.Contador > 0 Then
                        oReclamante = oCadReclamante.Reclamantes.Item(1)
                        sNome = oReclamante.NomeReclamante
                    Else
                        sNome = ""
                    End If
                    oCadReclamante.ReclPreponderante = 0
                    oCadReclamante.Carrega(oProc.numero, "")
                    If oCadReclamante.Contador > 0 Then
                        oReclamante = oCadReclamante.Reclamantes.Item(1)
                        If oCadReclamante.Contador > 1 Then
                            .Text = Strings.Left(sNome, 50) & " e Outros"
                        Else
                            .Text = sNome
                        End If
                    Else
                        .Text = ""
                    End If
                    .Col = 2
                    .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    If VBLibrary.VB6Methods.IsDate6(oProc.DataEncerramento) Then
                        .Text = "Encerrado"
                    Else
                        .Text = "Aberto"
                    End If
                End With
                VBLibrary.VB6Methods.DoEvents6()
            Next
            SSTab1.Enabled = True
            If i > 0 Then
                SSTab1.Enabled = True
                ' Opening follows the same rules as sCarregaGrade: row iPosic is selected across
                ' all columns, the toolbar button is clicked and the mode flag is cleared.
                If fModoExibe And sNumero <> "" Then
                    sCarregaObjeto()
                    grGrid.Row = iPosic
                    grGrid.Col = 0
                    grGrid.ColSel = grGrid.Cols - 1
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBotaoCL)
                    fModoExibe = False
                End If
            End If
        End With 'LIBERA OBJETOS DE TRABALHO TEMPORARIOS
Sair:
        fLoading = False
        oCadReclamante = Nothing
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_:
        J_sExibeMsg(Err, "Carga da Tela")
        Resume Sair
    End Sub

    ''' <summary>
    ''' Loads the process in sNumero into the detail controls: its own fields first, then names for
    ''' codes, vara, preposto and outorgante lookups, the month count, interest and total, and
    ''' finally three queries whose first rows override the advocate and claimant fields.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo Erro_
        Dim oDados As ADODB.Recordset
        Dim oVara As o77Vara
        Dim oPreposto As o77Preposto
        Dim oOutorgante As o77Outorgante
        Dim oRecCol As New o77RecmteColab
        Dim sSql As String
        Dim vRetValor As Double
        sSql = ""
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        ' txNumero is disabled while an existing process is displayed; nothing in this method
        ' enables it again.
        txNumero.Enabled = False
        With oCadProc
            ' This replaces the list the grid was built from; the process used is the first item,
            ' oCadProc(1), and no control is filled when the collection is Nothing or empty.
            .Carrega(sNumero, CR77LibLogin.HSIS.CodEmpresa)
            If Not .Processos Is Nothing Then
                If .Processos.Count > 0 Then
                    oProc = oCadProc(1)
                    With oProc
                        ' The mask groups digits as the grid's column-0 format does for the same
                        ' TipoCnjTst, and the matching check box is ticked; any other type clears
                        ' the mask and both boxes.
                        If .TipoCnjTst = 1 Then
                            txNumero.Mask = "#######,##,####,#,##,####"
                            chkCnjTst(0).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                        ElseIf .TipoCnjTst = 2 Then
                            txNumero.Mask = "#####-####-###-##-##-#"
                            chkCnjTst(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                        Else
                            txNumero.Mask = ""
                            chkCnjTst(0).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                            chkCnjTst(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                        End If
                        txNumero.Text = .numero
                        ' The claim text is stored across six fields and shown as one concatenated
                        ' string.
                        txReclamacao.Text = .Reclamacao1 & .Reclamacao2 & .Reclamacao3 & .Reclamacao4 & .Reclamacao5 & .Reclamacao6
                        txDataEntrada.Text = .DataEntrada
                        txDataEncerramento.Text = .DataEncerramento
                        txVaraJunta.Text = .VaraJunta
                        ' All amounts use #,##0.00, two decimals with thousands grouping, so
                        ' 1234.5 shows as 1,234.50 under a locale with comma grouping.
                        TxGrauRisco.Text = VBLibrary.VB6Methods.Format6(.GrauRisco, "#,##0.00", 0, 0)
                        txValorEstimado.Text = VBLibrary.VB6Methods.Format6(.ValorEstimado, "#,##0.00", 0, 0)
                        txProvisao.Text = VBLibrary.VB6Methods.Format6(.Provisao, "#,##0.00", 0, 0)
                        txValorEstimPedido.Text = VBLibrary.VB6Methods.Format6(.ValorEstimPedido, "#,##0.00", 0, 0)
                        txValorLiquidado.Text = VBLibrary.VB6Methods.Format6(.ValorLiquidado, "#,##0.00", 0, 0)
                        txValorINSS.Text = VBLibrary.VB6Methods.Format6(.ValorINSS, "#,##0.00", 0, 0)
                        txValorFGTS.Text = VBLibrary.VB6Methods.Format6(.ValorFGTS, "#,##0.00", 0, 0)
                        txValorCustas.Text = VBLibrary.VB6Methods.Format6(.ValorCustas, "#,##0.00", 0, 0)
                        ' A code box stays empty when Val of the code is 0 or less, but the name
                        ' lookup beside it still receives the raw code.
                        txCodAdvRecte.Text = If(Val(.CodAdvRecte) > 0, .CodAdvRecte, "")
                        lblAdvRecte.Caption = J_fNomeAdvogado(.CodAdvRecte)
                        txCodAdvDefesa.Text = If(Val(.codAdvDefesa) > 0, .codAdvDefesa, "")
                        lblAdvDefesa.Caption = J_fNomeAdvogado(.codAdvDefesa)
                        txCodJuiz.Text = If(Val(.CodJuiz) > 0, .CodJuiz, "")
                        lblJuiz.Caption = J_fNomeJuiz(.CodJuiz)
                        ' Comarca and region names come from CR_fGetDescrCarac, keyed by a
                        ' category name and the numeric value of the code.
                        txComarca.Text = If(Val(.CodComarca) > 0, .CodComarca, "")
                        lblComarca.Caption = oModObj.CR_fGetDescrCarac("COMARCA", VBLibrary.VB6SpecialMethods.ByVal6(.CodComarca))
                        txRegiao.Text = If(Val(.CodRegiao) > 0, .CodRegiao, "")
                        '// Com base no codigo da região, traz o nome da Região
                        lblRegiao.Caption = oModObj.CR_fGetDescrCarac("REGIAO", VBLibrary.VB6SpecialMethods.ByVal6(.CodRegiao))
                        txemail1.Text = .Email1
                        txemail2.Text = .Email2
                        txemail3.Text = .Email3
                        txemail4.Text = .Email4
                        txemail5.Text = .Email5
                        ' Each option group is set only for its listed codes, 1 to 3 or 1 to 2;
                        ' any other value leaves that group unchanged.
                        If .TipoProbabilidade = 1 Then
                            opProbabilidade(0).Value = True
                        ElseIf .TipoProbabilidade = 2 Then
                            opProbabilidade(1).Value = True
                        ElseIf .TipoProbabilidade = 3 Then
                            opProbabilidade(2).Value = True
                        End If
                        If .TipoSituacao = 1 Then
                            opSituacao(0).Value = True
                        ElseIf .TipoSituacao = 2 Then
                            opSituacao(1).Value = True
                        End If
                        If .TipoIntegracao = 1 Then
                            opIntegracao(0).Value = True
                        ElseIf .TipoIntegracao = 2 Then
                            opIntegracao(1).Value = True
                        End If
                        If .EventoFuturo = 1 Then
                            opChance(0).Value = True
                        ElseIf .EventoFuturo = 2 Then
                            opChance(1).Value = True
                        ElseIf .EventoFuturo = 3 Then
                            opChance(2).Value = True
                        End If
                        ' A vara code above 0 replaces the free-text VaraJunta loaded above with
                        ' the registered Denominacao and locks the field; the lookup reads the
                        ' code back from txtCodigoVara.Text.
                        If Val(.CodigoVara) > 0 Then
                            txtCodigoVara.Text = .CodigoVara
                            Dim oCadVara As New o77CadVara
                            With oCadVara
                                .BDConexao = CR77LibLogin.HSIS.BDConexao
                                .BDClasse = CR77LibLogin.HSIS.BDClasse
                                .Carrega(txtCodigoVara.Text)
                                oVara = .Varas.Item(1)
                                txVaraJunta.Text = oVara.Denominacao
                                txVaraJunta.Enabled = False
                                oVara = Nothing
                            End With
                        End If
                        ' The preposto label starts with NomeExtenso and is replaced by the
                        ' person's name when the preposto has a person code above 0.
                        If Val(.CodPreposto) > 0 Then
                            txtCodPreposto.Text = .CodPreposto
                            With New o77CadPreposto
                                .BDConexao = CR77LibLogin.HSIS.BDConexao
                                .BDClasse = CR77LibLogin.HSIS.BDClasse
                                .Carrega(VBLibrary.VB6SpecialMethods.ByVal6(txtCodPreposto.Text))
                                oPreposto = .Prepostos.Item(1)
                                lblDenPreposto.Caption = oPreposto.NomeExtenso
                                If oPreposto.CodPessoa > 0 Then
                                    lblDenPreposto.Caption = oModObj.CR_fGetNomePessoa(oPreposto.CodPessoa)
                                End If
                                oPreposto = Nothing
                            End With
                        End If
                        ' The outorgante label shows NomeExtenso of the first outorgante loaded
                        ' for the code.
                        If Val(.CodOutorgante) > 0 Then
                            txtCodOutorgante.Text = .CodOutorgante
                            With New o77CadOutorgante
                                .BDConexao = CR77LibLogin.HSIS.BDConexao
                                .BDClasse = CR77LibLogin.HSIS.BDClasse
                                .Carrega(txtCodOutorgante.Text)
                                oOutorgante = .Outorgantes.Item(1)
                                lblDenOutorgante.Caption = oOutorgante.NomeExtenso
                                oOutorgante = Nothing
                            End With
                        End If
                        ' The month count runs from DataEntrada to DataEncerramento, or to today
                        ' while no closing date is set; DateDiff with "m" counts month boundaries
                        ' crossed, so the last day of one month to the first of the next counts as
                        ' 1.
                        If Trim(.DataEncerramento) <> "" Then
                            nQtdMeses = VBLibrary.VB6VariantMethods.DateDiff6("m", .DataEntrada, .DataEncerramento, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        Else
                            nQtdMeses = VBLibrary.VB6VariantMethods.DateDiff6("m", .DataEntrada, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        End If
                        ' The same month count is handed to f77CadHistPedidos through
                        ' QuandidadeMeses.
                        f77CadHistPedidos.QuandidadeMeses = nQtdMeses
                        ' Interest is simple: ValorEstimPedido × months × PercentualJuros / 100,
                        ' so 10,000.00 over 12 months at 1% gives 1,200.00.
                        txJuros.Text = VBLibrary.VB6Methods.Format6(((.ValorEstimPedido * nQtdMeses) * (J_Opcoes.PercentualJuros / 100)), "#,##0.00", 0, 0)
                        lblJuros.Caption = "Percentual de Juros: " & VBLibrary.VB6Methods.Format6(J_Opcoes.PercentualJuros, "#,##0.00", 0, 0) & " %"
                        ' The total adds the interest as shown in txJuros.Text to the liquidated,
                        ' costs, FGTS and INSS amounts, so 5,000 + 300 + 200 + 100 + 1,200 gives
                        ' 6,800.00.
                        vRetValor = .ValorLiquidado + .ValorCustas + .ValorFGTS + .ValorINSS + txJuros.Text
                        lblTotal.Caption = VBLibrary.VB6Methods.Format6(vRetValor, "#,##0.00", 0, 0)
                        ' Deposit amounts are shown only for these two CustomID values; for any
                        ' other the box is left as it was.
                        If CR77LibLogin.HSIS.CustomID = "DMS0000" Or CR77LibLogin.HSIS.CustomID = "CST0226" Then
                            txValorDepRecursais.Text = VBLibrary.VB6Methods.Format6(.ValorDepRecursais, "#,##0.00", 0, 0)
                        End If
                        ' Each of the three queries uses placeholders that oSQL.CR_Traduz turns
                        ' into the SQL it executes; a failed translation raises error 1019 with
                        ' the message and generated SQL, which jumps to Erro_.
                        sSql = "SELECT codAdvReclam FROM CPJ_PROCESSO_ADV_RECLAMANTE"
                        sSql = sSql & " WHERE Processo =$[" & .numero & "]"
                        sSql = sSql & " AND Preponderante >= %1"
                        With oSQL
                            If .CR_Traduz(sSql, False) Then
                                oDados = CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado)
                            Else
                                Err.Raise(1019, "sCarregaObjeto", .CR_MsgErro & vbCrLf & .CR_SQLGerado, "HUMANUS")
                            End If
                        End With
                        ' Only the first returned row is used; when one exists it overrides the
                        ' advocate code and name set from the process record above.
                        If Not oDados.EOF Then
                            txCodAdvRecte.Text = "" & oDados.Fields("codAdvReclam").Value
                            lblAdvRecte.Caption = J_fNomeAdvogado(oDados.Fields("codAdvReclam").Value)
                        End If
                        oDados.Close()
                        sSql = "SELECT codAdvDefesa FROM CPJ_PROCESSO_ADV_DEFESA"
                        sSql = sSql & " WHERE Processo =$[" & .numero & "]"
                        sSql = sSql & " AND Preponderante >= %1"
                        With oSQL
                            If .CR_Traduz(sSql, False) Then
                                oDados = CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado)
                            Else
                                Err.Raise(1019, "sCarregaObjeto", .CR_MsgErro & vbCrLf & .CR_SQLGerado, "HUMANUS")
                            End If
                        End With
                        If Not oDados.EOF Then
                            txCodAdvDefesa.Text = "" & oDados.Fields("codAdvDefesa").Value
                            lblAdvDefesa.Caption = J_fNomeAdvogado(oDados.Fields("codAdvDefesa").Value)
                        End If
                        oDados.Close()
                        ' The claimant query fills person, filial and company codes and looks up
                        ' names from them; with no row these boxes keep their earlier content.
                        sSql = "SELECT CodPessoa, NomeReclamante, NroFilial, CodEmpresa FROM CPJ_PROCESSO_RECTE"
                        sSql = sSql & " WHERE Processo =$[" & .numero & "]"
                        sSql = sSql & " AND Preponderante >= %1"
                        With oSQL
                            If .CR_Traduz(sSql, False) Then
                                oDados = CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado)
                            Else
                                Err.Raise(1019, "sCarregaObjeto", .CR_MsgErro & vbCrLf & .CR_SQLGerado, "HUMANUS")
                            End If
                        End With
                        If Not oDados.EOF Then
                            txReclamante.Text = "" & oDados.Fields("CodPessoa").Value
                            lblReclamante.Caption = "" & oDados.Fields("NomeReclamante").Value
                            txFilial.Text = "" & oDados.Fields("NroFilial").Value
                            lblFilial.Caption = oModObj.CR_fGetNomeFilial(txFilial.Text)
                            txEmpresa.Text = "" & oDados.Fields("CodEmpresa").Value
                            lblEmpresa.Caption = oModObj.CR_fBuscaEmpNome(txEmpresa.Text)
                        End If
                        oDados.Close()
                    End With
                End If
            End If
        End With
        Dim oCadAdvCPJ As New o77CadAdvogado
        With oCadAdvCPJ
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With
' Sair runs after success and after an error, closing the last recordset if it is still open, as
' when an error strikes between Execute and Close.
Sair:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        If Not oDados Is Nothing Then
            If oDados.State = ADODB.ObjectStateEnum.adStateOpen Then oDados.Close()
            oDados = Nothing
        End If
        Exit Sub
Erro_:
        ' Errors are reported as Busca Dados and control resumes at Sair so the cursor, fLoading
        ' and the recordset are still reset.
        J_sExibeMsg(Err, "Busca Dados")
        Resume Sair
    End Sub

End Class
