' Lists the phases of one process in a grid and lets the user view, include, edit or delete a
' phase and open the forms for its hearings, deposits, blocks, deadlines and documents. A caller
' sets NumeroProcesso and TipoCnjTst and then calls Exibe, which formats the number, builds the
' grid headers, fills the grid through sCarregaGrade and shows the form. A grid click copies the
' row's date and type into the fields and sCarregaObjeto loads that phase into oPF. Toolbar clicks
' arrive in CRTBAR1_Clicado, which switches modes, saves or deletes through oCadPF and writes
' audit entries through oAudit. The fLoading and fInclusao flags are shared by these routines to
' mute change events and to choose between insert and update.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRAudit80
Imports CRToolBar80
Partial Friend Class f77CadProcFase
    Inherits VB6Form
    ''' <summary>
    ''' Raised with the current oPF when the toolbar SELECT key is clicked, just before the form
    ''' unloads.
    ''' </summary>
    Public Event Selecao(ByVal Fase As o77ProcFase)
    ''' <summary>
    ''' Lookup form for the phase type; its Selecao event fills txTipoFase and lblTipoFase, and
    ''' cmdPLst_Click replaces the instance each time.
    ''' </summary>
    Dim WithEvents fCadTF As f77CadTipoFase
    ''' <summary>
    ''' Does the data access for phases; Form_Load gives it BDClasse and BDConexao, which it needs
    ''' before any Carrega call.
    ''' </summary>
    Dim oCadPF As New o77CadProcFase
    ''' <summary>
    ''' Current phase. sCarregaGrade uses this field as its For Each variable, so after a grid load
    ''' it holds the last phase enumerated until sCarregaObjeto replaces it with Item(1).
    ''' </summary>
    Dim oPF As New o77ProcFase
    Dim oAudit As New CRTrilhaAuditoria

    Dim sUsrPrivInd As String = ""

    ''' <summary>
    ''' True while code fills the fields, so that txObservacao_Change does not switch the toolbar to
    ''' the changed state.
    ''' </summary>
    Dim fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui or Edita on SALVA; INCLUI and cmdIncluProximo set it, while EDITA, SALVA and
    ''' CANCELA clear it.
    ''' </summary>
    Dim fInclusao As Boolean
    ''' <summary>
    ''' Copy of Exibe's ModoSelecao. sCarregaGrade uses it once to open the preset phase in edit
    ''' mode and then clears it, so later reloads stay in list mode.
    ''' </summary>
    Dim fModoExibe As Boolean

    ''' <summary>
    ''' Process number given through NumeroProcesso; it is the key for every Carrega call and for
    ''' the save audit text.
    ''' </summary>
    Dim mNumero As String = ""
    ''' <summary>
    ''' iTipo and sData hold the date and type of the clicked grid row, with iTipo set to -1 when
    ''' the header or a blank row is clicked.
    ''' </summary>
    Dim iTipo As Short
    Dim sData As String = ""
    ''' <summary>
    ''' Picks the display mask in Exibe: 1 and 2 select a mask and any other value shows the number
    ''' unformatted.
    ''' </summary>
    Dim mTipoCnjTst As Short
    ''' <summary>
    ''' Exibe reads this value, so set it before calling Exibe.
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
    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
    ''' <summary>
    ''' Call only after NumeroProcesso and TipoCnjTst are set, because the number and its mask are
    ''' applied here. ModoSelecao both allows the SELECT key and, through fModoExibe, opens pTipo's
    ''' phase for editing on first load.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pTipo As Short)
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222200")
        fModoExibe = ModoSelecao

        TxProcesso.Text = mNumero
        iTipo = pTipo
        If mTipoCnjTst = 1 Then
            ' This mask has 20 placeholders in groups of 7, 2, 4, 1, 2 and 4; the mask in the next
            ' branch has 17 placeholders in groups of 5, 4, 3, 2, 2 and 1.
            TxProcessoEd.Text = VB6Methods.Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
        ElseIf mTipoCnjTst = 2 Then
            TxProcessoEd.Text = VB6Methods.Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
        Else
            TxProcessoEd.Text = mNumero
        End If

        With grGrid
            .Cols = 3
            .Row = 0
            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1215
            .Text = "Data"
            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(1) = 900
            .Text = "Tipo"
            .Col = 2
            .ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            ' The fixed widths of the first two columns add up to 2115, so subtracting 2450 leaves
            ' 335 more, and the name column takes the rest of the grid width.
            .ColWidth(2) = grGrid.Width - 2450
            .Text = "Denominação"
        End With

        ' Fills the grid before Show so the first display already lists the phases; this call may
        ' also put the form into edit mode.
        Call sCarregaGrade()

        Me.Show(0, Nothing)
    End Sub

    ''' <summary>
    ''' The CNJ/TST type comes from f77CadProcesso's check boxes, not from mTipoCnjTst, and box 0
    ''' wins over box 1. Under On Error Resume Next a failing step is skipped and the lines after it
    ''' still run.
    ''' </summary>
    Private Sub cmdAudiencias_Click() Handles cmdAudiencias.Click
        On Error Resume Next
        ' A new instance replaces the default one on every click, whereas the bank and asset block
        ' buttons reuse the existing default instance.
        My.Forms.f77CadFaseAudiencia = New f77CadFaseAudiencia
        VB6Methods.Load6(My.Forms.f77CadFaseAudiencia)
        My.Forms.f77CadFaseAudiencia.NumeroProcesso = (TxProcesso.Text)
        If My.Forms.f77CadProcesso.chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadFaseAudiencia.TipoCnjTst = 1
        ElseIf My.Forms.f77CadProcesso.chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadFaseAudiencia.TipoCnjTst = 2
        Else
            My.Forms.f77CadFaseAudiencia.TipoCnjTst = 0
        End If
        My.Forms.f77CadFaseAudiencia.DataFase = (txDataFase.FormattedText)
        My.Forms.f77CadFaseAudiencia.Exibe(False, Val(txTipoFase.Text))
    End Sub
    Private Sub cmdBloqBanco_Click() Handles cmdBloqBanco.Click
        On Error Resume Next
        VB6Methods.Load6(My.Forms.f77CadFaseBloqueioBanco)
        My.Forms.f77CadFaseBloqueioBanco.NumeroProcesso = (TxProcesso.Text)
        If My.Forms.f77CadProcesso.chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadFaseBloqueioBanco.TipoCnjTst = 1
        ElseIf My.Forms.f77CadProcesso.chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadFaseBloqueioBanco.TipoCnjTst = 2
        Else
            My.Forms.f77CadFaseBloqueioBanco.TipoCnjTst = 0
        End If
        My.Forms.f77CadFaseBloqueioBanco.DataFase = (txDataFase.FormattedText)
        My.Forms.f77CadFaseBloqueioBanco.Exibe(False, Val(txTipoFase.Text))
    End Sub

    Private Sub cmdBloqBens_Click() Handles cmdBloqBens.Click
        On Error Resume Next
        VB6Methods.Load6(My.Forms.f77CadFaseBloqueioBens)
        My.Forms.f77CadFaseBloqueioBens.NumeroProcesso = (TxProcesso.Text)
        If My.Forms.f77CadProcesso.chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadFaseBloqueioBens.TipoCnjTst = 1
        ElseIf My.Forms.f77CadProcesso.chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadFaseBloqueioBens.TipoCnjTst = 2
        Else
            My.Forms.f77CadFaseBloqueioBens.TipoCnjTst = 0
        End If
        My.Forms.f77CadFaseBloqueioBens.DataFase = (txDataFase.FormattedText)
        My.Forms.f77CadFaseBloqueioBens.Exibe(False, Val(txTipoFase.Text))
    End Sub
    Private Sub cmdDepJud_Click() Handles cmdDepJud.Click
        On Error Resume Next
        My.Forms.f77CadFaseDepJud = New f77CadFaseDepJud
        VB6Methods.Load6(My.Forms.f77CadFaseDepJud)
        My.Forms.f77CadFaseDepJud.NumeroProcesso = (TxProcesso.Text)
        If My.Forms.f77CadProcesso.chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadFaseDepJud.TipoCnjTst = 1
        ElseIf My.Forms.f77CadProcesso.chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadFaseDepJud.TipoCnjTst = 2
        Else
            My.Forms.f77CadFaseDepJud.TipoCnjTst = 0
        End If
        My.Forms.f77CadFaseDepJud.DataFase = (txDataFase.FormattedText)
        My.Forms.f77CadFaseDepJud.Exibe(False, Val(txTipoFase.Text))
    End Sub
    ''' <summary>
    ''' Passes the masked number from TxProcessoEd and the raw txDataFase.Text, unlike the other
    ''' buttons, which pass TxProcesso and FormattedText; the form is shown modally.
    ''' </summary>
    Private Sub cmdDocumentos_Click() Handles cmdDocumentos.Click
        My.Forms.f77CadDocumentoNew.NroProcesso = TxProcessoEd.Text
        My.Forms.f77CadDocumentoNew.NroFase = txTipoFase.Text
        My.Forms.f77CadDocumentoNew.DataFase = txDataFase.Text
        My.Forms.f77CadDocumentoNew.CR_TipoDocumento = 2
        My.Forms.f77CadDocumentoNew.Show(1, Nothing)
    End Sub
    ''' <summary>
    ''' Puts the form in the same include state as the INCLUI toolbar key, but without the privilege
    ''' check and without moving focus; keep the two in step when either changes.
    ''' </summary>
    Private Sub cmdIncluProximo_Click() Handles cmdIncluProximo.Click
        Call sLimpaTela()
        Me.txDataFase.Enabled = True
        fInclusao = True
        CRTBAR1.CR_SetBarra("2221120")
        Me.SSTab1.Enabled = True
        Me.SSTab1.Tab = 1
        Me.SSTab1.TabEnabled(1) = True
        Me.SSTab1.TabCaption(1) = "Inclusão"
        Me.cmdAudiencias.Enabled = False
        Me.cmdDepJud.Enabled = False
        Me.cmdBloqBanco.Enabled = False
        Me.cmdBloqBens.Enabled = False
        Me.cmdPrazos.Enabled = False
        Me.cmdPlst.Enabled = True
        Me.cmdIncluProximo.Enabled = False
        Me.cmdDocumentos.Enabled = False
    End Sub
    ''' <summary>
    ''' Unloads any earlier lookup before creating a new one; because fCadTF is declared WithEvents,
    ''' assigning it attaches fCadTF_Selecao to the new instance. The current type is passed as the
    ''' starting value.
    ''' </summary>
    Private Sub cmdPLst_Click() Handles cmdPlst.Click
        VB6Methods.Unload6(fCadTF)
        fCadTF = New f77CadTipoFase
        Call fCadTF.Exibe(True, Val(txTipoFase.Text))
    End Sub
    Private Sub cmdPrazos_Click() Handles cmdPrazos.Click
        On Error Resume Next
        My.Forms.f77CadProcPrazo = New f77CadProcPrazo
        VB6Methods.Load6(My.Forms.f77CadProcPrazo)
        My.Forms.f77CadProcPrazo.NumeroProcesso = (TxProcesso.Text)
        My.Forms.f77CadProcPrazo.DataFase = (txDataFase.FormattedText)
        My.Forms.f77CadProcPrazo.TipoFase = txTipoFase.Text
        If My.Forms.f77CadProcesso.chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadProcPrazo.TipoCnjTst = 1
        ElseIf My.Forms.f77CadProcesso.chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
            My.Forms.f77CadProcPrazo.TipoCnjTst = 2
        Else
            My.Forms.f77CadProcPrazo.TipoCnjTst = 0
        End If
        My.Forms.f77CadProcPrazo.Exibe(False, Val(txTipoFase.Text))
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal button As VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Trata_Erro

        ' Each key either exits early or falls through to Trata_Fim, which resets the mouse
        ' pointer set by SALVA.
        Select Case button.Key
            Case "SAI"
                'Fecha tela
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"
                ' The event is raised before Unload so that handlers receive oPF while the form
                ' still exists.
                RaiseEvent Selecao(Me.oPF)
                VB6Methods.Unload6(Me)
                Exit Sub

            ' Requires the edit privilege. The date stays locked because Numero, DataFase and
            ' TipoFase are the values Carrega and Exclui use to find the phase.
            Case "EDITA"                                                         'Edição
                If _
                    CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.CRPrvEditar, 0) = False Then
                    Exit Sub
                End If
                fInclusao = False
                Me.txDataFase.Enabled = False
                Me.SSTab1.Tab = 1
                Me.SSTab1.TabCaption(1) = "Edição"
                Me.SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2112100")

            ' Including is checked against the edit privilege, not a separate include privilege.
            Case "INCLUI"                                                        'Inclusao
                If _
                    CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.CRPrvEditar, 0) = False Then
                    Exit Sub
                End If
                Call sLimpaTela()
                Me.txDataFase.Enabled = True
                fInclusao = True
                CRTBAR1.CR_SetBarra("2221120")
                Me.SSTab1.Enabled = True
                Me.SSTab1.Tab = 1
                Me.SSTab1.TabEnabled(1) = True
                Me.SSTab1.TabCaption(1) = "Inclusão"
                Me.cmdAudiencias.Enabled = False
                Me.cmdDepJud.Enabled = False
                Me.cmdBloqBanco.Enabled = False
                Me.cmdBloqBens.Enabled = False
                Me.cmdPrazos.Enabled = False
                Me.cmdPlst.Enabled = True
                Me.cmdDocumentos.Enabled = False
                Me.cmdIncluProximo.Enabled = False
                Me.cmdPlst.SetFocus()

            Case "EXCLUI"
                If _
                    CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.CRPrvExcluir, 0) = _
                    False Then
                    Exit Sub
                End If
                ' When the user does not confirm, clicking CANCELA in code returns to the list
                ' tab; after a deletion the same click reloads the grid so the removed row
                ' disappears.
                If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") <> vbYes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBCANCELA)
                Else
                    With Me.oPF
                        .Numero = Me.TxProcesso.Text
                        .DataFase = Me.txDataFase.FormattedText
                        .TipoFase = Me.txTipoFase.Text
                    End With
                    Call Me.oCadPF.Exclui(oPF)
                    ' Recorded only after Exclui returns; if Exclui raises an error, control jumps
                    ' to Trata_Erro and nothing is audited.
                    oAudit.CR_Registra("Cad. Processos/Exclui/Fases/Processo/Identificação: " & Me.TxProcesso.Text & "-" & _
                                       Me.txDataFase.FormattedText & "-" & Me.txTipoFase.Text)
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBCANCELA)
                End If

            Case "SALVA"
                If _
                    CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.CRPrvEditar, 0) = False Then
                    Exit Sub
                End If
                ' The type is checked before the date, so an empty type is reported first and
                ' focus goes to the lookup button.
                If Trim(Me.txTipoFase.Text) = "" Then
                    Call CR77Lib.oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    cmdPlst.SetFocus()
                    Exit Sub
                End If
                If Not VB6Methods.IsDate6(Me.txDataFase.FormattedText) Then
                    Call CR77Lib.oErr.CR_ExibeErros(22, "", 16, "Critica", 1)
                    Me.txDataFase.SetFocus()
                    Exit Sub
                End If

                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                With Me.oPF
                    .Numero = TxProcesso.Text
                    .DataFase = txDataFase.FormattedText
                    .TipoFase = txTipoFase.Text
                    ' The observation text is cut into six 250-character slices, 1500 in all, and
                    ' anything longer is dropped. For example, 600 characters give slices 1-250,
                    ' 251-500 and 501-600, and the last three slices are empty strings because Mid
                    ' returns "" past the end.
                    .Observacao1 = Mid(txObservacao.Text, 1, 250)
                    .Observacao2 = Mid(txObservacao.Text, 251, 250)
                    .Observacao3 = Mid(txObservacao.Text, 501, 250)
                    .Observacao4 = Mid(txObservacao.Text, 751, 250)
                    .Observacao5 = Mid(txObservacao.Text, 1001, 250)
                    .Observacao6 = Mid(txObservacao.Text, 1251, 250)
                End With
                If fInclusao = True Then Call oCadPF.Inclui(Me.oPF) Else Call oCadPF.Edita(Me.oPF)

                ' Logged after either Inclui or Edita, using mNumero and the type code.
                oAudit.CR_Registra("Processo/Fases/Inclui/Numero: " & mNumero & "/Tipo:" & txTipoFase.Text)
                ' The form stays on the edit tab with the related-record buttons enabled, so
                ' entries for the phase just saved can be added at once.
                CRTBAR1.CR_SetBarra("2222100")
                fInclusao = False
                Me.cmdAudiencias.Enabled = True
                Me.cmdDepJud.Enabled = True
                Me.cmdBloqBanco.Enabled = True
                Me.cmdBloqBens.Enabled = True
                Me.cmdPrazos.Enabled = True
                Me.cmdIncluProximo.Enabled = True
                Me.cmdDocumentos.Enabled = True
            ' Also triggered in code by EXCLUI and by leaving tab 1; it always reloads the grid
            ' from the database.
            Case "CANCELA"                                                    'Cancela
                CRTBAR1.CR_SetBarra("1222200")
                Me.SSTab1.Tab = 0
                Me.SSTab1.TabCaption(1) = "..."
                Me.SSTab1.TabEnabled(1) = False
                fInclusao = False
                Call sCarregaGrade()
                Me.txDataFase.Enabled = False
                VB6Methods.DoEvents6()
        End Select

        ' Reached both by falling through from the Select and through Resume from the error
        ' handler.
        Trata_Fim:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

        Trata_Erro:
        Call J_CPJ.J_sExibeMsg(Err(), "Operação")
        Resume Trata_Fim
        Resume
    End Sub
    ''' <summary>
    ''' Loads the phase picked by mNumero and the date and type fields, and shows the first item
    ''' returned. When Fases is Nothing the fields keep their contents, but the buttons below are
    ''' still enabled.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo Trata_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With Me.oCadPF
            ' Val turns an empty type field into 0.
            .Carrega(Me.mNumero, Me.txDataFase.FormattedText, Val(Me.txTipoFase.Text))
            If Not .Fases Is Nothing Then
                Me.oPF = .Item(1)
                With (Me.oPF)
                    Me.TxProcesso.Text = .Numero
                    Me.txTipoFase.Text = .TipoFase
                    Me.txDataFase.Text = .DataFase
                    Me.lblTipoFase.Caption = J_CPJ.J_fNomeFase(.TipoFase)
                    ' Joins the six parts, which reverses the split done on SALVA.
                    Me.txObservacao.Text = .Observacao1 & .Observacao2 & .Observacao3 & .Observacao4 & .Observacao5 &
                                           .Observacao6
                End With
            End If
        End With
        Me.cmdPlst.Enabled = False
        Me.txDataFase.Enabled = False
        cmdAudiencias.Enabled = True
        cmdDepJud.Enabled = True
        cmdBloqBanco.Enabled = True
        cmdBloqBens.Enabled = True
        cmdPrazos.Enabled = True
        cmdDocumentos.Enabled = True

        Trata_Fim:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

        Trata_Erro:
        Call J_CPJ.J_sExibeMsg(Err(), "Busca Dados")
        Resume Trata_Fim
    End Sub
    ''' <summary>
    ''' Reloads all phases of mNumero into the grid and, in ModoExibe, opens the phase whose type
    ''' matches txTipoFase.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo Trata_Erro

        Dim lCont As Short
        Dim indice As Short
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With Me.grGrid
            ' Setting Rows to 1 first clears old rows; then enough rows are added to fill the
            ' visible height, so a height of 2300 gives 10 rows (a header and 9 blank rows).
            .Rows = 1
            .Rows = Me.grGrid.Height / 230
            .Cols = 3
        End With
        lCont = 0
        With Me.oCadPF
            ' An empty date and type 0 make Carrega return every phase of the process.
            Call .Carrega(mNumero, "", 0)
            For Each Me.oPF In .Fases
                lCont = lCont + 1
                ' Records the first row whose type matches txTipoFase; if none matches, indice
                ' stays 0 and the header row gets selected below.
                If (indice = 0) And (CStr(Me.oPF.TipoFase) = txTipoFase.Text) Then indice = lCont
                With Me.grGrid
                    ' Adds one row each time the phases outrun the rows sized to the height.
                    If lCont > .Rows - 1 Then
                        .Rows = lCont + 1
                    End If
                    .Row = lCont
                    .Col = 0
                    .Text = VB6Methods.Format6(Me.oPF.DataFase, "dd/mm/yyyy", 0, 0)
                    .Col = 1
                    .Text = Me.oPF.TipoFase
                    .Col = 2
                    .ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    .Text = J_CPJ.J_fNomeFase(Me.oPF.TipoFase)
                End With
                VB6Methods.DoEvents6()
            Next
        End With
        If lCont > 0 Then
            Me.SSTab1.Enabled = True
            ' The auto-edit runs only when at least one phase exists and a type was preset, and it
            ' clears fModoExibe so it happens once.
            If (fModoExibe = True) And (txTipoFase.Text <> "") Then
                Call sCarregaObjeto()
                grGrid.Row = indice
                grGrid.Col = 0
                grGrid.ColSel = (grGrid.Cols - 1)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBEditar)
                fModoExibe = False
            End If
        End If

        Trata_Fim:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

        Trata_Erro:
        Call J_CPJ.J_sExibeMsg(Err(), "Carga da Tela")
        Resume Trata_Fim
        Resume
    End Sub
    ''' <summary>
    ''' fLoading keeps the cleared observation text from marking the form as changed. cmdPlst is
    ''' disabled here, but both include paths enable it again right after.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo Trata_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        txTipoFase.Text = ""
        lblTipoFase.Caption = ""
        txDataFase.Text = ""
        txObservacao.Text = ""
        Me.cmdPlst.Enabled = False

        Trata_Fim:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

        Trata_Erro:
        Call J_CPJ.J_sExibeMsg(Err(), "Limpeza da Tela")
        Resume Trata_Fim
    End Sub
    Private Sub fCadTF_Selecao(ByVal TipoFase As o77TipoFase) Handles fCadTF.Selecao
        txTipoFase.Text = CStr(TipoFase.Codigo)
        lblTipoFase.Caption = TipoFase.Denominacao
    End Sub
    ''' <summary>
    ''' The database class and connection must be set on oCadPF before any Carrega call. fCadTF is
    ''' created here so its Selecao handler is attached from the start.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.fCadTF = New f77CadTipoFase
        Me.Icon = CR77LibView.FMDI.Icon
        Call J_CPJ.J_SetLeftPos(Me, 0)
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaption(1) = "..."
        Me.SSTab1.TabEnabled(1) = False
        lblTipoFase.Caption = ""

        With Me.oCadPF
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With
        Me.cmdDocumentos.Visible = True
    End Sub
    ''' <summary>
    ''' Closes every sub-form this screen may have opened; On Error Resume Next lets the unload
    ''' continue when one of them was never loaded.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.SSTab1.Tab = 0
        VB6Methods.Unload6(My.Forms.f77CadFaseAudiencia)
        VB6Methods.Unload6(My.Forms.f77CadFaseDepJud)
        VB6Methods.Unload6(My.Forms.f77CadFaseBloqueioBanco)
        VB6Methods.Unload6(My.Forms.f77CadFaseBloqueioBens)
        VB6Methods.Unload6(My.Forms.f77CadProcPrazo)
        Call J_CPJ.J_SetLeftPos(Me, 1)
        oCadPF = Nothing
        oPF = Nothing
    End Sub
    ''' <summary>
    ''' Reads column 0 and then column 1 of the clicked row. A header or blank row clears the
    ''' selection and resets the toolbar; otherwise the date and type (for example "7") are copied
    ''' into the fields and sCarregaObjeto loads that phase.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            If (.Text = "") Or (.Row = 0) Then
                sData = ""
                iTipo = -1
                CRTBAR1.CR_SetBarra("1222200")
            Else
                sData = .Text
                Me.txDataFase.Text = sData
                .Col = 1
                ' CShort relies on column 1 holding the numeric type code that sCarregaGrade
                ' wrote.
                iTipo = CShort(.Text)
                Me.txTipoFase.Text = CStr(iTipo)
                Call sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112100")
                .ColSel = (.Cols - 1)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same as a click, but it presses EDITA in code, which still checks the edit privilege before
    ''' entering edit mode.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If (.Text = "") Or (.Row = 0) Then
                sData = ""
                iTipo = -1
                CRTBAR1.CR_SetBarra("1222200")
            Else
                sData = .Text
                Me.txDataFase.Text = sData
                .Col = 1
                iTipo = CShort(.Text)
                Me.txTipoFase.Text = CStr(iTipo)
                Call sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBEditar)
                .ColSel = (.Cols - 1)
            End If
        End With
    End Sub
    ''' <summary>
    ''' PreviousTab 1 is the edit/include tab.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        ' Leaving the edit tab triggers Cancelar and turns off Inclui Próximo.
        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBCANCELA)
            Me.cmdIncluProximo.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Any user edit marks the record as changed and blocks Inclui Próximo until it is saved or
    ''' cancelled.
    ''' </summary>
    Private Sub txObservacao_Change() Handles txObservacao.Change
        If fLoading = True Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
        Me.cmdIncluProximo.Enabled = False
    End Sub
End Class
