' Event handlers for the process registration form: its toolbar commands, grid selection, and the
' change, key and focus events of its fields. The toolbar handler adds, edits, deletes, saves,
' cancels, prints and returns a selected process. Shared state ties the handlers together. A grid
' click puts the chosen number in sNumero and loads oProc through sCarregaObjeto before Edit or
' Delete act on it. INCLUI and EDITA set fInclusao, which SALVA reads to decide between
' oCadProc.Inclui and Edita. Field Change handlers switch the toolbar pattern only when fLoading
' is False.
Imports VBLibrary
Imports VBLibrary.VBRUN
Imports CRLib80
Imports CRSegMgr80
Imports CRToolBar80

Partial Class f77CadProcesso
    Inherits VB6Form

    '#################################################
    '              Métodos das Barras
    '#################################################

    Private Sub CRTBAR1_Clicado(ByVal button As VB6Button) Handles CRTBAR1.Clicado

        ' Any runtime error in any branch jumps to Trata_Erro, which shows it and resumes at
        ' Padrao so the mouse pointer is restored.
        On Error GoTo Trata_Erro
        Select Case button.Key

            ' SAI unloads the form and leaves at once, skipping the pointer reset at Padrao.
            Case "SAI"

                'Fechamento do form
                '-----------------------------------------------------------------
                VB6Methods.Unload6(Me)
                Exit Sub
                '-----------------------------------------------------------------

            Case "SELECT"

                'Fechamento do form - Seleção
                '-----------------------------------------------------------------
                RaiseEvent Selecao(oProc)
                ' The Selecao event is raised before unloading, so the listener receives oProc
                ' while the form still exists.
                VB6Methods.Unload6(Me)
                Exit Sub
                '-----------------------------------------------------------------

            Case "EDITA"

                'verifica privelegios do usuario (nivel 2 = atualizacao)
                '----------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPriv_Atualizacao, 0) Then Exit Sub
                ' Marks the save as an update, so a later SALVA calls oCadProc.Edita instead of
                ' Inclui.
                fInclusao = False
                '----------------------------------------------------------------

                'Ativa e desativa os botões necessários
                '----------------------------------------------------------------
                SSTab1.Tab = 1
                ' The detail buttons are enabled here because the process already exists. The two
                ' chkCnjTst boxes are locked, so the cause type can only be chosen while
                ' including.
                cmdPedidos.Enabled = True
                cmdAdvDefesa.Enabled = True
                cmdAdvReclam.Enabled = True
                cmdemails.Enabled = True
                cmdMotivoRel.Enabled = True
                chkCnjTst(1).Enabled = False
                chkCnjTst(0).Enabled = False
                '----------------------------------------------------------------

                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                ' Same toolbar pattern the grid click sets after loading a process.
                CRTBAR1.CR_SetBarra("2112111")

            Case "INCLUI"

                'verifica privelegios do usuario (nivel 2 = atualizacao)
                '----------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPriv_Atualizacao, 0) Then Exit Sub
                '-----------------------------------------------------------------

                'limpa a tela e define que é inclusao
                '-----------------------------------------------------------------
                sLimpaTela()
                ' Routes the next SALVA to oCadProc.Inclui.
                fInclusao = True
                ' Clears the selected number so no process picked earlier in the grid stays
                ' attached to the new record.
                sNumero = ""
                ' Starts interest at a formatted zero; the total computed in SALVA would also
                ' treat a blank value as 0.
                txJuros.Text = VB6Methods.Format6(0, "#,##0.00", 0, 0)
                ' The number box is enabled for typing the new process number.
                txNumero.Enabled = True

                '-----------------------------------------------------------------
                CRTBAR1.CR_SetBarra("2222121")


                'ativa a aba inclusao
                '-----------------------------------------------------------------
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
                '-----------------------------------------------------------------

                'Desativa e ativa os botões necessários
                '----------------------------------------------------------------
                cmdPedidos.Enabled = False
                cmdReclamentes.Enabled = False
                cmdFases.Enabled = False
                cmdAdvDefesa.Enabled = False
                cmdAdvReclam.Enabled = False
                cmdemails.Enabled = False
                cmdMotivoRel.Enabled = False
                chkCnjTst(1).Enabled = True
                chkCnjTst(0).Enabled = True
                '----------------------------------------------------------------

                'da foco para o campo do numero
                '-----------------------------------------------------------------
                txNumero.SetFocus()
                '-----------------------------------------------------------------

            Case "EXCLUI"

                'verifica se tem permissao (nivel 3 = exclusao)
                '-----------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPriv_Exclusao, 0) Then Exit Sub
                '-----------------------------------------------------------------

                'se não estiver em vazio pode verificar se realmente quer deletar
                '-----------------------------------------------------------------
                If oErr.CR_Msg(12, 292, "Confirmação") = vbYes Then

                    ' The number sent for deletion comes from sNumero, set by the grid click,
                    ' while the audit line uses txNumero.Text; the grid click puts the same value
                    ' in both.
                    oProc.numero = sNumero
                    oCadProc.Exclui(oProc)
                    ' After the deletion is recorded, execution falls through to the Cancel click
                    ' below, which clears the form and reloads the grid.
                    oAudit.CR_Registra("Cad. Processos/Exclui/Número: " & txNumero.Text)

                Else
                    CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CRTBCANCELA)
                    ' Both answers trigger the Cancel button once. The jump keeps the declined path
                    ' from reaching the second click after End If.
                    GoTo Padrao
                End If
                '-----------------------------------------------------------------

                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CRTBCANCELA)

            Case "SALVA"

                'verifica privelegios do usuario (nivel 2 = atualizacao)
                '-----------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPriv_Atualizacao, 0) Then Exit Sub

                '-----------------------------------------------------------------


                ''verifica datas
                ''-----------------------------------------------------------------
                If Not VB6Methods.IsDate6(txDataEntrada.FormattedText) Then
                    ' An invalid entry date stops the save before oProc is touched or anything is
                    ' persisted. Each amount check below follows the same pattern: show the
                    ' message, focus the field, exit.
                    oErr.CR_ExibeErros(22, "", 16, "Critica", 1)
                    txDataEntrada.SetFocus()
                    Exit Sub
                End If

                '-----------------------------------------------------------------
                'Verificar se o valor está vazio; se estiver, gravar como 0
                If Trim(txValorEstimado.Text) = "" Then
                    ' A blank amount is replaced by "0" so the numeric check passes and the stored
                    ' value is zero. Text such as "abc" still fails the check at the next step.
                    txValorEstimado.Text = "0"
                End If
                If Not VB6Methods.IsNumeric6(txValorEstimado.Text) Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txValorEstimado.SetFocus()
                    Exit Sub
                End If
                '-----------------------------------------------------------------


                '-----------------------------------------------------------------
                'Verificar se o valor está vazio; se estiver, gravar como 0
                If Trim(txValorLiquidado.Text) = "" Then
                    txValorLiquidado.Text = "0"
                End If
                If Not VB6Methods.IsNumeric6(txValorLiquidado.Text) Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txValorLiquidado.SetFocus()
                    Exit Sub
                End If

                '-----------------------------------------------------------------
                'Verificar se o valor está vazio; se estiver, gravar como 0
                If Trim(txProvisao.Text) = "" Then
                    txProvisao.Text = "0"
                End If
                If Not VB6Methods.IsNumeric6(txProvisao.Text) Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txProvisao.SetFocus()
                    Exit Sub
                End If
                '-----------------------------------------------------------------
                'Verificar se o valor está vazio; se estiver, gravar como 0
                If Trim(TxGrauRisco.Text) = "" Then
                    TxGrauRisco.Text = "0"
                End If
                If Not VB6Methods.IsNumeric6(TxGrauRisco.Text) Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    TxGrauRisco.SetFocus()
                    Exit Sub
                End If
                'Verificar se o valor está vazio; se estiver, gravar como 0
                If Trim(txValorINSS.Text) = "" Then
                    txValorINSS.Text = 0
                End If
                If Not VB6Methods.IsNumeric6(txValorINSS.Text) Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txValorINSS.SetFocus()
                    Exit Sub
                End If

                '-----------------------------------------------------------------
                'Verificar se o valor está vazio; se estiver, gravar como 0
                If Trim(txValorFGTS.Text) = "" Then
                    txValorFGTS.Text = 0
                End If
                If Not VB6Methods.IsNumeric6(txValorFGTS.Text) Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txValorFGTS.SetFocus()
                    Exit Sub
                End If
                '-----------------------------------------------------------------

                '-----------------------------------------------------------------
                'Verificar se o valor está vazio; se estiver, gravar como 0
                If Trim(txValorCustas.Text) = "" Then
                    txValorCustas.Text = 0
                End If
                If Not VB6Methods.IsNumeric6(txValorCustas.Text) Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txValorCustas.SetFocus()
                    Exit Sub
                End If
                '-----------------------------------------------------------------

                '-----------------------------------------------------------------
                'Verificar se o valor está vazio; se estiver, gravar como 0
                If Trim(txValorEstimPedido.Text) = "" Then
                    txValorEstimPedido.Text = "0"
                End If
                If Not VB6Methods.IsNumeric6(txValorEstimPedido.Text) Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txValorEstimPedido.SetFocus()
                    Exit Sub
                End If
                '-----------------------------------------------------------------

                'Atualiza o objeto do processo
                '-----------------------------------------------------------------
                MousePointer = MousePointerConstants.vbHourglass
                ' Every screen value is copied into oProc here, only after all validations have
                ' passed.
                With oProc
                    .numero = txNumero.Text
                    ' The complaint text is split into six 250-character slices. For example, a
                    ' 600-character text fills Reclamacao1 with characters 1–250, Reclamacao2 with
                    ' 251–500 and Reclamacao3 with 501–600. Mid returns an empty string for slices
                    ' 4–6, and anything past character 1500 is not stored.
                    .Reclamacao1 = Mid(txReclamacao.Text, 1, 250)
                    .Reclamacao2 = Mid(txReclamacao.Text, 251, 250)
                    .Reclamacao3 = Mid(txReclamacao.Text, 501, 250)
                    .Reclamacao4 = Mid(txReclamacao.Text, 751, 250)
                    .Reclamacao5 = Mid(txReclamacao.Text, 1001, 250)
                    .Reclamacao6 = Mid(txReclamacao.Text, 1251, 250)
                    .DataEntrada = txDataEntrada.FormattedText
                    ' An empty closing date is stored as an empty string rather than the formatted
                    ' mask text. That empty value selects the branch that counts months up to
                    ' today.
                    If ((CRBiblioteca.GetTextBoxValue(txDataEncerramento)) = "") Then
                        .DataEncerramento = ""
                    Else
                        .DataEncerramento = txDataEncerramento.FormattedText
                    End If
                    .VaraJunta = txVaraJunta.Text
                    .ValorEstimado = txValorEstimado.Text
                    .ValorLiquidado = txValorLiquidado.Text
                    .ValorINSS = txValorINSS.Text
                    .ValorFGTS = txValorFGTS.Text
                    .ValorCustas = txValorCustas.Text
                    ' Val yields 0 for blank text and reads only the leading digits, so "12a"
                    ' becomes 12.
                    .CodAdvRecte = Val(txCodAdvRecte.Text)
                    .codAdvDefesa = Val(txCodAdvDefesa.Text)
                    .CodJuiz = Val(txCodJuiz.Text)
                    .CodEmpresa = HSIS.CodEmpresa
                    .GrauRisco = TxGrauRisco.Text
                    .Provisao = txProvisao.Text
                    .CodComarca = Val(txComarca.Text)
                    .CodRegiao = Val(txRegiao.Text)
                    .Email1 = txemail1.Text 'pego qual é o campo da tela e passar para o canpo do processo na tabela.
                    .Email2 = txemail2.Text
                    .Email3 = txemail3.Text
                    .Email4 = txemail4.Text
                    .Email5 = txemail5.Text

                    'Carrega valor de TIPOS(Opções)
                    '*****VERIFICA QUAL É A PROBABILIDADE****
                    Select Case True
                        ' Select Case True takes the first checked option in index order. If none
                        ' is checked, the property keeps whatever oProc already held. The
                        ' situation, integration and chance blocks below work the same way.
                        Case opProbabilidade(0).Value
                            .TipoProbabilidade = 1
                        Case opProbabilidade(1).Value
                            .TipoProbabilidade = 2
                        Case opProbabilidade(2).Value
                            .TipoProbabilidade = 3
                    End Select
                    '*****VERIFICA QUAL É A SITUAÇÃO****
                    Select Case True
                        Case opSituacao(0).Value
                            .TipoSituacao = 1
                        Case opSituacao(1).Value
                            .TipoSituacao = 2
                    End Select
                    '*****VERIFICA QUAL O TIPO DE INTEGRAÇÃO****
                    Select Case True
                        Case opIntegracao(0).Value
                            .TipoIntegracao = 1
                        Case opIntegracao(1).Value
                            .TipoIntegracao = 2
                    End Select
                    '*****VERIFICA QUAL É A CHANCE****
                    Select Case True
                        Case opChance(0).Value
                            .EventoFuturo = 1
                        Case opChance(1).Value
                            .EventoFuturo = 2
                        Case opChance(2).Value
                            .EventoFuturo = 3
                    End Select
                    '*****VERIFICA QUAL A CAUSA****
                    Select Case True
                        ' If both boxes are checked, index 0 wins and the value is 1. If neither
                        ' is checked, the Case Else stores 0.
                        Case chkCnjTst(0).Value
                            .TipoCnjTst = 1
                        Case chkCnjTst(1).Value
                            .TipoCnjTst = 2
                        Case Else
                            .TipoCnjTst = 0
                    End Select
                    ' Prefixing "0" leaves the numeric value unchanged, so "150" becomes "0150".
                    ' The field was already forced to "0" when blank, so a blank field yields
                    ' "00".
                    .ValorEstimPedido = "0" & txValorEstimPedido.Text 'adicionado o vamor estimado de pedido paraaparecer valores

                    .CodigoVara = Val(txtCodigoVara.Text)
                    .CodPreposto = Val(txtCodPreposto.Text)
                    .CodOutorgante = Val(txtCodOutorgante.Text)

                    If Trim(.DataEncerramento) <> "" Then
                        ' DateDiff with "m" counts calendar-month boundaries crossed, not full
                        ' months. An entry on 31 Jan with a closing on 1 Feb gives 1, and entry
                        ' and closing in the same month give 0.
                        nQtdMeses = VB6VariantMethods.DateDiff6("m", .DataEntrada, .DataEncerramento, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    Else
                        nQtdMeses = VB6VariantMethods.DateDiff6("m", .DataEntrada, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    End If
                    ' The month count is handed to the pedidos history form through its
                    ' QuandidadeMeses property.
                    f77CadHistPedidos.QuandidadeMeses = nQtdMeses

                End With

                '-----------------------------------------------------------------

                'Envia o objeto para a classe de persistencia
                '-----------------------------------------------------------------
                If fInclusao = True Then
                    ' fInclusao, set by INCLUI or EDITA, decides which persistence call runs.
                    oCadProc.Inclui(oProc)
                Else
                    oCadProc.Edita(oProc)
                End If

                '-----------------------------------------------------------------
                oAudit.CR_Registra("Cad. Processos/" & If(fInclusao, "Inclui/", "Edita/") & "Processo: " & oProc.numero)

                'Mostra o valor total do processo
                '-----------------------------------------------------------------
                Dim nTotal As Double
                ' The total adds the liquidated value, costs, FGTS, INSS and interest, with blank
                ' interest taken as 0. For example, 1000 + 200 + 50 + 30 with no interest gives
                ' 1280, shown through the "#,##0.00" pattern with regional separators.
                nTotal = oProc.ValorLiquidado + oProc.ValorCustas + oProc.ValorFGTS + oProc.ValorINSS + If(Trim(txJuros.Text) = "", 0, txJuros.Text)
                lblTotal.Caption = VB6Methods.Format6(nTotal, "#,##0.00", 0, 0)
                '-----------------------------------------------------------------

                CRTBAR1.CR_SetBarra("2222121")

                ' After a successful insert, later saves of the same screen go through Edita, so
                ' the process is not inserted twice.
                fInclusao = False

                'Desativa e ativa os botões necessários
                '----------------------------------------------------------------
                cmdPedidos.Enabled = True
                cmdReclamentes.Enabled = True
                cmdFases.Enabled = True
                cmdAdvDefesa.Enabled = True
                cmdAdvReclam.Enabled = True
                cmdemails.Enabled = True
                cmdMotivoRel.Enabled = True
                '----------------------------------------------------------------

            Case "CANCELA"

                ' Cancel returns to the list tab, disables the edit tab and clears the screen.
                ' sCarregaGrade then refreshes the grid, which also shows a deletion that just
                ' happened.
                CRTBAR1.CR_SetBarra("1222221")

                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False
                sLimpaTela()

                'Desativa e ativa os botões necessários
                '----------------------------------------------------------------
                cmdReclamentes.Enabled = True
                cmdFases.Enabled = True
                'vamos simular que a pessoa clicou em pesquisar
                sCarregaGrade()
                '----------------------------------------------------------------


            Case "IMPRIME"

                'verifica privelegios do usuario (nivel 4 = leitura)
                '-----------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPriv_Leitura, 0) Then Exit Sub

                '-----------------------------------------------------------------

                f77CadProcImp.Show(0, Nothing)

                ' After showing the print form modeless (style 0), pending window messages run
                ' before the handler continues.
                VB6Methods.DoEvents6()

        End Select

' Common exit reached by every branch that does not leave early, including the declined delete and
' the error path. It puts the pointer back from the hourglass set during SALVA.
Padrao:

        MousePointer = MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:

        ' Resume Padrao clears the error state and continues at the common exit.
        J_sExibeMsg(Err(), "Operação")
        Resume Padrao
        Resume
End Sub

''' <summary>
''' fAdvRec, set wherever the lawyer search form is opened, decides whether the chosen lawyer fills
''' the claimant's fields or the defence's fields.
''' </summary>
Private Sub fCadAdv_Selecao(ByVal Advogado As o77Advogado) Handles fCadAdv.Selecao
'eventos acontecem nesta classe de advogado e tem que retornar dados para onde ela foi chamada
    If fAdvRec Then
        txCodAdvRecte.Text = Advogado.Codigo
        lblAdvRecte.Caption = Advogado.Nome
    Else
        txCodAdvDefesa.Text = Advogado.Codigo
        lblAdvDefesa.Caption = Advogado.Nome
    End If


End Sub

''' <summary>
''' Column 3 holds the process number. A blank cell or row 0 counts as no selection and clears
''' sNumero.
''' </summary>
Private Sub grGrid_Click() Handles grGrid.Click
    With grGrid
        .Col = 3
        If (.Text = "") Or (.Row = 0) Then
            sNumero = ""
            CRTBAR1.CR_SetBarra("1222221")
        Else
            sNumero = .Text
            ' The number goes to both sNumero and the text box before sCarregaObjeto loads the
            ' full process into oProc.
            txNumero.Text = sNumero
            'com o numero, pode buscar todos os dados
            sCarregaObjeto()
            'agora que ja tem o objeto do Processo correto carregado, vamos preencher a tela
            CRTBAR1.CR_SetBarra("2112111")
            ' Setting Col to 0 and ColSel to the last column highlights the whole clicked row.
            .Col = 0
            .ColSel = .Cols - 1
        End If
    End With

End Sub

''' <summary>
''' Same selection as a single click, but it then presses Edit. The EDITA branch still checks the
''' user's update privilege before opening the edit tab.
''' </summary>
Private Sub grGrid_DblClick() Handles grGrid.DblClick
    With grGrid
        .Col = 3
        If (.Text = "") Or (.Row = 0) Then
            sNumero = ""
            CRTBAR1.CR_SetBarra("1222221")
        Else
            sNumero = .Text
            txNumero.Text = sNumero
            'com o numero, pode buscar todos os dados
            sCarregaObjeto()

            'agora que ja tem o objeto do Processo correto carregado, vamos preencher a tela
            CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crCRTBAR1Editar)
            ' Col is still 3 here, so the highlighted range runs from column 3 to the last column.
            .ColSel = .Cols - 1
        End If
    End With

End Sub

''' <summary>
''' Option changes made while fLoading is False switch the toolbar to the pattern every edited field
''' uses, so the screen is treated as changed.
''' </summary>
Private Sub opChance_Click(ByRef Index As Short)
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub opIntegracao_Click(ByRef Index As Short)
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

''' <summary>
''' Changing the display order or the situation filter reloads the grid immediately, with no
''' fLoading check.
''' </summary>
Private Sub opOrdemExib_Click(ByRef Index As Short)
    sCarregaGrade()
End Sub

Private Sub opProbabilidade_Click(ByRef Index As Short)
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub


Private Sub opSitProc_Click(ByRef Index As Short)
    sCarregaGrade()
End Sub

Private Sub opSituacao_Click(ByRef Index As Short)
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

''' <summary>
''' Leaving the edit tab, which is tab 1, triggers a cancel.
''' </summary>
Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
    ' PreviousTab is the tab being left, not the one being entered.
    If PreviousTab = 1 Then
        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CRTBCANCELA)
    End If
End Sub

Private Sub txArgumento_Change() Handles txArgumento.Change
    ' The name search button is enabled only while the argument is not empty. The CPF and process
    ' search boxes below follow the same rule.
    If txArgumento.Text = "" Then
        cmdBuscaNome.Enabled = False
    Else
        cmdBuscaNome.Enabled = True
    End If
End Sub

Private Sub txCodAdvDefesa_Change() Handles txCodAdvDefesa.Change
    ' While fLoading is True, filling the code fields leaves the toolbar as it is. Only later user
    ' edits mark the screen as changed.
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txCodAdvRecte_Change() Handles txCodAdvRecte.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txCodJuiz_Change() Handles txCodJuiz.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txComarca_Change() Handles txComarca.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txDataEncerramento_Change() Handles txDataEncerramento.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txDataEntrada_Change() Handles txDataEntrada.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txeArgumentoCPF_Change() Handles txeArgumentoCPF.Change
    If txeArgumentoCPF.Text = "" Then
        cmdBuscaCPF.Enabled = False
    Else
        cmdBuscaCPF.Enabled = True
    End If
End Sub

Private Sub txemail1_Change() Handles txemail1.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txemail2_Change() Handles txemail2.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txemail3_Change() Handles txemail3.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txemail4_Change() Handles txemail4.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txemail5_Change() Handles txemail5.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txEmpresa_Change() Handles txEmpresa.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")

End Sub

Private Sub txeProcesso_Change() Handles txeProcesso.Change
    If txeProcesso.Text = "" Then
        cmdBuscaProcesso.Enabled = False
    Else
        cmdBuscaProcesso.Enabled = True
    End If
End Sub

Private Sub txFilial_Change() Handles txFilial.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub TxGrauRisco_Change() Handles TxGrauRisco.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub TxGrauRisco_KeyPress(ByRef KeyAscii As Short) Handles TxGrauRisco.KeyPress
    ' KeyAscii 13 (Enter) is swallowed by setting it to 0. KeyAscii 46 (period) is turned into 44
    ' (comma), so "12.5" is typed as "12,5".
    If KeyAscii = 13 Then KeyAscii = 0
    If KeyAscii = 46 Then KeyAscii = 44 ' Virgula
End Sub

Private Sub TxGrauRisco_LostFocus() Handles TxGrauRisco.LostFocus
    ' On leaving the field, the value is reformatted with "#,##0.00". With comma as the regional
    ' decimal separator, "1234,5" becomes "1.234,50".
    TxGrauRisco.Text = VB6Methods.Format6(TxGrauRisco.Text, "#,##0.00", 0, 0)
End Sub

Private Sub txJuros_Change() Handles txJuros.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txNumero_Change() Handles txNumero.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub TxProvisao_Change() Handles txProvisao.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txProvisao_KeyPress(ByRef KeyAscii As Short) Handles txProvisao.KeyPress
    If KeyAscii = 13 Then KeyAscii = 0
    If KeyAscii = 46 Then KeyAscii = 44 ' Virgula
End Sub

Private Sub txReclamacao_Change() Handles txReclamacao.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txReclamante_Change() Handles txReclamante.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txRegiao_Change() Handles txRegiao.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txtCodigoVara_Change() Handles txtCodigoVara.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
    ' Clearing the judge code also raises txCodJuiz_Change, which sets the same toolbar pattern
    ' again.
    txCodJuiz.Text = "" 'Escreve em branco, pois ao trocar a vara, o Juiz que havia naquela vara já não é mais válido
    lblJuiz.Caption = "" 'Escreve em branco, pois ao trocar a vara, o Juiz que havia naquela vara já não é mais válido

    'Se o campo txtCodigoVara, digitado tiver algum valor, então considerar que existe a VARA
    If Val(txtCodigoVara.Text) > 0 Then
        ' A positive court code means the court comes from the code, so free-text entry is
        ' disabled. A code of 0 or blank text re-enables it.
        txVaraJunta.Enabled = False 'Esconder o texto digitado, evitando que o usuário colocque o texto da vara aqui.
    Else
        txVaraJunta.Enabled = True 'Permite o usuário colocque o texto da vara aqui.
    End If
End Sub

Private Sub txtCodOutorgante_Change() Handles txtCodOutorgante.Change
    If fLoading Then Exit Sub
    ' Preposto and outorgante changes pass a different toolbar pattern from the other field
    ' handlers.
    CRTBAR1.CR_SetBarra("222112200")
End Sub

Private Sub txtCodPreposto_Change() Handles txtCodPreposto.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("222112200")
End Sub

Private Sub txValorCustas_Change() Handles txValorCustas.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txValorCustas_KeyPress(ByRef KeyAscii As Short) Handles txValorCustas.KeyPress
    If KeyAscii = 13 Then KeyAscii = 0
    If KeyAscii = 46 Then KeyAscii = 44 ' Virgula
End Sub

Private Sub txValorCustas_LostFocus() Handles txValorCustas.LostFocus
    txValorCustas.Text = VB6Methods.Format6(txValorCustas.Text, "#,##0.00", 0, 0)

End Sub

Private Sub txValorEstimado_Change() Handles txValorEstimado.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txValorEstimado_KeyPress(ByRef KeyAscii As Short) Handles txValorEstimado.KeyPress
    If KeyAscii = 13 Then KeyAscii = 0
    If KeyAscii = 46 Then KeyAscii = 44 ' Virgula
    ' InStr returns the position of an existing comma, which counts as True when nonzero, so a
    ' second comma is discarded.
    If KeyAscii = 44 Then
        If (InStr(txValorEstimado.Text, ",")) Then
            KeyAscii = 0
        End If
    End If
    'Somente numéricos ou backspace
    If (KeyAscii < 48 Or KeyAscii > 57) And KeyAscii <> 8 And KeyAscii <> 44 Then
        KeyAscii = 0
    End If
End Sub

Private Sub txValorEstimado_LostFocus() Handles txValorEstimado.LostFocus
    ' Reformats the estimate on focus loss. Empty text stays as entered until SALVA replaces it
    ' with "0".
    txValorEstimado.Text = VB6Methods.Format6(txValorEstimado.Text, "#,##0.00", 0, 0)
End Sub

Private Sub txValorEstimPedido_Change() Handles txValorEstimPedido.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txValorEstimPedido_KeyPress(ByRef KeyAscii As Short) Handles txValorEstimPedido.KeyPress
    If KeyAscii = 13 Then KeyAscii = 0
    If KeyAscii = 46 Then KeyAscii = 44 ' Virgula
End Sub

Private Sub txValorFGTS_Change() Handles txValorFGTS.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txValorFGTS_KeyPress(ByRef KeyAscii As Short) Handles txValorFGTS.KeyPress
    If KeyAscii = 13 Then KeyAscii = 0
    If KeyAscii = 46 Then KeyAscii = 44 ' Virgula
End Sub

Private Sub txValorFGTS_LostFocus() Handles txValorFGTS.LostFocus
    txValorFGTS.Text = VB6Methods.Format6(txValorFGTS.Text, "#,##0.00", 0, 0)
End Sub

Private Sub txValorINSS_Change() Handles txValorINSS.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txValorINSS_KeyPress(ByRef KeyAscii As Short) Handles txValorINSS.KeyPress
    If KeyAscii = 13 Then KeyAscii = 0
    If KeyAscii = 46 Then KeyAscii = 44 ' Virgula

End Sub

Private Sub txValorINSS_LostFocus() Handles txValorINSS.LostFocus
    ' Same focus-loss formatting as the other amount fields. SALVA still validates the result with
    ' IsNumeric6 before saving.
    txValorINSS.Text = VB6Methods.Format6(txValorINSS.Text, "#,##0.00", 0, 0)

End Sub

Private Sub txValorLiquidado_Change() Handles txValorLiquidado.Change
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub

Private Sub txValorLiquidado_KeyPress(ByRef KeyAscii As Short) Handles txValorLiquidado.KeyPress
    If KeyAscii = 13 Then KeyAscii = 0
    If KeyAscii = 46 Then KeyAscii = 44 ' Virgula
End Sub

Private Sub txValorLiquidado_LostFocus() Handles txValorLiquidado.LostFocus
    txValorLiquidado.Text = VB6Methods.Format6(txValorLiquidado.Text, "#,##0.00", 0, 0)

End Sub

Private Sub txProvisao_LostFocus() Handles txProvisao.LostFocus
    txProvisao.Text = VB6Methods.Format6(txProvisao.Text, "#,##0.00", 0, 0)
End Sub

Private Sub txVaraJunta_Change() Handles txVaraJunta.Change
    ' A free-text court edit marks the screen as changed like the other fields, unless fLoading is
    ' set.
    If fLoading Then Exit Sub
    CRTBAR1.CR_SetBarra("2221122")
End Sub


End Class
