' Maintains the list of claimants attached to one process and lets the user include, edit, delete
' or pick one of them. The caller sets NumeroProcesso and TipoCnjTst and then calls Exibe, which
' sets up the toolbar, the person selector and the grid header and fills the grid through
' sCarregaGrade. A grid click loads the chosen claimant into the second tab through
' sCarregaObjeto, and toolbar clicks go to CRTBAR1_Clicado, which saves through oCadREC and then
' refreshes the claimant fields on f77CadProcesso. The fLoading flag stops the change handlers
' from switching the toolbar while code fills the controls. On close, Form_QueryUnload checks the
' preponderant counts that sCarregaGrade worked out.
Imports CRToolBar80.CRTBARConstants
Imports VBLibrary

Friend Class f77CadReclamante
    Inherits VB6Form


    ''' <summary>
    ''' Raised by the SELECT toolbar button with whatever claimant oREC last held: the record loaded
    ''' by a grid click, or else the last record the grid loop went through.
    ''' </summary>
    Public Event Selecao(ByVal Reclamante As o77Reclamante)
    ''' <summary>
    ''' Data access object for the claimants of the process. Form_Load sets its connection, Carrega
    ''' fills its Reclamantes collection, and it also performs Inclui, Edita, Exclui, Proximo,
    ''' BuscaRecmte and AtualizaPrep.
    ''' </summary>
    Private oCadREC As New o77CadReclamante
    ''' <summary>
    ''' Shared between loading, saving and deleting; sCarregaGrade's For Each also reassigns this
    ''' same field on each record.
    ''' </summary>
    Private oREC As New o77Reclamante
    Private oAudit As New CRAudit80.CRTrilhaAuditoria
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code is filling controls, so the Change and Click handlers below leave the
    ''' toolbar state alone; each loader resets it at its Sai label, even after an error.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses between oCadREC.Inclui and oCadREC.Edita on save, and lets chkColab_Click propose a
    ''' new identification only during an inclusion.
    ''' </summary>
    Private fInclusao As Boolean
    Private fModoExibe As Boolean

    ''' <summary>
    ''' Greater than zero when a person was chosen in the selector, 0 for a third party or a cleared
    ''' screen, and -1 after the selector reported failure; the save check rejects a colaborador
    ''' with 0 or -1.
    ''' </summary>
    Private lCodPessoa As Integer
    ''' <summary>
    ''' Process number set through NumeroProcesso before Exibe; it keys every load, save, delete and
    ''' audit entry.
    ''' </summary>
    Private mNumero As String = ""
    Private sCodAgrupMatr As String = ""
    Private sTipoPessoa As String = ""
    ''' <summary>
    ''' Held as a string despite the prefix; it is filled from the selector or from the loaded
    ''' record.
    ''' </summary>
    Private iNroFilial As String = ""
    ''' <summary>
    ''' Kept as text and converted with Val on save, so a third party's identification "123" is
    ''' stored as matricula 123, and non-numeric text becomes 0.
    ''' </summary>
    Private lNroMatricula As String = ""
    ''' <summary>
    ''' iNroPrepond, iTotRecl and sIdentificacao are filled by sCarregaGrade and read only when the
    ''' form closes. sIdentificacao holds the last preponderant claimant met in the grid loop.
    ''' </summary>
    Private iNroPrepond As Short
    Private iTotRecl As Short
    Private sIdentificacao As String = ""
    ''' <summary>
    ''' Chooses the display mask Exibe applies to the process number.
    ''' </summary>
    Private mTipoCnjTst As Short

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' The toolbar's Clicado event is wired here by hand, not with a Handles clause, so
        ' CRTBAR1_Clicado is not called before the constructor runs.
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlist = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPlist_002})
        Me.ObjectIsInitializing = False
    End Sub

    Public WriteOnly Property TipoCnjTst() As Short
        Set(ByVal Value As Short)
            mTipoCnjTst = Value
        End Set
    End Property


    Public WriteOnly Property NumeroProcesso() As String
        Set(ByVal Value As String)
            mNumero = Value
        End Set
    End Property

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Call this after setting NumeroProcesso and TipoCnjTst, because it copies mNumero into the
    ''' process boxes and loads the grid from it. ModoSelecao turns on the toolbar's selection
    ''' button, so SELECT can raise Selecao.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean)

        Me.CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Me.CRTBAR1.CR_ModeloNovo = True
        Me.CRTBAR1.CR_PermiteSelecao = ModoSelecao
        Me.CRTBAR1.CR_SetBarra("1222220")
        fModoExibe = ModoSelecao

        Me.TxProcesso.Text = mNumero
        ' Clears the detail labels from any earlier display before the selector is restarted.
        Me.lblLotacaoTerc.Caption = ""
        Me.lblFilialTerc.Caption = ""
        Me.lblMatricula.Caption = ""
        Me.lblAdmissao.Caption = ""
        Me.lblSaida.Caption = ""
        Me.lblLotacao.Caption = ""
        Me.lblCargo.Caption = ""
        Me.lblFilial.Caption = ""
        Me.lblEmpresa.Caption = ""
        Me.lblSituacao.Caption = ""
        ' Configuração Default (qdo não é aberto nada fora do processo)
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.pPROCTRAB
            .Pessoa = CRSelMat80.crEnumTipoPessoa.pPESSOA
            .Situacao = CRSelMat80.crEnumUltimaSituacao.pSITUACAO
            .PermiteSelecao = True
        End With
        Dim l_Ret As Boolean
        l_Ret = CRLibMatric.CR_fStartMATRIC(CRMATR1)

        ' With value 1, a 20-digit number such as 00012345620235010001 is shown as
        ' 0001234.56.2023.5.01.0001. With value 2, the 17-placeholder mask applies. Any other
        ' value shows the number unformatted.
        If mTipoCnjTst = 1 Then
            Me.TxProcessoEd.Text = VB6Methods.Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
        ElseIf mTipoCnjTst = 2 Then
            Me.TxProcessoEd.Text = VB6Methods.Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
        Else
            Me.TxProcessoEd.Text = mNumero
        End If
        ' The header row is labelled here. Column 4 gets width 0, which hides it; it carries each
        ' row's Identificacao, which the grid click handlers read back as the key.
        With grGrid
            .Cols = 5
            .Row = 0
            .Col = 0
            .ColAlignment(0) = 7
            .ColWidth(0) = 1200
            .Text = "Identificação"
            .Col = 1
            .ColAlignment(1) = 2
            .ColWidth(1) = 4400
            .Text = "Nome"
            .Col = 2
            .ColAlignment(2) = 5
            .ColWidth(2) = 600
            .Text = "Colab."
            .Col = 3
            .ColAlignment(3) = 5
            .ColWidth(3) = 700
            .Text = "Prepond."
            .Col = 4
            .ColWidth(4) = 0

        End With
        ' The grid is filled before Show, so the form first appears with its rows already loaded.
        sCarregaGrade()
        Me.Show()
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button)
        ' Any error raised here, including one raised inside sCarregaReclamante, jumps to
        ' Trata_Erro. That handler shows the message and resumes at Sai, which restores the mouse
        ' pointer that SALVA set to the hourglass.
        On Error GoTo Trata_Erro
        Dim sCodEmpresa As String
        Dim oRecmte As o77RecmteColab
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oREC)
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "EDITA"
                ' Every action that changes data first checks the user's custom privilege, update
                ' or delete, and returns silently when it is missing.
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2112100")
            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                sLimpaTela()
                fInclusao = True
                frIdColab.Enabled = True
                CRMATR1.CR_iBloqueado = False
                CRTBAR1.CR_SetBarra("2222100")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivDelete, 0) Then Exit Sub
                ' When the user does not confirm, the toolbar's cancel button is clicked and Exit
                ' Select falls through to Sai without deleting anything.
                If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
                    Exit Select
                End If
                oREC.Processo = mNumero
                oREC.Identificacao = txIdentificacao.Text
                ' The delete is keyed by process number plus the identification currently in the
                ' text box, which the last grid click filled in.
                oCadREC.Exclui(oREC)
                oAudit.CR_Registra("Cad. Processos/Exclui/Reclamante/Processo: " & mNumero & " Identificação: " & txIdentificacao.Text)
                ' Refreshes the claimant summary shown on the process form, since that summary may
                ' have been the record just removed.
                sCarregaReclamante(mNumero)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                ' Colaborador precisa da pessoa escolhida no seletor; terceiro, da identificação proposta.
                If Trim(txIdentificacao.Text) = "" Or (chkColab.Value = 1 And lCodPessoa <= 0) Then
                    VB6Methods.MsgBox6("Falta identificação do reclamante!", vbCritical, "Crítica")
                    Exit Sub
                End If
                If Trim(txNomeReclamante.Text) = "" Then
                    VB6Methods.MsgBox6("Falta nome do reclamante!", vbCritical, "Crítica")
                    txNomeReclamante.SetFocus()
                    Exit Sub
                End If
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                sCodEmpresa = HSIS.CodEmpresa
                ' For a colaborador, the company comes from the person's own record when
                ' BuscaRecmte finds one, and otherwise stays HSIS.CodEmpresa. A third party has no
                ' person code, so the identification text stands in as the matricula.
                If chkColab.Value = 1 Then
                    oRecmte = oCadREC.BuscaRecmte(lCodPessoa)
                    If Not oRecmte Is Nothing Then sCodEmpresa = oRecmte.CodEmpresa
                Else
                    lCodPessoa = 0
                    lNroMatricula = txIdentificacao.Text
                End If
                With oREC
                    .Processo = mNumero
                    .Identificacao = txIdentificacao.Text
                    .NomeReclamante = txNomeReclamante.Text
                    ' The checkbox value is stored directly, so 1 marks a colaborador and 0 a
                    ' third party.
                    .TipoIdentificacao = chkColab.Value
                    .CodPessoa = lCodPessoa
                    .CodEmpresa = sCodEmpresa
                    .NroFilial = Val(txNroFilial.Text)
                    .CodLotacao = txCodLotacao.Text
                    .Preponderante = chkPreponderante.Value
                    .CodAgrupamento = sCodAgrupMatr
                    .CodTipoPessoa = sTipoPessoa
                    .Matricula = Val(lNroMatricula)
                    .CPF = txCPF.Text
                    .RG = txRG.Text
                    .RazaoSocial = txtRazaoSocial.Text
                    .CNPJ = mskCnpj.Text
                    .EndRua = txtEndRua.Text
                    .EndNumero = txtEndNumero.Text
                    .EndComplem = txtEndComplem.Text
                    .EndBairro = txtEndBairro.Text
                    .EndCidade = txtEndCidade.Text
                    .EndEstado = txtEndEstado.Text
                    .EndCEP = mskEndCEP.Text
                End With
                ' The audit text names the same operation that was just chosen by fInclusao,
                ' together with the process and the identification.
                If fInclusao Then oCadREC.Inclui(oREC) Else oCadREC.Edita(oREC)
                oAudit.CR_Registra("Cad. Processos/" & If(fInclusao, "Inclui", "Edita") & "/Reclamante/Processo: " & mNumero & " Identificação: " & txIdentificacao.Text)
                sCarregaReclamante(mNumero)
                ' After saving, the screen is returned through the toolbar's cancel button, not by
                ' resetting the controls here.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "CANCELA"
                ' Goes back to the list tab, locks the edit tab and reloads the grid, which also
                ' recomputes the preponderant counts checked when the form closes.
                CRTBAR1.CR_SetBarra("1222220")
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False
                sCarregaGrade()
        End Select
Sai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata_Erro:
        J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume Sai
    End Sub

    ''' <summary>
    ''' Switching the checkbox swaps the colaborador frame for the third-party frame and clears
    ''' every identifying field, so no data from the other kind of claimant survives. When set to
    ''' third party, the person selector is reset and locked.
    ''' </summary>
    Private Sub chkColab_Click() Handles chkColab.Click

        If chkColab.Value = 1 Then
            CRMATR1.CR_iBloqueado = False
            frTerc.Visible = False
            frColab.Visible = True
        Else
            CRMATR1.CR_Reset()
            CRMATR1.CR_iBloqueado = True
            lCodPessoa = 0
            frTerc.Visible = True
            frColab.Visible = False
        End If
        Me.txIdentificacao.Text = ""
        Me.txNomeReclamante.Text = ""
        Me.lblMatricula.Caption = ""
        Me.lblAdmissao.Caption = ""
        Me.lblSaida.Caption = ""
        Me.lblLotacao.Caption = ""
        Me.lblCargo.Caption = ""
        Me.lblFilial.Caption = ""
        Me.lblEmpresa.Caption = ""
        Me.lblSituacao.Caption = ""
        Me.txCodLotacao.Text = ""
        Me.lblLotacaoTerc.Caption = ""
        Me.txNroFilial.Text = ""
        Me.lblFilialTerc.Caption = ""
        Me.txCPF.Text = ""
        Me.txRG.Text = ""
        Me.chkPreponderante.Value = 0

        lCodPessoa = 0
        ' A new third party gets a proposed identification from oCadREC.Proximo for this process.
        ' A colaborador's identification is instead filled from the selector's answer in
        ' CRMATR1_Resposta.
        If chkColab.Value = 0 Then
            If fInclusao Then
                txIdentificacao.Text = CStr(oCadREC.Proximo(TxProcesso.Text))
            End If
        End If

    End Sub

    Private Sub chkPreponderante_Click() Handles chkPreponderante.Click

        ' Edits made by the user, not by a loader, change the toolbar's button pattern. The text
        ' box handlers further down follow the same fLoading guard.
        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("2221100")

        End If

    End Sub

    ''' <summary>
    ''' Opens the shared picklist with Indice 0. PL1_Change uses that index to route the chosen
    ''' lotação code and name into the third-party fields. The list is limited to the lotação
    ''' company in CR77Lib.P_EmpLotac and to the filters in the Sql text.
    ''' </summary>
    Private Sub cmdCodLotacao_Click() Handles cmdCodLotacao.Click
        With PL1
            .Indice = 0
            .Tipo = 0
            .Titulo = "Lotações"
            .Campo1 = "lotCodLotacao"
            .Campo2 = "lotDenominacao"
            .Sql = "LOTACAO WHERE lotCodEmpresa='" + CR77Lib.P_EmpLotac + "' AND lotTipoLotacao = 0 AND lotHabilitado=0"
            .SqlOrdCod = "ORDER BY lotCodLotacao ASC"
            .SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
            .Ativa()
        End With
    End Sub
    ''' <summary>
    ''' Picklist index 1 returns a branch of HSIS.CodEmpresa; rows whose filHabilitado is null count
    ''' as enabled too.
    ''' </summary>
    Private Sub cmdNroFilial_Click() Handles cmdNroFilial.Click
        With PL1
            .Indice = 1
            .Tipo = 0
            .Titulo = "Filiais"
            .Campo1 = "filNroFilial"
            .Campo2 = "filNomeFilial"
            .Sql = "FILIAL " + _
                   "WHERE filCodEmpresa='" + HSIS.CodEmpresa + "' " + _
                   "AND (filHabilitado Is Null OR filHabilitado = 0)"
            .SqlOrdCod = "ORDER BY filNroFilial ASC"
            .SqlOrdAlfa = "ORDER BY filNomeFilial ASC"
            .Ativa()
        End With
    End Sub
    ''' <summary>
    ''' Only index 2, the state list, is set up here; PL1_Change writes its first returned value
    ''' into txtEndEstado.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)
        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
            .Tipo = 1
            .Indice = Index
            Select Case Index
                Case 2 'Estado
                    .Titulo = "Unidades da Federação"
                    .Sql = "ESTADO"
            End Select
            .Ativa()
        End With
    End Sub
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim l_iRetorno As Short
        l_iRetorno = CR77Lib.oErr.CR_ExibeErros(CodErro,
                                                Descricao,
                                                16, Onde, Tipo)

    End Sub

    ''' <summary>
    ''' On success, the selector's outputs are copied into the form fields, the person code is shown
    ''' as the identification, and sBuscaReclamante fills in the employment details. On failure,
    ''' lCodPessoa becomes -1, so SALVA refuses to save a colaborador until a person is chosen
    ''' again.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        If Status Then
            VB6Methods.DoEvents6()
            With CRMATR1

                lCodPessoa = .CR_oCodPessoa
                sCodAgrupMatr = .CR_oCodAgrupMatr
                sTipoPessoa = .CR_oTpPessoaCodigo
                ' CInt of the selector's branch is assigned to a string field, so the value ends
                ' up stored as text.
                iNroFilial = CInt(.CR_oNroFilial)
                lNroMatricula = .CR_oMatricula

                txIdentificacao.Text = lCodPessoa
                sBuscaReclamante(lCodPessoa)
            End With
        Else
            lCodPessoa = -1
            iNroFilial = 0
            sCodAgrupMatr = ""
            sTipoPessoa = ""
            lNroMatricula = 0
            txIdentificacao.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Loads one claimant, keyed by mNumero and the identification the grid click put in
    ''' txIdentificacao, and shows it on the edit tab. Only the first element of the loaded
    ''' collection is used.
    ''' </summary>
    Private Sub sCarregaObjeto()

        On Error GoTo Trata_Erro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadREC

            .Carrega(mNumero, txIdentificacao.Text)

            If Not (.Reclamantes Is Nothing) Then
                oREC = oCadREC(1)

                With oREC
                    ' A stored person code above zero marks a colaborador, and the selector is
                    ' pointed at that person; otherwise the record is treated as a third party.
                    If .CodPessoa > 0 Then
                        chkColab.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                        CRMATR1.CR_SetPessoa(.CodPessoa)
                    Else
                        chkColab.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                    End If

                    txIdentificacao.Text = .Identificacao
                    txNomeReclamante.Text = .NomeReclamante
                    txCodLotacao.Text = .CodLotacao
                    lblLotacaoTerc.Caption = CR77Lib.oModObj.CR_fGetNomeLotacao(CR77Lib.P_EmpLotac, txCodLotacao.Text)
                    txNroFilial.Text = CStr(.NroFilial)
                    ' The company is set just before the branch name lookup on the next line.
                    CR77Lib.oModObj.CR_CodEmpresa = HSIS.CodEmpresa
                    lblFilialTerc.Caption = CR77Lib.oModObj.CR_fGetNomeFilial(CInt(txNroFilial.Text))

                    lCodPessoa = .CodPessoa
                    sCodAgrupMatr = .CodAgrupamento
                    sTipoPessoa = .CodTipoPessoa
                    iNroFilial = CStr(.NroFilial)
                    lNroMatricula = .Matricula

                    txCPF.Text = .CPF
                    txRG.Text = .RG

                    If .Preponderante <> 0 Then
                        chkPreponderante.Value = 1
                    Else
                        chkPreponderante.Value = 0
                    End If

                    ' Does nothing for a third party, whose person code is 0; for a colaborador it
                    ' refreshes the read-only employment labels.
                    sBuscaReclamante(lCodPessoa)

                    txtRazaoSocial.Text = .RazaoSocial
                    mskCnpj.Text = .CNPJ
                    txtEndRua.Text = .EndRua
                    txtEndNumero.Text = .EndNumero
                    txtEndComplem.Text = .EndComplem
                    txtEndBairro.Text = .EndBairro
                    txtEndCidade.Text = .EndCidade
                    txtEndEstado.Text = .EndEstado
                    mskEndCEP.Text = .EndCEP
                End With
            End If

        End With
        ' The identification is the record's key, so it is locked once an existing claimant is
        ' shown.
        txIdentificacao.Enabled = False

Sai:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        J_CPJ.J_sExibeMsg(Err, "Busca Dados")
        Resume Sai
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every claimant of the process, pads it to the visible height, and
    ''' counts both the total claimants and the preponderant ones for Form_QueryUnload.
    ''' </summary>
    Private Sub sCarregaGrade()

        On Error GoTo TrataErro

        Dim iCount As Short

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True
        With grGrid
            .Cols = 5
            ' Setting Rows to 1 first drops every old data row. Rows is then set to the number of
            ' rows that fit: a grid 2330 units high gives 10 rows, one header plus nine empty data
            ' rows.
            .Rows = 1
            .Rows = CInt((.Height / 233)) 'number of records that fit on a grid
        End With

        iCount = 0
        iNroPrepond = 0
        iTotRecl = 0

        With oCadREC
            .Carrega(mNumero, "")
            For Each oREC In .Reclamantes

                iCount = iCount + 1
                With grGrid
                    ' The grid grows one row at a time when there are more records than fitted
                    ' rows; with 9 fitted data rows, record 10 raises Rows to 11.
                    If iCount > (.Rows - 1) Then
                        .Rows = iCount + 1
                    End If
                    .Row = iCount

                    .Col = 0
                    .ColAlignment(0) = 2
                    .Text = CStr(oREC.Matricula)
                    .Col = 1
                    .ColAlignment(1) = 2
                    .Text = oREC.NomeReclamante

                    .Col = 2
                    .ColAlignment(2) = 5
                    ' A person code of 0 is shown as a third party; any other code, including a
                    ' negative one, is shown as a colaborador.
                    If oREC.CodPessoa = 0 Then
                        .Text = "Terc."
                    Else
                        .Text = "Sim"
                    End If

                    .Col = 3
                    .ColAlignment(3) = 5
                    If oREC.Preponderante = 0 Then
                        .Text = "Não"
                    Else
                        .Text = "Sim"
                        ' Each preponderant row adds to the count and overwrites sIdentificacao,
                        ' so with several preponderant rows the last one wins.
                        iNroPrepond += 1
                        sIdentificacao = oREC.Identificacao
                    End If
                    iTotRecl += 1
                    .Col = 4
                    .Text = oREC.Identificacao

                End With

                VB6Methods.DoEvents6()
            Next
        End With

        ' The tab control is enabled once at least one claimant exists; an empty process leaves
        ' its state unchanged.
        If iCount > 0 Then
            SSTab1.Enabled = True
        End If
Sai:
        fLoading = False

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
        Resume Sai
        Resume

    End Sub

    ''' <summary>
    ''' Resets the edit controls for a new inclusion, marking the claimant as a colaborador by
    ''' default. The address, CNPJ and company name boxes are not cleared here.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo Trata_Erro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        txIdentificacao.Text = ""
        txNomeReclamante.Text = ""
        chkColab.Value = 1
        lblMatricula.Caption = ""
        lblAdmissao.Caption = ""
        lblSaida.Caption = ""
        lblLotacao.Caption = ""
        lblCargo.Caption = ""
        lblFilial.Caption = ""
        lblEmpresa.Caption = ""
        lblSituacao.Caption = ""
        txCodLotacao.Text = ""
        lblLotacaoTerc.Caption = ""
        txNroFilial.Text = ""
        lblFilialTerc.Caption = ""
        txCPF.Text = ""
        txRG.Text = ""
        chkPreponderante.Value = 0

        lCodPessoa = 0

Sai:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
        Resume Sai
    End Sub

    ''' <summary>
    ''' Gives the picklist and oCadREC the application's database class and connection before any
    ''' load runs, then starts the person selector and locks the edit tab until a toolbar action
    ''' opens it.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Me.Icon = FMDI.Icon

        J_SetLeftPos(Me, 0)

        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
        End With

        With oCadREC
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.pPROCTRAB
            .Pessoa = CRSelMat80.crEnumTipoPessoa.pPESSOA
            .Situacao = CRSelMat80.crEnumUltimaSituacao.pSITUACAO
            .PermiteSelecao = True
        End With
        Dim l_Ret As Boolean
        l_Ret = CRLibMatric.CR_fStartMATRIC(CRMATR1)
        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False

    End Sub
    ''' <summary>
    ''' Only a positive person code is looked up. A code of 0 or -1, or a code with no matching
    ''' record, leaves the current labels and fields unchanged. Dates are shown as dd/mm/yyyy.
    ''' </summary>
    Private Sub sBuscaReclamante(ByVal pIUP As Integer)

        Dim oProc As New o77RecmteColab

        If pIUP > 0 Then

            oProc = oCadREC.BuscaRecmte(pIUP)
            If Not (oProc Is Nothing) Then
                txNomeReclamante.Text = oProc.NomeReclamante
                lblMatricula.Caption = oProc.Matricula & "-" & oProc.NomeReclamante
                lblLotacao.Caption = oProc.CodLotacao & "-" & CR77Lib.oModObj.CR_fGetNomeLotacao(CR77Lib.P_EmpLotac, oProc.CodLotacao)
                lblCargo.Caption = oProc.CodCargo & "-" & CR77Lib.oModObj.CR_f76GetNomeCargo(CR77Lib.P_EmpCargo, oProc.CodCargo)
                lblAdmissao.Caption = VB6Methods.Format6(oProc.DataAdmissao, "dd/mm/yyyy", 0, 0)
                lblSaida.Caption = VB6Methods.Format6(oProc.DataSaida, "dd/mm/yyyy", 0, 0)
                ' The company is set before the branch name lookup, so the branch is resolved
                ' within the claimant's own company.
                CR77Lib.oModObj.CR_CodEmpresa = oProc.CodEmpresa
                lblFilial.Caption = oProc.NroFilial & "-" & CR77Lib.oModObj.CR_fGetNomeFilial(oProc.NroFilial)
                lblEmpresa.Caption = oProc.CodEmpresa & "-" & CR77Lib.oModObj.CR_fBuscaEmpNome(oProc.CodEmpresa)
                lblSituacao.Caption = CR77Lib.oModObj.CR_fGetSitFuncPessoaDescr(pIUP)

                txCodLotacao.Text = oProc.CodLotacao
                txNroFilial.Text = CStr(oProc.NroFilial)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the process's claimant summary (person code, name, branch and company) in the fields
    ''' of f77CadProcesso. The fields are cleared first, then filled from the first row of the
    ''' query, so a process with no matching row ends up with blank fields.
    ''' </summary>
    Private Sub sCarregaReclamante(ByVal pNumeroProc As String)

        Dim sSql As String
        Dim rsAux As ADODB.Recordset
        sSql = "SELECT CodPessoa, NomeReclamante, NroFilial, CodEmpresa FROM CPJ_PROCESSO_RECTE"

        Dim oProc As New o77RecmteColab
        Dim oProcessos As New o77CadProcesso
        Dim oProcesso As New o77Processo

        f77CadProcesso.txReclamante.Text = ""
        f77CadProcesso.lblReclamante.Caption = ""

        f77CadProcesso.txFilial.Text = ""
        f77CadProcesso.lblFilial.Caption = ""

        f77CadProcesso.txEmpresa.Text = ""
        f77CadProcesso.lblEmpresa.Caption = ""

        ' The $[...] and %1 markers are placeholders that oSQL.CR_Traduz turns into the real SQL.
        ' When translation fails, error 1019 is raised with the generated text and reaches the
        ' caller's error handler.
        sSql = sSql & " WHERE Processo =$[" & (pNumeroProc) & "]"
        sSql = sSql & " AND Preponderante >= %1"

        With oSQL
            If .CR_Traduz(sSql, False) Then
                rsAux = HSIS.BDConexao.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019,
                          "sCarregaObjeto",
                          .CR_MsgErro + vbNewLine + .CR_SQLGerado, "HUMANUS")
            End If
        End With

        ' Monta objeto de saída: popula campo por campo
        If Not (rsAux.EOF) Then
            f77CadProcesso.txReclamante.Text = "" & rsAux.Fields("CodPessoa").Value

            f77CadProcesso.lblReclamante.Caption = "" & rsAux.Fields("NomeReclamante").Value

            f77CadProcesso.txFilial.Text = "" & rsAux.Fields("NroFilial").Value

            f77CadProcesso.lblFilial.Caption = CR77Lib.oModObj.CR_fGetNomeFilial(f77CadProcesso.txFilial.Text)

            f77CadProcesso.txEmpresa.Text = "" & rsAux.Fields("CodEmpresa").Value
            f77CadProcesso.lblEmpresa.Caption = CR77Lib.oModObj.CR_fBuscaEmpNome(f77CadProcesso.txEmpresa.Text)
        End If

    End Sub
    ''' <summary>
    ''' Closing is blocked when more than one claimant, or none, is marked preponderant while at
    ''' least one claimant exists. With two or more claimants and exactly one preponderant,
    ''' AtualizaPrep is called with that claimant's identification. For example, three claimants
    ''' with one preponderant trigger the call, while a single preponderant claimant closes without
    ''' it. The counts come from the last sCarregaGrade run.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

        If iNroPrepond > 1 Then
            VB6Methods.MsgBox6("Há mais de um reclamente preponderante assinalado. Somente um é admitido!", vbCritical, "Crítica")
            Cancel = -1
        ElseIf iNroPrepond = 0 And CBool(iTotRecl >= 1) Then
            VB6Methods.MsgBox6("Deve haver um reclamante preponderante assinalado!", vbCritical, "Crítica")
            Cancel = -1
        ElseIf iTotRecl > 1 Then
            oCadREC.AtualizaPrep(TxProcesso.Text, sIdentificacao, 2)
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        ' Errors while saving the form position are ignored, so the unload always releases the
        ' data objects.
        On Error Resume Next
        J_SetLeftPos(Me, 1)

        oCadREC = Nothing
        oREC = Nothing

    End Sub

    ''' <summary>
    ''' Reads the key from hidden column 4 of the clicked row. The header row or an empty padding
    ''' row clears the identification. A real row loads the claimant, selects the whole row from
    ''' column 0 to the last column, and locks the selector so the person cannot be changed during
    ''' an edit.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click

        With grGrid
            .Col = 4
            If (.Text = "") Or (.Row = 0) Then
                Me.txIdentificacao.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                Me.txIdentificacao.Text = .Text
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112100")
                .Col = 0
                .ColSel = .Cols - 1
                frIdColab.Enabled = False
                CRMATR1.CR_iBloqueado = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Does the same as a single click, but hands the toolbar the query button instead of setting a
    ''' button pattern.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick

        With grGrid
            .Col = 4
            If (.Text = "") Or (.Row = 0) Then
                Me.txIdentificacao.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                Me.txIdentificacao.Text = .Text
                sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(crConsultar)
                .ColSel = .Cols - 1
                frIdColab.Enabled = False
                CRMATR1.CR_iBloqueado = True
            End If
        End With

    End Sub


    ''' <summary>
    ''' The address and company-data boxes use a longer button pattern than the claimant boxes, with
    ''' the same fLoading guard.
    ''' </summary>
    Private Sub mskCnpj_Change() Handles mskCnpj.Change
        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("222110000")

        End If

    End Sub

    Private Sub mskEndCEP_Change() Handles mskEndCEP.Change
        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("222110000")

        End If

    End Sub

    ''' <summary>
    ''' Indice is the value the opening button assigned: 0 for lotação, 1 for branch, 2 for state. A
    ''' cancelled pick clears the matching fields, and the mouse pointer is reset in both cases.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status Then
            Select Case Indice

                Case 0 ' Lot

                    Me.txCodLotacao.Text = PL1.Retorno1
                    Me.lblLotacaoTerc.Caption = PL1.Retorno2

                Case 1 ' Fil

                    Me.txNroFilial.Text = PL1.Retorno1
                    Me.lblFilialTerc.Caption = PL1.Retorno2

                Case 2 'Est

                    Me.txtEndEstado.Text = PL1.Retorno1
            End Select
        Else
            Select Case Indice
                Case 0 ' Lot
                    Me.txCodLotacao.Text = ""
                    Me.lblLotacaoTerc.Caption = ""

                Case 1 ' Fil
                    Me.txNroFilial.Text = ""
                    Me.lblFilialTerc.Caption = ""
                Case 2 'Est

                    Me.txtEndEstado.Text = ""
            End Select
        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Leaving the edit tab, index 1, for another tab clicks toolbar button 7.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(7)
        End If
    End Sub

    Private Sub txCodLotacao_Change() Handles txCodLotacao.Change

        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("2221100")

        End If

    End Sub

    Private Sub txNomeReclamante_Change() Handles txNomeReclamante.Change

        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("2221100")

        End If

    End Sub

    Private Sub txNroFilial_Change() Handles txNroFilial.Change

        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("2221100")

        End If

    End Sub
    Private Sub txtEndBairro_Change() Handles txtEndBairro.Change
        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("222110000")

        End If

    End Sub

    Private Sub txtEndCidade_Change() Handles txtEndCidade.Change
        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("222110000")

        End If
    End Sub

    Private Sub txtEndComplem_Change() Handles txtEndComplem.Change
        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("222110000")

        End If

    End Sub

    Private Sub txtEndEstado_Change() Handles txtEndEstado.Change
        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("222110000")

        End If
    End Sub

    Private Sub txtEndNumero_Change() Handles txtEndNumero.Change
        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("222110000")

        End If
    End Sub

    Private Sub txtEndRua_Change() Handles txtEndRua.Change
        If Not (fLoading) Then

            CRTBAR1.CR_SetBarra("222110000")

        End If
    End Sub

    Private Sub txtRazaoSocial_Change() Handles txtRazaoSocial.Change

        If Not (fLoading) Then
            CRTBAR1.CR_SetBarra("222110000")
        End If

    End Sub

    Private Sub CRMATR1_Click() Handles CRMATR1.Click

    End Sub


End Class
