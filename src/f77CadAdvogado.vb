' Maintains a register of lawyers. A grid lists each record's code and name, a second tab edits
' one record, and toolbar keys add, edit, delete, save, cancel and print it. Exibe is the entry
' point: it sets normal or selection mode, builds the grid header and calls sCarregaGrade, which
' fills the grid from oCADADV. A grid click calls sCarregaObjeto, which copies one record into the
' fields through the shared oADV. Saving and deleting both end by simulating the cancel button,
' which clears the fields, reloads the grid and returns to the first tab. The fLoading flag is
' raised while code fills or clears fields, so the Change handlers do not mark the toolbar as
' modified.
Imports VBLibrary

Friend Class f77CadAdvogado
    Inherits VB6Form
    ''' <summary>
    ''' Report manager used only by IMPRIME; Form_Load replaces this instance and gives it the
    ''' preview title before any print.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Office picker form whose Selecao event fills the office code and name; a new instance is
    ''' created on each search click and unloaded in Form_Unload.
    ''' </summary>
    Private WithEvents fCadEA As f77CadEscritAdvocacia
    ''' <summary>
    ''' Repository object: Carrega fills Advogados, Proximo proposes a new code, and Inclui, Edita
    ''' and Exclui persist; Form_Load sets its connection, which must happen before any Carrega.
    ''' </summary>
    Private oCADADV As New o77CadAdvogado
    ''' <summary>
    ''' Current record, raised through Selecao and filled on save; it is also the loop variable in
    ''' sCarregaGrade, so after a grid reload it holds the last listed row until sCarregaObjeto
    ''' replaces it.
    ''' </summary>
    Private oADV As New o77Advogado
    Private oAudit As New CRAudit80.CRTrilhaAuditoria

    ''' <summary>
    ''' Raised in selection mode, from the SELECT key or a grid click, carrying oADV just before the
    ''' form unloads.
    ''' </summary>
    Public Event Selecao(ByVal Advogado As PrcJud.o77Advogado)

    ''' <summary>
    ''' Privilege key assigned in Form_Load and passed to every privilege check in the toolbar
    ''' handler.
    ''' </summary>
    Private sUsrPrivInd As String = ""

    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui or Edita on save and the verb written to the audit trail; set by INCLUI and
    ''' EDITA, cleared by CANCELA.
    ''' </summary>
    Private fInclusao As Boolean
    ''' <summary>
    ''' One-shot flag: when set with a positive iCodigo, the first grid load opens that record, then
    ''' the flag is cleared.
    ''' </summary>
    Private fModoExibe As Boolean
    ''' <summary>
    ''' Stays set for the form's life; a grid click then returns the record instead of opening it.
    ''' </summary>
    Private fModoSelecao As Boolean

    ''' <summary>
    ''' Code of the current record: set from the grid, from Exibe or by INCLUI, -1 after clicking an
    ''' empty grid row, and used by sCarregaObjeto and the audit text.
    ''' </summary>
    Private iCodigo As Short
    ''' <summary>
    ''' Filter passed to Carrega when the grid is filled; Exibe sets it, defaulting to 0.
    ''' </summary>
    Private iDefende As Short

    ''' <summary>
    ''' The old picker is unloaded and a fresh one created each time, so the WithEvents field always
    ''' points at the form whose Selecao will fire; Exibe(True, 0) opens it in selection mode.
    ''' </summary>
    Private Sub cmdBuscaEscritorio_Click() Handles cmdBuscaEscritorio.Click
        VB6Methods.Unload6(fCadEA)
        fCadEA = New PrcJud.f77CadEscritAdvocacia
        fCadEA.Exibe(True, 0)
    End Sub

    ''' <summary>
    ''' Configures the shared picklist PL1 for the field that asked for it; index 0 is the
    ''' federative unit, 1 marital status, 2 nationality, and any other index keeps the previous
    ''' title and table.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)

        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
            .Tipo = CRPLst80.crEnumTipoPickList.CRPLIST_DBASE
            ' The index is handed back as Indice in PL1_Change, which routes the picked values to
            ' the matching field.
            .Indice = Index
            Select Case Index
                Case 0 'Unidades da Federação
                    .Titulo = "Unidades da Federação"
                    .Sql = "ESTADO"

                Case 1 'Estado Civil
                    .Sql = "ESTCIVIL"
                    .Titulo = "Estado Civil"

                Case 2 'Nacionalidade
                    .Sql = "NACIONAL"
                    .Titulo = "Nacionalidades"

            End Select
            .Ativa()
        End With

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal button As VB6Button) Handles CRTBAR1.Clicado
        '------------------------------------------------------------------------------------------------
        ' Tratamento de cliques da Toolbar
        '------------------------------------------------------------------------------------------------
        On Error GoTo Erro_Clicado
        Dim sSql As String = ""

        ' Keys are matched exactly; an unknown key does nothing but pass through Fim_Clicado,
        ' which resets the pointer.
        Select Case button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"
                ' The event is raised before unloading so the receiver gets oADV while this form
                ' still exists.
                RaiseEvent Selecao(oADV)
                VB6Methods.Unload6(Me)
                Exit Sub

            Case Is = "EDITA"
                '---------------------------
                ' Verifica se pode editar
                '---------------------------
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCRPRIVILEGIO_REVISAR_ALTERAR, 0) Then Exit Sub

                ' EDITA keeps the record already loaded by the grid click, so the later save goes
                ' through Edita.
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2112111")

            Case "INCLUI"
                '---------------------------
                ' Verifica se pode incluir
                '---------------------------
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCRPRIVILEGIO_REVISAR_ALTERAR, 0) Then Exit Sub

                ' Fields are cleared first because sLimpaTela also empties txCodigo, which is then
                ' refilled with the proposed code.
                sLimpaTela()

                fInclusao = True
                iCodigo = oCADADV.Proximo
                txCodigo.Text = CStr(iCodigo)
                CRTBAR1.CR_SetBarra("2222121")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
                ' The code box is unlocked so the proposed code can be changed; sCarregaObjeto
                ' locks it again for existing records.
                txCodigo.Enabled = True
                txCodigo.SetFocus()


            Case "EXCLUI"
                '-----------------------------------
                ' Verifica se tem privilégio
                '-----------------------------------
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCRPRIVILEGIO_EXCLUIR, 0) Then Exit Sub

                '------------------------------------------
                ' Tratamento de validação de exclusão
                '------------------------------------------

                sSql = "SELECT Numero FROM CPJ_PROCESSO"
                ' The code goes through Val and Format "0", so only a number reaches the SQL; for
                ' text "0012" the query ends with WHERE (CodAdvRecte=12 OR CodAdvDefesa = 12).
                sSql = sSql & " WHERE (CodAdvRecte=" & Format(Val(txCodigo.Text), "0")
                sSql = sSql & " OR CodAdvDefesa = " & Format(Val(txCodigo.Text), "0") & ")"
                ' When a process still refers to this lawyer as either party's counsel, the
                ' deletion stops and the cancel path reloads the screen.
                If CR77Lib.oModObj.CR_fNaoPodeExcluir(sSql, "Cadastro de Processos") Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBOTAO_CANCELAR)
                    Exit Select
                End If

                '---------------------------------
                ' Confirma exclusão
                '---------------------------------
                If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") <> vbYes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBOTAO_CANCELAR)
                    Exit Select
                End If

                ' CShort raises on non-numeric text, and Erro_Clicado then shows the message and
                ' skips the delete.
                oADV.Codigo = CShort(txCodigo.Text)

                oCADADV.Exclui(oADV)
                ' The audit line uses iCodigo, which the grid click sets together with txCodigo,
                ' e.g. "Cad. Adv./Exclui/Código: 12".
                oAudit.CR_Registra("Cad. Adv./Exclui/Código: " & iCodigo)
                ' The simulated cancel clears the fields and reloads the grid, so the deleted row
                ' disappears.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBOTAO_CANCELAR)

            Case "SALVA"
                '--------------------------------------
                ' Verifica se tem privilégio
                '--------------------------------------
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCRPRIVILEGIO_REVISAR_ALTERAR, 0) Then Exit Sub

                '----------------------------
                ' Verifica tipos de campos
                '----------------------------
                If CBool(Not VB6Methods.IsNumeric6(txCodigo.Text)) Or _
                        (Val(txCodigo.Text) <= 0) Then
                    CR77Lib.oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txCodigo.SetFocus()
                    Exit Sub
                Else
                    iCodigo = CShort(txCodigo.Text)
                End If

                ' A non-numeric office code becomes "0", which CShort(Val(...)) turns into 0
                ' below, the same value sCarregaObjeto shows as blank.
                If Not VB6Methods.IsNumeric6(txCodEscritorio.Text) Then txCodEscritorio.Text = CStr(0)

                ' An empty date passes, and so does a valid one; any other non-blank text, e.g.
                ' 31/02/2020, is rejected before anything is saved.
                If Not VB6Methods.IsDate6(mskDIDtEmissao.FormattedText) And Trim(CRLib80.CRBiblioteca.GetTextBoxValue(mskDIDtEmissao)) <> "" Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    mskDIDtEmissao.SetFocus()
                    Exit Sub
                End If

                ' The hourglass is set only after validation, so the early Exit Sub paths never
                ' leave it on; Fim_Clicado restores it.
                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                With oADV
                    .Codigo = CShort(txCodigo.Text)
                    .Nome = txNome.Text
                    .OAB = txNumero.Text
                    .CPFNumeroDigito = CRLib80.CRBiblioteca.GetTextBoxValue(mskCPFNumeroDigito)
                    ' Option 1 saves Defende 1 and anything else saves 2; sCarregaObjeto uses
                    ' Defende directly as the option index, so these values must match the option
                    ' indexes.
                    If optDefende(1).Value = True Then
                        .Defende = 1
                    Else
                        .Defende = 2
                    End If

                    .DINumero = txtDINumero.Text
                    .DIDtEmissao = mskDIDtEmissao.FormattedText
                    .DIOrgaoEmissor = txtDIOrgaoEmissor.Text
                    .DIEstado = txtDIEstado.Text
                    .EstadoCivil = txtEstadoCivil.Text
                    .Nacionalidade = txtNacionalidade.Text

                    .CodEscritorio = CShort(Val(txCodEscritorio.Text))
                    .Telefone = txTelefone.Text
                    .Observacao = txObservacao.Text
                End With

                ' fInclusao, set by INCLUI or EDITA, decides whether the record is inserted or
                ' updated.
                If fInclusao Then
                    oCADADV.Inclui(oADV)
                Else
                    oCADADV.Edita(oADV)
                End If
                ' e.g. "Cad. Adv./Inclui/Código: 15" after inserting record 15.
                oAudit.CR_Registra("Cad. Adv./" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & iCodigo)
                ' Cancel reloads the grid so an inserted or renamed record shows up.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBOTAO_CANCELAR)


            ' Every other action also ends here through CR_ClicaBotao, so this is where the edit
            ' tab is hidden and the inclusion flag cleared.
            Case "CANCELA"
                sLimpaTela()
                sCarregaGrade()
                CRTBAR1.CR_SetBarra("1222221")
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False

            Case "IMPRIME"
                '------------------------------------------
                ' Verifica se tem privilégio
                '------------------------------------------
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crCRPRIVILEGIO_IMPRIMIR, 0) Then Exit Sub

                With Report1
                    .LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                    ' Chr(39) wraps the company name in single quotes, giving a formula like
                    ' NomEmpr= 'Name'.
                    .SetFormula("NomEmpr= " & Chr(39) & HSIS.NomeEmpresa & Chr(39), 0)
                    .ReportFileName = CR77Lib.CR_f76MontaNomeExterno("cpjadvogados", False, 0)

                    ' With a code the report is limited to that lawyer; with an empty code the
                    ' selection formula is cleared.
                    If txCodigo.Text <> "" Then
                        .SelectionFormula = "{CPJ_ADVOGADO.Codigo} = " & Format(Val(txCodigo.Text), "0")
                    Else
                        .SelectionFormula = ""
                    End If

                    ' On failure the manager's own error code and message are shown.
                    If Not .Action(1) Then
                        CR77Lib.oErr.CR_ExibeErros(.CodErro, .MsgErro, 16, "Impressão", 0)
                    End If
                End With

        End Select

Fim_Clicado:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Any runtime error in the handler is shown and then jumps to Fim_Clicado so the pointer is always
' restored.
Erro_Clicado:
        J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume Fim_Clicado
    End Sub

    ''' <summary>
    ''' Writing txCodEscritorio fires its Change handler, which marks the record as modified,
    ''' because fLoading is false here.
    ''' </summary>
    Private Sub fCadEA_Selecao(ByVal Escritorio As PrcJud.o77EscritAdvocacia) Handles fCadEA.Selecao
        '-----------------------------------------------------------------------------------------------------------
        ' Recupera denominação do escritório selecionado na Lista
        '-----------------------------------------------------------------------------------------------------------
        txCodEscritorio.Text = CStr(Escritorio.CodEscritorio)
        lblDenEscritorio.Caption = Escritorio.RazaoSocial
    End Sub

    ''' <summary>
    ''' Runs inside Load6 from Exibe, so the repository connection below is set before Exibe calls
    ''' sCarregaGrade.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        '---------------------------------------------------------
        ' Variáveis de Ambiente
        '---------------------------------------------------------
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        ' Position call paired with J_SetLeftPos(Me, 1) in Form_Unload.
        J_CPJ.J_SetLeftPos(Me, 0)

        '---------------------------------------------------------
        ' Seta Titulo dos Relatórios e instancia classes
        '---------------------------------------------------------
        fCadEA = New PrcJud.f77CadEscritAdvocacia

        '---------------------------------------------------------
        ' Instancia classes daa UN
        '---------------------------------------------------------
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Cadastro de Advogados")

        '--------------------------------------------
        ' Setando controles determinísticos
        '--------------------------------------------
        sUsrPrivInd = J_CPJ.P_Priv.CadAdv
        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False
        lblDenEscritorio.Caption = ""
        With oCADADV
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so every cleanup step below still runs.
        On Error Resume Next

        '--------------------------------------------
        ' Controle de Tela Always On Top
        '--------------------------------------------
        If Not IsNothing(fCadEA) Then VB6Methods.Unload6(fCadEA)
        J_CPJ.J_SetLeftPos(Me, 1)

        '--------------------------------------------
        ' Fecha os repositórios
        '--------------------------------------------
        oCADADV = Nothing
        oADV = Nothing

    End Sub

    ''' <summary>
    ''' Reads the code from column 0 of the clicked row; the empty filler rows left by sCarregaGrade
    ''' set iCodigo to -1 and return.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click

        With grGrid
            .Col = 0

            'Verifica a existência de dados na Grid
            If .Text = "" Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222221")
                Exit Sub
            End If

            ' Grid text is padded by "000#", e.g. "0007", which CShort turns back into 7.
            iCodigo = CShort(.Text)
            txCodigo.Text = CStr(iCodigo)
            sCarregaObjeto()

            '----------------------------
            ' Modo Seleção
            '----------------------------
            If fModoSelecao Then
                RaiseEvent Selecao(oADV)
                VB6Methods.Unload6(Me)
                Exit Sub
            End If

            CRTBAR1.CR_SetBarra("2112111")

            ' Extending ColSel to the last column highlights the whole row.
            .ColSel = .Cols - 1
        End With

    End Sub

    ''' <summary>
    ''' Same reading as a single click, but it always opens the record through the consult button,
    ''' even in selection mode.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick

        With grGrid
            .Col = 0

            '---------------------------------
            ' Verifica a existência de dados
            '---------------------------------
            If .Text = "" Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222221")
                Exit Sub
            End If

            iCodigo = CShort(.Text)
            txCodigo.Text = CStr(iCodigo)
            sCarregaObjeto()
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBOTAO_CONSULTAR)

            .ColSel = .Cols - 1
        End With

    End Sub

    Private Sub mskCPFNumeroDigito_Change() Handles mskCPFNumeroDigito.Change
        '----------------------------------------------------------------------------------------
        ' Verifica modificação de dados
        '----------------------------------------------------------------------------------------
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub mskDIDtEmissao_Change() Handles mskDIDtEmissao.Change
        '----------------------------------------------------------------------------------------
        ' Verifica modificação de dados
        '----------------------------------------------------------------------------------------
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub optDefende_Click(ByRef Index As Short)

        '----------------------------------------------------------------------------------------
        ' Verifica modificação de dados
        '----------------------------------------------------------------------------------------
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")

    End Sub

    ''' <summary>
    ''' Status False means the picklist was cancelled, so the field and its description for that
    ''' index are blanked; index 0 has no description label.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Not Status Then 'Cancelou
            Select Case Indice
                Case 0
                    txtDIEstado.Text = ""
                Case 1
                    txtEstadoCivil.Text = ""
                    lblDenEstadoCivil.Caption = ""
                Case 2
                    txtNacionalidade.Text = ""
                    lblDenNacionalidade.Caption = ""
            End Select
            GoTo Fim_Change
        End If

        ' Retorno1 holds the code written to the field and Retorno2 the description shown beside
        ' it.
        Select Case Indice
            Case 0
                txtDIEstado.Text = PL1.Retorno1
            Case 1
                txtEstadoCivil.Text = PL1.Retorno1
                lblDenEstadoCivil.Caption = PL1.Retorno2
            Case 2
                txtNacionalidade.Text = PL1.Retorno1
                lblDenNacionalidade.Caption = PL1.Retorno2
        End Select

Fim_Change:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Picklist errors go to the shared handler, and the pointer is reset because the picklist may
    ''' have left it busy.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, _
                              ByVal CodErro As Integer, _
                              ByVal Descricao As String, _
                              ByVal OndeOcorreu As String) Handles PL1.TrapError

        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Leaving tab 1, the edit tab, simulates cancel, so unsaved edits are dropped and the grid is
    ''' reloaded.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        '----------------------------------------------------------------------------------------
        ' Se editando a grid e clica no tab do Form, se estiver em SSTab, não faz o PreviousTab
        ' por causa do IF
        '----------------------------------------------------------------------------------------
        If PreviousTab = 1 Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBOTAO_CANCELAR)

    End Sub

    Private Sub txCodEscritorio_Change() Handles txCodEscritorio.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub txTelefone_Change() Handles txTelefone.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub txNome_Change() Handles txNome.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub txNumero_Change() Handles txNumero.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub txObservacao_Change() Handles txObservacao.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub txtDIEstado_Change() Handles txtDIEstado.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub txtDINumero_Change() Handles txtDINumero.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub txtDIOrgaoEmissor_Change() Handles txtDIOrgaoEmissor.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub txtEstadoCivil_Change() Handles txtEstadoCivil.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    Private Sub txtNacionalidade_Change() Handles txtNacionalidade.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
    End Sub

    ''' <summary>
    ''' Entry point that must be used to open the form: e.g. Exibe(True, 12) turns on selection
    ''' mode, and after the grid fills it loads record 12, selects its row and clicks consult.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short, Optional ByVal pDefende As Short = 0)
        '-----------------------------------------------------------------------------------------------
        ' Exibe form em modo normal ou seleção
        '-----------------------------------------------------------------------------------------------
        VB6Methods.Load6(Me)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Me.CRTBAR1.CR_ModeloNovo = True
        Me.CRTBAR1.CR_PermiteSelecao = ModoSelecao
        fModoSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222221")

        ' Auto-opening pCodigo happens only in selection mode, because fModoExibe copies
        ' ModoSelecao.
        fModoExibe = ModoSelecao
        iCodigo = pCodigo
        iDefende = pDefende

        With grGrid
            .Cols = 2
            .Row = 0
            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."
            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            ' Column 1 gets the grid width minus 1265, which is 315 more than column 0's width of
            ' 950.
            .ColWidth(1) = .Width - 1265
            .Text = "Denominação"
        End With

        sCarregaGrade()
        Me.Show(0)


    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Fills the grid from the repository and, once per Exibe, opens the requested record; fLoading
    ''' stays raised for the whole load.
    ''' </summary>
    Private Sub sCarregaGrade()
        '------------------------------------------------------------------------------------------------
        ' Carrega Grade com Dados da Tabela BC
        '------------------------------------------------------------------------------------------------
        Dim i As Short
        On Error GoTo Erro_Carga
        Dim iLinhaGrid As Short

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With grGrid
            .Rows = 1
            ' Rows is first reset to the header only and then sized to the visible height, e.g. a
            ' height of 2300 gives 10 rows: the header plus 9 empty rows until records fill them.
            .Rows = .Height / 230 'Arredonda Row em numero inteiro

            iLinhaGrid = 0
            With oCADADV
                ' The list load passes code 0 and the iDefende filter, while sCarregaObjeto passes
                ' the record's code and -1.
                .Carrega(0, iDefende)
                ' The loop variable is the oADV field, so each record in turn becomes the shared
                ' current record.
                For Each oADV In .Advogados
                    iLinhaGrid = iLinhaGrid + 1
                    With grGrid
                        ' The grid only grows when records outnumber the prefilled rows.
                        If iLinhaGrid > .Rows - 1 Then .Rows = iLinhaGrid + 1
                        .Row = iLinhaGrid
                        .Col = 0
                        .Text = VB6Methods.Format6(oADV.Codigo, "000#", 0, 0)

                        ' Remembers the row of iCodigo for the auto-open below; if the code is
                        ' absent, i stays 0, the header row.
                        If iCodigo = oADV.Codigo Then i = iLinhaGrid

                        .Col = 1
                        .Text = oADV.Nome
                    End With
                    ' Lets pending window messages run between rows so the form stays responsive
                    ' during long loads.
                    VB6Methods.DoEvents6()
                Next
            End With

            If iLinhaGrid > 0 Then
                SSTab1.Enabled = True
                ' Only the first load after Exibe with a positive code opens the record; clearing
                ' fModoExibe stops later reloads from doing it again.
                If fModoExibe And iCodigo > 0 Then
                    sCarregaObjeto()
                    grGrid.Row = i
                    grGrid.Col = 0
                    grGrid.ColSel = grGrid.Cols - 1
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBOTAO_CONSULTAR)
                    fModoExibe = False
                End If
            End If
        End With

Fim_Carga:
        ' Reached on both the normal and the error path, so fLoading never stays raised.
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro_Carga:
        J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
        Resume Fim_Carga
    End Sub

    ''' <summary>
    ''' Loads the record for iCodigo and copies its first item into oADV and the fields; if
    ''' Advogados is Nothing, the fields stay as they were but the code box is still locked.
    ''' </summary>
    Private Sub sCarregaObjeto()
        '-----------------------------------------------------------------------------------------------------------
        ' Carrega Dados do Repositório para Campos na Tela
        '-----------------------------------------------------------------------------------------------------------
        On Error GoTo Erro_Dados

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With oCADADV
            .Carrega(iCodigo, -1)
            If Not .Advogados Is Nothing Then
                ' The repository's default indexer is read at 1, taking the first record Carrega
                ' returned.
                oADV = oCADADV(1)
                With oADV
                    txCodigo.Text = CStr(.Codigo)
                    txNome.Text = .Nome
                    txNumero.Text = .OAB
                    mskCPFNumeroDigito.Text = .CPFNumeroDigito
                    ' Defende is used directly as the option index, so only values saved by SALVA
                    ' (1 or 2) select a button.
                    optDefende(.Defende).Value = True
                    txtDINumero.Text = .DINumero
                    mskDIDtEmissao.Text = .DIDtEmissao
                    txtDIOrgaoEmissor.Text = .DIOrgaoEmissor
                    txtDIEstado.Text = .DIEstado
                    txTelefone.Text = .Telefone
                    txtEstadoCivil.Text = .EstadoCivil
                    ' Descriptions come from the same ESTCIVIL and NACIONAL tables that cmdPlist
                    ' offers, looked up by the stored code.
                    lblDenEstadoCivil.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("ESTCIVIL", VB6SpecialMethods.ByVal6(.EstadoCivil))
                    txtNacionalidade.Text = .Nacionalidade
                    lblDenNacionalidade.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("NACIONAL", VB6SpecialMethods.ByVal6(.Nacionalidade))

                    ' An office code of 0 or less is shown blank with no name, the counterpart of
                    ' SALVA storing a blank office as 0.
                    txCodEscritorio.Text = If(.CodEscritorio > 0, CStr(.CodEscritorio), "")
                    lblDenEscritorio.Caption = If(.CodEscritorio > 0, J_CPJ.J_fNomeEscritorio(.CodEscritorio), "")
                    txObservacao.Text = .Observacao
                End With
            End If
        End With
        ' Existing records keep their code; INCLUI is the only place that unlocks it again.
        txCodigo.Enabled = False

Fim_Dados:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro_Dados:
        J_CPJ.J_sExibeMsg(Err, "Busca Dados")
        Resume Fim_Dados


    End Sub

    ''' <summary>
    ''' Blanks every field with fLoading raised, so the clearing does not mark the toolbar as
    ''' modified.
    ''' </summary>
    Private Sub sLimpaTela()
        '-----------------------------------------------------------------------------------------------------------
        ' Limpa Dados da Tela
        '-----------------------------------------------------------------------------------------------------------
        On Error GoTo Erro_Limpa

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        txCodigo.Text = ""
        txNome.Text = ""
        txNumero.Text = ""

        ' The mask is removed before the text is emptied and restored afterwards, so the empty
        ' text is assigned while no mask is in effect; the date box below uses the same sequence.
        mskCPFNumeroDigito.Mask = ""
        mskCPFNumeroDigito.Text = ""
        mskCPFNumeroDigito.Mask = "999.999.999-99"

        txtDINumero.Text = ""
        mskDIDtEmissao.Mask = ""
        mskDIDtEmissao.Text = ""
        mskDIDtEmissao.Mask = "99/99/9999"
        txtDIOrgaoEmissor.Text = ""
        txtDIEstado.Text = ""
        txtEstadoCivil.Text = ""
        lblDenEstadoCivil.Caption = ""
        txtNacionalidade.Text = ""
        lblDenNacionalidade.Caption = ""
        txCodEscritorio.Text = ""
        txTelefone.Text = ""
        lblDenEscritorio.Caption = ""
        txObservacao.Text = ""

Fim_Limpa:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro_Limpa:
        J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
        Resume Fim_Limpa

    End Sub
End Class
