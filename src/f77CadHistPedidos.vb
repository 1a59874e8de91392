' Lists, adds, edits and deletes the pedidos (claims) of one processo, and pushes their estimated
' total and a derived interest value back to f77CadProcesso. The caller sets NumeroProcesso,
' TipoCnjTst and QuandidadeMeses first, then calls Exibe, which builds the grid headers, loads the
' grid through sCarregaGrade and shows the form. Clicking a grid row reads the pedido code from a
' hidden column and loads that record into the edit tab through sCarregaObjeto, which sets the
' form-level oPed. Toolbar keys then act on that oPed, and each save or delete recalculates the
' totals through sSomaValores.
Option Explicit On
Partial Friend Class f77CadHistPedidos
    Inherits VBLibrary.VB6Form
#Region "Variaveis Locais"
    ''' <summary>
    ''' Collection object that loads, adds, edits and deletes pedidos; its DB settings are copied
    ''' from HSIS in Form_Load before any load.
    ''' </summary>
    Private oCadPed As New o77CadProcPedido
    ''' <summary>
    ''' Current pedido: filled by sCarregaObjeto, sent to Selecao, and rebuilt from the text boxes
    ''' on SALVA and EXCLUI.
    ''' </summary>
    Private oPed As New o77ProcPedido
    Private oAudit As New CRAudit80.CRTrilhaAuditoria
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code fills the controls, so the Change handlers leave the toolbar alone.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui or Edita on SALVA; set by the INCLUI and EDITA keys and cleared by CANCELA.
    ''' </summary>
    Private fInclusao As Boolean
    Private fModoExibe As Boolean
    Private lCodPessoa As Integer
    ''' <summary>
    ''' Process number every load and total is filtered by; it is only set through NumeroProcesso.
    ''' </summary>
    Private mNumero As String = ""
    Private sCodAgrupMatr As String = ""
    Private sTipoPessoa As String = ""
    Private iNroFilial As String = ""
    Private lNroMatricula As String = ""
    Private sIdentificacao As String = ""
    ''' <summary>
    ''' Month count used as a multiplier in the interest value written to f77CadProcesso.
    ''' </summary>
    Private mQtdMeses As Short
    ''' <summary>
    ''' Running sum of ValorEstimado, rebuilt from zero on every sSomaValores call.
    ''' </summary>
    Private dTotal As Double
    Private mTipoCnjTst As Short
    ''' <summary>
    ''' Raised only by the SELECT key, carrying the form-level oPed, just before the form unloads.
    ''' </summary>
    Public Event Selecao(ByVal Pedido As o77ProcPedido)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
#End Region
#Region "Propertys"
    ''' <summary>
    ''' Exibe reads it to pick the display mask: 1 and 2 pick a mask, and any other value shows the
    ''' number as typed.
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

    Public WriteOnly Property QuandidadeMeses() As Short
        Set(ByVal Value As Short)
            mQtdMeses = Value
        End Set
    End Property

#End Region
#Region "Metodos"
    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
    ''' <summary>
    ''' ModoSelecao turns on the toolbar's selection option and is stored in fModoExibe. Properties
    ''' must be set before this call because it reads mNumero and mTipoCnjTst right away.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222220")
        fModoExibe = ModoSelecao
        TxProcesso.Text = mNumero
        lblStatus.Caption = ""
        If mTipoCnjTst = 1 Then
            ' Each @ in the mask takes the next character of mNumero in order, so the separators
            ' are placed between fixed-length groups.
            TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@")
        ElseIf mTipoCnjTst = 2 Then
            TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@")
        Else
            TxProcessoEd.Text = mNumero
        End If

        ' Column 4 has width 0. It holds the pedido code of each row so the click handlers can
        ' read it without parsing the visible columns.
        With grGrid
            .Cols = 5
            .Row = 0
            .Col = 0
            .ColAlignment(.Col) = CType(5, VBLibrary.MSFlexGridLib.AlignmentSettings)
            .ColWidth(.Col) = 1200
            .Text = "Pedido"
            .Col = 1
            .ColAlignment(.Col) = CType(5, VBLibrary.MSFlexGridLib.AlignmentSettings)
            .ColWidth(.Col) = 3800
            .Text = "Descrição"
            .Col = 2
            .ColAlignment(.Col) = CType(5, VBLibrary.MSFlexGridLib.AlignmentSettings)
            .ColWidth(.Col) = 1300
            .Text = "Valor Estimado"
            .Col = 3
            .ColAlignment(.Col) = CType(5, VBLibrary.MSFlexGridLib.AlignmentSettings)
            .ColWidth(.Col) = 1550
            .Text = "Status"
            .Col = 4
            .ColWidth(.Col) = 0
        End With
        Call sCarregaGrade()
        Show(0, Nothing)
    End Sub
#End Region
#Region "Eventos Controles"
    ''' <summary>
    ''' Index 0 sets up the status pick list and index 1 sets up the pedido pick list. Indice is
    ''' passed back in PL1_Change to send the result to the right fields. Any other index activates
    ''' PL1 with whatever setup it already had.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Select Case Index
            Case 0
                With PL1
                    .Indice = 0
                    .Tipo = CRPLst80.crEnumTipoPickList.crPLTabela
                    .Titulo = "STATUS"
                    .Campo1 = "cadCodDetAssunto"
                    .Campo2 = "cadDenominacao"
                    .Sql = "STATUSPD"
                End With
            Case 1
                With PL1
                    .Indice = 1
                    .Tipo = CRPLst80.crEnumTipoPickList.crPLTabela
                    .Titulo = "Pedidos do Processo"
                    .Campo1 = "cadCodDetAssunto"
                    .Campo2 = "cadDenominacao"
                    .Sql = "PROCPED"
                End With
        End Select
        PL1.Ativa()
    End Sub

    ''' <summary>
    ''' Runs the toolbar actions. Errors jump to TrataErro, which shows the message and resumes at
    ''' TrataErroSai, so the hourglass pointer is always reset.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        Select Case button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oPed)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "EDITA"
                ' EDITA only opens the edit tab; the record was already loaded into the fields and
                ' into oPed by a grid click.
                If Not CR_f76ChecaUsrPriv(I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivLibera, 0) Then Exit Sub
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2112100")
            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivLibera, 0) Then Exit Sub
                ' sLimpaTela blanks TxProcesso too, so the process number is written back just
                ' below.
                Call sLimpaTela()
                fInclusao = True
                CRTBAR1.CR_SetBarra("2222100")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
                TxProcesso.Text = mNumero
                cmdPLst(1).SetFocus()
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
                ' Any answer other than Yes clicks the undo button, then Exit Select leaves
                ' through TrataErroSai without deleting.
                If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBDesfaz)
                    Exit Select
                End If
                ' The key for the delete is built from the text boxes, not from the last loaded
                ' record.
                oPed.Processo = TxProcesso.Text
                oPed.codPedido = txNroPedido.Text
                oCadPed.Exclui(oPed)
                oAudit.CR_Registra("Cad. Processos/Exclui/Pedido/Processo: " & _
                TxProcesso.Text & "-" & txNroPedido.Text)
                Call sSomaValores()
                ' The "0 &" prefix makes a string that VB turns back into a number when
                ' multiplied, so the value does not change. Example: total 1000, 12 months,
                ' PercentualJuros 1 gives 1000 * 12 * 0.01 = 120, shown as 120.00.
                f77CadProcesso.txJuros.Text = VBLibrary.VB6Methods.Format6((0 & dTotal) * (0 & mQtdMeses) * (J_CPJ.J_Opcoes.PercentualJuros / 100), "#,##0.00")
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBDesfaz)
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivLibera, 0) Then Exit Sub
                ' A blank pedido number stops the save before any field is copied into oPed.
                If Trim(txNroPedido.Text) = "" Then
                    VBLibrary.VB6Methods.MsgBox6("Falta número do pedido!", MsgBoxStyle.Critical, "Crítica")
                    txNroPedido.SetFocus()
                    Exit Sub
                End If
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oPed
                    .Processo = TxProcesso.Text
                    .codPedido = txNroPedido.Text
                    ' A blank value is stored as 0; any other text is assigned to ValorEstimado as
                    ' typed, after LostFocus has formatted it.
                    If txValorEstimado.Text <> "" Then
                        .ValorEstimado = txValorEstimado.Text
                    Else
                        .ValorEstimado = 0
                    End If
                    .Status = txStatus.Text
                    .Observacao = txObservacao.Text
                End With
                If fInclusao Then
                    oCadPed.Inclui(oPed)
                Else
                    oCadPed.Edita(oPed)
                End If
                oAudit.CR_Registra("Processo/Pedidos/" & If(fInclusao, "Inclui/", "Edita/") & _
                                   "Processo: " & mNumero & "/" & txNroPedido.Text)
                ' The totals and interest are recalculated from a fresh load of all pedidos, so
                ' they already include the record just saved.
                Call sSomaValores()
                f77CadProcesso.txJuros.Text = VBLibrary.VB6Methods.Format6((0 & dTotal) * (0 & mQtdMeses) * (J_CPJ.J_Opcoes.PercentualJuros / 100), "#,##0.00")
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBDesfaz)
                ' Clears the parent form's inclusion flag before clicking its save button, so that
                ' form's save handler runs with the flag cleared.
                f77CadProcesso.fInclusao = False
                f77CadProcesso.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBSalva)
            Case "CANCELA"
                ' CANCELA returns to the list tab, disables the edit tab and reloads the grid, so
                ' any unsaved edit is dropped.
                CRTBAR1.CR_SetBarra("1222200")
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False
                Call sCarregaGrade()
                VBLibrary.VB6Methods.DoEvents6()
        End Select
TrataErroSai:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        Call J_sExibeMsg(Err(), "Operação")
        Resume TrataErroSai
        Resume
    End Sub
#End Region
#Region "Rotinas"
    ''' <summary>
    ''' Loads one pedido, chosen by mNumero and the code in txNroPedido, into the edit fields and
    ''' into the form-level oPed. fLoading stays True the whole time, so filling the text boxes does
    ''' not change the toolbar.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo BuscaErro
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadPed
            .Carrega(mNumero, txNroPedido.Text)
            If Not .Pedidos Is Nothing Then
                ' Takes the first item of the result that was filtered by process and pedido code.
                oPed = oCadPed(1)
                With oPed
                    TxProcesso.Text = .Processo
                    txNroPedido.Text = .codPedido
                    txValorEstimado.Text = VBLibrary.VB6Methods.Format6(oPed.ValorEstimado, "#,##0.00")
                    ' The descriptions are looked up by code in the same tables the pick lists
                    ' use, so they match what PL1 would return.
                    txDescricao.Text = oModObj.CR_fGetDescrCarac("PROCPED", VBLibrary.VB6SpecialMethods.ByVal6(.codPedido))
                    txStatus.Text = .Status
                    lblStatus.Caption = oModObj.CR_fGetDescrCarac("STATUSPD", VBLibrary.VB6SpecialMethods.ByVal6(.Status))
                    txObservacao.Text = .Observacao
                End With
            End If
        End With
        ' Locking the number keeps a loaded record's key from being changed in the edit tab.
        txNroPedido.Locked = True
BuscaErroSai:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
BuscaErro:
        Call J_sExibeMsg(Err(), "Busca Dados")
        Resume BuscaErroSai
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from a fresh load of every pedido of mNumero. Each item fills one row,
    ''' starting at row 1 under the header.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo CargaErro
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        Dim iLinha As Short
        Dim oPed As o77ProcPedido

        With grGrid
            ' Setting Rows to 1 first clears the old data rows. Then enough blank rows are added
            ' to fill the grid's height. Example: height 2300 gives 10 rows, the header plus 9
            ' empty ones.
            .Rows = 1
            .Rows = .Height / 230
        End With
        iLinha = 0

        With oCadPed
            .Carrega(mNumero, "")
            ' The loop variable is a local oPed that hides the form field, so loading the grid
            ' leaves the form field as it was. sCarregaObjeto sets it again on a grid
            ' click.
            For Each oPed In .Pedidos

                iLinha = iLinha + 1
                ' Rows are added one at a time once the pedidos outnumber the blank filler rows;
                ' in the example above, the tenth pedido raises Rows to 11.
                If iLinha > grGrid.Rows - 1 Then
                    grGrid.Rows = iLinha + 1
                End If

                With grGrid
                    .Row = iLinha
                    .Col = 0
                    .ColAlignment(.Col) = CType(2, VBLibrary.MSFlexGridLib.AlignmentSettings)
                    .Text = oPed.codPedido

                    .Col = 1
                    .ColAlignment(.Col) = CType(2, VBLibrary.MSFlexGridLib.AlignmentSettings)
                    .Text = oModObj.CR_fGetDescrCarac("PROCPED", VBLibrary.VB6SpecialMethods.ByVal6(oPed.codPedido))

                    .Col = 2
                    .ColAlignment(.Col) = CType(5, VBLibrary.MSFlexGridLib.AlignmentSettings)
                    .Text = VBLibrary.VB6Methods.Format6(oPed.ValorEstimado, "#,##0.00")

                    .Col = 3
                    .ColAlignment(.Col) = CType(5, VBLibrary.MSFlexGridLib.AlignmentSettings)
                    .Text = oModObj.CR_fGetDescrCarac("STATUSPD", VBLibrary.VB6SpecialMethods.ByVal6(oPed.Status))

                    .Col = 4
                    .ColAlignment(3) = CType(5, VBLibrary.MSFlexGridLib.AlignmentSettings)
                    .Text = oPed.codPedido
                End With

                ' Lets the UI repaint between rows while a long list loads.
                VBLibrary.VB6Methods.DoEvents6()

            Next
        End With
        ' The tabs are only enabled here when at least one row was loaded; an empty list leaves
        ' them as they were.
        If iLinha > 0 Then
            SSTab1.Enabled = True
        End If
CargaErroSai:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
CargaErro:
        Call J_sExibeMsg(Err(), "Carga da Tela")
        Resume CargaErroSai
        Resume
    End Sub
#End Region

    ''' <summary>
    ''' Blanks every edit field, with fLoading set so the Change handlers keep the current toolbar
    ''' state.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo LimpaErro
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        TxProcesso.Text = ""
        txNroPedido.Text = ""
        txDescricao.Text = ""
        lblStatus.Caption = ""
        txStatus.Text = ""
        txNroPedido.Text = ""
        txObservacao.Text = ""
        txValorEstimado.Text = ""
LimpaErroSai:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
LimpaErro:
        Call J_sExibeMsg(Err(), "Limpeza da Tela")
        Resume LimpaErroSai
    End Sub

    ''' <summary>
    ''' Sets up the form: it copies the DB class and connection into both the pick list and the
    ''' collection before anything queries them.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Call J_SetLeftPos(Me, 0)
        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False
        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
        End With
        With oCadPed
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With
        ' The observation length limit depends on the DB class: 1800 for class 0, 2500 for all
        ' others.
        Select Case HSIS.BDClasse
            Case 0
                txObservacao.MaxLength = 1800
            Case Else
                txObservacao.MaxLength = 2500
        End Select
    End Sub
    ''' <summary>
    ''' On Error Resume Next lets the unload finish even if restoring the position or releasing the
    ''' objects fails.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Call J_SetLeftPos(Me, 1)
        oCadPed = Nothing
        oPed = Nothing
    End Sub

    ''' <summary>
    ''' Reads the hidden code column of the clicked row. Blank filler rows give an empty code, which
    ''' clears the number and resets the toolbar without a load.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 4
            If .Text = "" Then
                txNroPedido.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                txNroPedido.Text = .Text
                Call sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112100")
                ' Col 0 to ColSel Cols - 1 highlights the whole row.
                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same as a single click, but after loading it clicks the toolbar's consult button instead of
    ''' setting the bar directly.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 4
            If .Text = "" Then
                txNroPedido.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                txNroPedido.Text = .Text
                Call sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBConsulta)
                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Status is False when the pick list returns no choice; the matching fields are then blanked.
    ''' These writes happen outside fLoading, so they trigger the Change handlers.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status Then
            Select Case Indice
                Case 0
                    txStatus.Text = PL1.Retorno1
                    lblStatus.Caption = PL1.Retorno2
                Case 1
                    txNroPedido.Text = PL1.Retorno1
                    txDescricao.Text = PL1.Retorno2
            End Select
        Else
            Select Case Indice
                Case 0
                    txStatus.Text = ""
                    lblStatus.Caption = ""
                Case 1
                    txNroPedido.Text = ""
                    txDescricao.Text = ""
            End Select
        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Leaving the edit tab for any other tab clicks undo, so the toolbar and fields do not stay in
    ''' edit mode.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBDesfaz)
        End If
    End Sub

    Private Sub txDescricao_Change() Handles txDescricao.Change
        ' Like the other Change handlers, this only reacts to user edits, because loading routines
        ' set fLoading first.
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub

    Private Sub txNroPedido_Change() Handles txNroPedido.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub

    Private Sub txObservacao_Change() Handles txObservacao.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub

    Private Sub txStatus_Change() Handles txStatus.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub

    Private Sub txValorEstimado_Change() Handles txValorEstimado.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub

    ''' <summary>
    ''' Filters keys in the value box. Enter is dropped, a period becomes a comma, and a second
    ''' comma is dropped because InStr returns a nonzero position. After that only digits, backspace
    ''' (8) and comma (44) pass; any other key becomes 0.
    ''' </summary>
    Private Sub txValorEstimado_KeyPress(ByRef KeyAscii As Short) Handles txValorEstimado.KeyPress
        If KeyAscii = 13 Then
            KeyAscii = 0
        End If
        If KeyAscii = 46 Then
            KeyAscii = 44
        End If
        If KeyAscii = 44 Then
            If InStr(txValorEstimado.Text, ",") Then
                KeyAscii = 0
            End If
        End If
        If ((KeyAscii < 48) Or (KeyAscii > 57)) And KeyAscii <> 8 And _
            KeyAscii <> 44 Then
            KeyAscii = 0
        End If
    End Sub

    Private Sub txValorEstimado_LostFocus() Handles txValorEstimado.LostFocus
        ' Puts the typed value into the money mask on leaving the box, so SALVA gets the formatted
        ' text.
        txValorEstimado.Text = VBLibrary.VB6Methods.Format6(txValorEstimado.Text, "#,##0.00")
    End Sub

    ''' <summary>
    ''' Adds up ValorEstimado over a fresh load of all pedidos of mNumero. It writes the sum both as
    ''' a number and as formatted text to f77CadProcesso, and leaves it in dTotal for the interest
    ''' calculation.
    ''' </summary>
    Private Sub sSomaValores()
        Dim oPed As o77ProcPedido
        dTotal = 0
        With oCadPed
            .Carrega(mNumero, "")
            ' This loop also uses a local oPed, so after a save or delete the form field still
            ' holds the claim that was saved or deleted.
            For Each oPed In .Pedidos
                ' "0 &" turns the value into a numeric string, so the addition still works on a
                ' number.
                dTotal = dTotal + (0 & oPed.ValorEstimado)
            Next
        End With
        f77CadProcesso.ValorTEstimadoPedidos = dTotal
        f77CadProcesso.txValorEstimPedido.Text = VBLibrary.VB6Methods.Format6(CDbl(dTotal), "#,##0.00")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001, cmdPLst_000})
        ObjectIsInitializing = False
    End Sub
End Class
