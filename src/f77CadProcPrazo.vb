' Lists and maintains the deadline records of one process phase. The phase is keyed by process
' number, phase type and phase date, which the caller passes through the write-only properties
' before Exibe. sCarregaGrade loads every record for that key into the grid, and clicking a row
' makes sCarregaObjeto reload that one record into the edit fields. Toolbar clicks drive include,
' edit, delete, save and cancel, each gated by a privilege check, and save or cancel reloads the
' grid. The due date is the publication date plus the day count that CR_fGetDescrCaracPrazo reads
' from PRAZOSPD. The field oPPr holds the current record and is what the Selecao event passes out.
Imports PrcJud.CR77Lib
Imports PrcJud.CR77LibLogin.HSIS
Imports VBLibrary.VB6Methods

Friend Class f77CadProcPrazo
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Used only in Form_Load, where CR_s77SetRPreviewDim is given it together with the form's
    ''' title caption.
    ''' </summary>
    Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Data access object: Carrega fills its Prazos collection for a key, and oCadPPr(1) returns
    ''' the first record loaded. Inclui, Edita and Exclui write a record.
    ''' </summary>
    Dim oCadPPr As o77CadProcPrazo = New o77CadProcPrazo
    ''' <summary>
    ''' Current record, shared by grid loading, row selection, delete, save and the Selecao event.
    ''' It is overwritten by the loop in sCarregaGrade, so after a reload it holds the last record
    ''' listed.
    ''' </summary>
    Dim oPPr As o77ProcPrazo = New o77ProcPrazo
    Dim oAudit As CRAudit80.CRTrilhaAuditoria = New CRAudit80.CRTrilhaAuditoria
    ''' <summary>
    ''' Privilege set read in Form_Load and passed to every CR_f76ChecaUsrPriv call; a failed check
    ''' makes the toolbar handler exit without a message.
    ''' </summary>
    Dim sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code fills the fields, so the Change handlers do not switch the toolbar into its
    ''' edited state.
    ''' </summary>
    Dim fLoading As Boolean          'Flag para Loading de Controles
    Dim fInclusao As Boolean         'Flag para Inclusao
    ''' <summary>
    ''' Set by Exibe; when true and iCodigo is above zero, the next grid load selects the matching
    ''' row and clicks Select once, then clears the flag.
    ''' </summary>
    Dim fModoExibe As Boolean        'Flag para Modo Exibição
    ''' <summary>
    ''' Deadline code to preselect, given to Exibe; it is also the code written to the audit trail
    ''' on save.
    ''' </summary>
    Dim iCodigo As Short
    Dim mNumero As String = ""
    Dim mTipoFase As Short
    Dim mDataFase As Object
    Dim mTipoCnjTst As Short
    ''' <summary>
    ''' Raised by the Select button with the current oPPr just before the form unloads.
    ''' </summary>
    Public Event Selecao(ByVal oPPr As o77ProcPrazo)
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub
    ''' <summary>
    ''' These four values must be set before Exibe or Form_Load, since both copy them into the key
    ''' text boxes and every Carrega call uses them as the phase key.
    ''' </summary>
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
    Public WriteOnly Property TipoFase() As Short
        Set(ByVal Value As Short)
            mTipoFase = Value
        End Set
    End Property
    Public WriteOnly Property DataFase() As Object
        Set(ByVal Value As Object)
            mDataFase = Value
        End Set
    End Property
    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
    ''' <summary>
    ''' ModoSelecao enables the toolbar's select button and the auto-select in sCarregaGrade;
    ''' pCodigo is the deadline code to preselect.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222200")
        fModoExibe = ModoSelecao
        iCodigo = pCodigo
        TxProcesso.Text = mNumero : txTipoFase.Text = mTipoFase : txDataFase.Text = mDataFase
        ' Type 1 applies a mask with 20 placeholders and type 2 one with 17; any other value shows
        ' the number as stored.
        If mTipoCnjTst = 1 Then
            TxProcessoEd.Text = Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
        ElseIf mTipoCnjTst = 2 Then
            TxProcessoEd.Text = Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
        Else
            TxProcessoEd.Text = mNumero
        End If
        ' Row 0 is the header; the five columns match the five cells sCarregaGrade writes per
        ' record.
        With grGrid
            .Cols = 5
            .Row = 0 : .Col = 0 : .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom : .ColWidth(0) = 850 : .Text = "Cód. Prazo"
            .Col = 1 : .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom : .ColWidth(1) = 1300 : .Text = "Data Publicação"
            .Col = 2 : .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom : .ColWidth(2) = 880 : .Text = "Prazo Dias"
            .Col = 3 : .ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom : .ColWidth(3) = 1150 : .Text = "Data Protocolo"
            .Col = 4 : .ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom : .ColWidth(4) = 1350 : .Text = "Data Vencimento"
        End With
        ' The grid is filled before Show, so an auto-selection can fire Select and unload the form
        ' before the user sees it.
        sCarregaGrade()
        Me.Show(0, Nothing)
    End Sub
    ''' <summary>
    ''' Opens a picklist over PRAZOSPD showing code, denomination and days; the chosen values come
    ''' back through PL1_Change.
    ''' </summary>
    Private Sub cmdPLst_Click() Handles cmdPLst.Click
        With PL1
            .Tipo = CRPLst80.crEnumTipoPickList.crPLTabela
            .Titulo = "PRAZOS"
            .Campo1 = "cadCodDetAssunto"
            .Campo2 = "cadDenominacao"
            .TituloCol3 = "Dias"
            .Campo3 = "cadPrazo"
            .Sql = "PRAZOSPD"
            .Ativa()
        End With
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Every path that reaches the Select end falls into Erro_Clicado_Resume, which restores
        ' the mouse pointer; SAI, SELECT and failed privilege checks leave directly.
        On Error GoTo Erro_Clicado
        Select Case button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oPPr)
                Unload6(Me)
                Exit Sub
            Case "EDITA"
                ' Editing locks the publication date and the code picklist; sCarregaObjeto finds a
                ' record by code plus publication date, so only the due and protocol dates change
                ' in an edit.
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdicao, 0) Then Exit Sub
                fInclusao = False
                txDataPublicacao.Enabled = False
                cmdPLst.Enabled = False
                SSTab1.Tab = 1 : SSTab1.TabCaption(1) = "Edição" : SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2222100")
            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdicao, 0) Then Exit Sub
                ' Fields are cleared first, then the phase key is copied back from the stored
                ' values, since sLimpaTela clears only the deadline fields.
                sLimpaTela()
                fInclusao = True
                txDataPublicacao.Enabled = True
                cmdPLst.Enabled = True
                CRTBAR1.CR_SetBarra("2222100")
                SSTab1.Enabled = True
                SSTab1.Tab = 1 : SSTab1.TabEnabled(1) = True : SSTab1.TabCaption(1) = "Inclusão"
                TxProcesso.Text = mNumero
                txTipoFase.Text = mTipoFase
                txDataFase.Text = mDataFase
                cmdPLst.SetFocus()
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclusao, 0) Then Exit Sub
                ' 6 is the VB Yes reply; any other answer just cancels.
                If oErr.CR_Msg(12, 292, "Confirmação") <> 6 Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
                Else
                    ' Only the phase key is copied from the text boxes; the code and dates sent to
                    ' Exclui are those in oPPr, as last loaded by sCarregaObjeto.
                    oPPr.CodProcesso = TxProcesso.Text
                    oPPr.TipoFase = txTipoFase.Text
                    oPPr.DataFase = txDataFase.Text
                    oCadPPr.Exclui(oPPr)
                    oAudit.CR_Registra("Cad. Processos/Exclui/Prazo/Processo: " & TxProcesso.Text & "-" & txCodigoPrazo.Text)
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
                End If
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdicao, 0) Then Exit Sub
                ' A date passes only if its unmasked value has exactly 8 characters and its
                ' formatted text parses as a date. Checks run in order (publication date, code,
                ' due date, protocol date), and the first failure focuses its field and stops the
                ' save.
                If Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txDataPublicacao)) <> 8 Or Not oLib.CR_fIsDate(txDataPublicacao.FormattedText) Then
                    MsgBox6("Data Inválida!", MsgBoxStyle.Critical, "Crítica")
                    txDataPublicacao.SetFocus()
                    Exit Sub
                End If
                If Trim(txCodigoPrazo.Text) = "" Then
                    MsgBox6("Código não informado!", MsgBoxStyle.Critical, "Crítica")
                    txCodigoPrazo.SetFocus()
                    Exit Sub
                End If
                If Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txDataVencimento)) <> 8 Or Not oLib.CR_fIsDate(txDataVencimento.FormattedText) Then
                    MsgBox6("Data Inválida!", MsgBoxStyle.Critical, "Crítica")
                    txDataVencimento.SetFocus()
                    Exit Sub
                End If
                ' The protocol date is optional: a blank value skips the check, and a filled one
                ' must pass the same two tests.
                If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txDataProtocolo)) <> "" And (Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txDataProtocolo)) <> 8 Or Not oLib.CR_fIsDate(txDataProtocolo.FormattedText)) Then
                    MsgBox6("Data Inválida!", MsgBoxStyle.Critical, "Crítica")
                    txDataProtocolo.SetFocus()
                    Exit Sub
                End If
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oPPr
                    .CodProcesso = TxProcesso.Text & ""
                    .TipoFase = txTipoFase.Text
                    .DataFase = txDataFase.Text
                    .CodigoPrazo = txCodigoPrazo.Text
                    .DataPublicacao = txDataPublicacao.FormattedText
                    ' The due date has already been validated, so this branch only guards a blank
                    ' value; a blank protocol date is stored as an empty string.
                    .DataVencimento = If(Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txDataVencimento)) <> "", txDataVencimento.FormattedText, "")
                    .DataProtocolo = If(Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txDataProtocolo)) <> "", txDataProtocolo.FormattedText, "")
                End With
                ' fInclusao was set by INCLUI and cleared by EDITA or CANCELA, so it picks insert
                ' or update.
                If fInclusao Then
                    oCadPPr.Inclui(oPPr)
                Else
                    oCadPPr.Edita(oPPr)
                End If
                sCarregaGrade()
                ' The audit text names the operation and the code passed to Exibe, not the code
                ' just saved.
                oAudit.CR_Registra("oCadPPr/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & iCodigo)
                ' Pressing Cancel resets the toolbar and tabs, clears the fields and reloads the
                ' grid a second time.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222200")
                ' Returns to the list tab and disables the edit tab until the next include or
                ' edit.
                SSTab1.Tab = 0 : SSTab1.TabCaption(1) = "..." : SSTab1.TabEnabled(1) = False
                fInclusao = False
                sLimpaTela()
                sCarregaGrade()
            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImpressao, 0) Then Exit Sub
                DoEvents6()
        End Select
Erro_Clicado_Resume:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_Clicado:
        ' Any runtime error is shown under the caption "Operação", then control resumes at the
        ' pointer reset.
        J_sExibeMsg(Err, "Operação")
        Resume Erro_Clicado_Resume
    End Sub
    Private Sub sCarregaObjeto()
        On Error GoTo Err_sCarregaObjeto
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        ' A selection on the header row or none at all is moved to the first data row, so the key
        ' is never read from the header.
        If grGrid.RowSel <= 0 Then grGrid.RowSel = 1
        With oCadPPr
            ' Columns 0 and 1 (code and publication date) of the selected row, together with the
            ' phase key, narrow Carrega to that one record.
            .Carrega(mNumero, mTipoFase, mDataFase, grGrid.TextMatrix(grGrid.RowSel, 0), grGrid.TextMatrix(grGrid.RowSel, 1))
            If Not .Prazos Is Nothing Then
                oPPr = oCadPPr(1)
                With oPPr
                    txCodigoPrazo.Text = .CodigoPrazo & ""
                    txDataPublicacao.Text = .DataPublicacao & ""
                    txDataVencimento.Text = .DataVencimento & ""
                    txDataProtocolo.Text = .DataProtocolo & ""
                    ' The label shows the description that oModObj returns for the code in
                    ' PRAZOSPD.
                    lblPrazo.Caption = oModObj.CR_fGetDescrCarac("PRAZOSPD", VBLibrary.VB6SpecialMethods.ByVal6(.CodigoPrazo)) & ""
                End With
            End If
        End With
Err_sCarregaObjeto_Resume:
        ' Reached on success and after an error, so the guard flag and pointer are always
        ' restored.
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Err_sCarregaObjeto:
        J_sExibeMsg(Err, "Busca Dados")
        Resume Err_sCarregaObjeto_Resume
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from all records of the phase key, with empty strings as the code and date
    ''' filters.
    ''' </summary>
    Private Sub sCarregaGrade()
        Dim iRows As Short
        Dim iChave As Short
        On Error GoTo Err_sCarregaGrade
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With grGrid
            ' Setting Rows to 1 drops all data rows but keeps the header. Height/230 then pads the
            ' grid with blank rows to fill its height: a height of 2300 gives 10 rows, a header
            ' plus 9 blanks.
            .Rows = 1
            .Rows = .Height / 230
            iRows = 0
            With oCadPPr
                .Carrega(mNumero, mTipoFase, mDataFase, "", "")
                ' The loop variable is the field oPPr itself, so each record replaces the form's
                ' current record.
                For Each oPPr In .Prazos
                    iRows = iRows + 1
                    With grGrid
                        .Cols = 5
                        ' Rows grow one at a time once the records outnumber the blank rows made
                        ' above.
                        If iRows > (.Rows - 1) Then
                            .Rows = iRows + 1
                        End If
                        .Row = iRows : .Col = 0 : .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom : .Text = oPPr.CodigoPrazo
                        ' Remembers the row whose code equals iCodigo; if none matches, iChave
                        ' stays 0.
                        If iCodigo = oPPr.CodigoPrazo Then iChave = iRows
                        .Col = 1 : .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom : .Text = oPPr.DataPublicacao
                        ' The days column runs a PRAZOSPD lookup for each record, so one query is
                        ' made per row.
                        .Col = 2 : .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom : .Text = CR_fGetDescrCaracPrazo("PRAZOSPD", VBLibrary.VB6SpecialMethods.ByVal6(oPPr.CodigoPrazo))
                        .Col = 3 : .ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom : .Text = oPPr.DataProtocolo & ""
                        .Col = 4 : .ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom : .Text = oPPr.DataVencimento & ""
                    End With
                    ' Lets pending events run between rows; fLoading keeps Change handlers from
                    ' reacting meanwhile.
                    DoEvents6()
                Next
            End With
            If iRows > 0 Then
                SSTab1.Enabled = True
                ' Runs only once per Exibe. Selecting the row, loading it and clicking Select
                ' raises Selecao and closes the form.
                If fModoExibe And iCodigo > 0 Then
                    grGrid.Row = iChave
                    grGrid.Col = 0
                    grGrid.ColSel = grGrid.Cols - 1
                    sCarregaObjeto()
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBSeleciona)
                    fModoExibe = False
                End If
            End If
        End With
Err_sCarregaGrade_Resume:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Err_sCarregaGrade:
        J_sExibeMsg(Err, "Carga da Tela")
        Resume Err_sCarregaGrade_Resume
    End Sub
    Private Sub sLimpaTela()
        On Error GoTo Err_sLimpaTela
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' fLoading stops the Change events from these clears from switching the toolbar.
        fLoading = True
        txCodigoPrazo.Text = ""
        txDataPublicacao.Text = ""
        txDataVencimento.Text = ""
        txDataProtocolo.Text = ""
        lblPrazo.Caption = ""
Err_sLimpaTela_Resume:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Err_sLimpaTela:
        J_sExibeMsg(Err, "Limpeza da Tela")
        Resume Err_sLimpaTela_Resume
    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Icon = FMDI.Icon
        J_SetLeftPos(Me, 0)
        With PL1
            ' The picklist and data object get the shared connection before any load, so
            ' sCarregaGrade below can query.
            .DBClasse = BDClasse
            .DBConexao = BDConexao
        End With
        With oCadPPr
            .BDClasse = BDClasse
            .BDConexao = BDConexao
        End With
        CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)
        ' Loaded once here and used by every privilege check in the toolbar handler.
        sUsrPrivInd = J_CPJ.I_sPrivilegiosCustom
        SSTab1.Tab = 0 : SSTab1.TabCaption(1) = "..." : SSTab1.TabEnabled(1) = False
        TxProcesso.Text = mNumero
        txTipoFase.Text = mTipoFase
        txDataFase.Text = mDataFase
        sCarregaGrade()
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        SSTab1.Tab = 0
        ' Paired with the J_SetLeftPos call with 0 in Form_Load; On Error Resume Next lets
        ' unloading finish even if a step fails.
        J_SetLeftPos(Me, 1)
        oCadPPr = Nothing : oPPr = Nothing
    End Sub
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            ' Clicking the header or a blank padding row clears the edit fields and returns the
            ' toolbar to its list state instead of loading a record.
            If .Text = "" Or .Row = 0 Then
                txCodigoPrazo.Text = ""
                txDataProtocolo.Text = ""
                txDataPublicacao.Text = ""
                txDataVencimento.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112100")
                .ColSel = .Cols - 1
            End If
        End With
    End Sub
    ''' <summary>
    ''' Loads the clicked row, then clicks Select, which raises Selecao and closes the form.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                txCodigoPrazo.Text = ""
                txDataProtocolo.Text = ""
                txDataPublicacao.Text = ""
                txDataVencimento.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBSeleciona)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' Status is true only when a value was picked. The due date is recalculated when the
        ' publication date is valid: with days "15", "0" & "15" becomes 15 and 15 days are added,
        ' while a failed lookup gives "0" and the due date equals the publication date.
        If Status Then
            txCodigoPrazo.Text = PL1.Retorno1
            lblPrazo.Caption = PL1.Retorno2
            If oLib.CR_fIsDate(txDataPublicacao.FormattedText) And Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txDataPublicacao)) = 8 And Trim(txCodigoPrazo.Text) <> "" Then
                txDataVencimento.Text = VBLibrary.VB6VariantMethods.DateAdd6("d", CDbl6("0" & CR_fGetDescrCaracPrazo("PRAZOSPD", txCodigoPrazo.Text)), txDataPublicacao.FormattedText)
            Else
                txDataVencimento.Text = ""
            End If
        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        ' Leaving the edit tab clicks Cancel, which drops unsaved changes and reloads the grid.
        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
        End If
    End Sub
    Private Sub txDenominacao_Change()
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221120")
    End Sub
    Private Sub txCodigoPrazo_Change() Handles txCodigoPrazo.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub
    Private Sub txDataProtocolo_Change() Handles txDataProtocolo.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub
    Private Sub txDataPublicacao_Change() Handles txDataPublicacao.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub
    Private Sub txDataPublicacao_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short) Handles txDataPublicacao.KeyUp
        ' Recomputes the due date after every key in the publication date box, by the same rule as
        ' PL1_Change, and blanks it while the date or code is incomplete.
        If oLib.CR_fIsDate(txDataPublicacao.FormattedText) And CRLib80.CRBiblioteca.GetTextBoxValue(txDataPublicacao).Length = 8 And Trim(txCodigoPrazo.Text) <> "" Then
            txDataVencimento.Text = VBLibrary.VB6VariantMethods.DateAdd6("d", CDbl6("0" & CR_fGetDescrCaracPrazo("PRAZOSPD", txCodigoPrazo.Text)), txDataPublicacao.FormattedText)
        Else
            txDataVencimento.Text = ""
        End If
    End Sub
    Private Sub txDataVencimento_Change() Handles txDataVencimento.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub
    ''' <summary>
    ''' Returns the cadPrazo column of the first row in table pAssunto whose cadCodDetAssunto equals
    ''' pCodAssunto. The table name is concatenated into the SQL while the code is bound as a
    ''' parameter. No match or any error gives an empty string, and the recordset is closed on both
    ''' paths.
    ''' </summary>
    Public Function CR_fGetDescrCaracPrazo(ByRef pAssunto As String, ByVal pCodAssunto As String) As String
        Dim RS As ADODB.Recordset
        Dim oCmd As ADODB.Command
        Dim sSql As String = ""
        On Error GoTo Err_CR_fGetDescrCaracPrazo
        CR_fGetDescrCaracPrazo = ""
        sSql = "SELECT * FROM " & pAssunto
        sSql = sSql & " WHERE cadCodDetAssunto=?"
        oCmd = New ADODB.Command
        oCmd.ActiveConnection = BDConexao
        oCmd.CommandText = sSql
        oCmd.Parameters.Append(oCmd.CreateParameter("cadCodDetAssunto", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, pCodAssunto))
        RS = oCmd.Execute()
        If Not RS.EOF Then CR_fGetDescrCaracPrazo = RS.Fields("cadPrazo").Value
Err_CR_fGetDescrCaracPrazo_Resume:
        If Not RS Is Nothing Then RS.Close()
        RS = Nothing
        Exit Function
Err_CR_fGetDescrCaracPrazo:
        CR_fGetDescrCaracPrazo = ""
        Resume Err_CR_fGetDescrCaracPrazo_Resume
    End Function
End Class
