' A form for listing, adding, editing and deleting the deposit rows of one process number and
' phase. The rows are shown in a four-column grid on the first tab, and one row is edited on the
' second tab. Callers set NumeroProcesso, DataFase and TipoCnjTst and then call Exibe, which fills
' the header fields and loads the grid through oCadFDJ. Clicking a row reloads that single record
' into the edit controls through sCarregaObjeto. Toolbar clicks go to CRTBAR1_Clicado, which
' checks privileges, validates the input, writes through oCadFDJ, logs to oAudit and returns to
' the list. While code fills controls, fLoading is raised so that the change handlers don't switch
' the toolbar into its edited state.
Partial Friend Class f77CadFaseDepJud
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Raised with the current oFDJ when SELECT is clicked, just before the form unloads.
    ''' </summary>
    Public Event Selecao(ByVal Deposito As o77FaseDepJud)
    ''' <summary>
    ''' Loader that fills .Depositos on Carrega and returns items by index. Its connection is
    ''' assigned in Form_Load, so it must load before any Carrega call.
    ''' </summary>
    Private oCadFDJ As New o77CadFaseDepJud
    ''' <summary>
    ''' Current record. sCarregaGrade also uses it as its loop variable, so after a non-empty grid
    ''' load it refers to the last listed row.
    ''' </summary>
    Private oFDJ As New o77FaseDepJud

    ''' <summary>
    ''' Declared WithEvents so that the motive picker's Selecao event reaches fCadMDJ_Selecao.
    ''' </summary>
    Private WithEvents fCadMDJ As f77CadMotivoDeposito

    Private oAudit As New CRAudit80.CRTrilhaAuditoria

    Private sUsrPrivInd As String = ""

    ''' <summary>
    ''' True while code fills controls. The Change and Click handlers return early while it is set.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui or Edita on SALVA and picks the verb written in the audit text.
    ''' </summary>
    Private fInclusao As Boolean
    Private fModoExibe As Boolean
    Private mNumero As String = ""
    Private sDataFase As String = ""
    Private sData As String = ""
    ''' <summary>
    ''' Set from the clicked grid row and passed to Carrega by sCarregaGrade. It stays 0 until a row
    ''' is clicked.
    ''' </summary>
    Private iCodMotivo As Short
    ''' <summary>
    ''' 1 and 2 select a display mask for the process number; any other value shows the number
    ''' unformatted.
    ''' </summary>
    Private mTipoCnjTst As Short

    Public WriteOnly Property TipoCnjTst() As Short
        Set(ByVal Value As Short)
            mTipoCnjTst = Value
        End Set
    End Property

    Public WriteOnly Property DataFase() As String
        Set(ByVal Value As String)
            sDataFase = Value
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
    ''' ModoSelecao decides whether the toolbar allows selection. pTipoFase becomes the phase code
    ''' shown, and its name comes from J_fNomeFase. The three write-only properties must be set
    ''' before this call, because their values are copied here.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pTipoFase As Short)
        ' Não tem modo Seleção(Consulta) pois esta tela somente é exibida em p77CadProcesso

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222200")

        fModoExibe = ModoSelecao

        TxProcesso.Text = mNumero
        txDataFase.Text = sDataFase
        txCodFase.Text = pTipoFase
        lblFase.Caption = J_fNomeFase(txCodFase.Text)
        If mTipoCnjTst = 1 Then
            ' The mask has 20 placeholders, so "12345678901234567890" is shown as
            ' "1234567.89.0123.4.56.7890". The mask in the next branch has 17 placeholders.
            TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
        ElseIf mTipoCnjTst = 2 Then
            TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
        Else
            TxProcessoEd.Text = mNumero
        End If

        ' Builds header row 0 with centered captions. sCarregaGrade later overrides the alignment
        ' of columns 1 to 3 for the data rows.
        With grGrid
            .Cols = 4

            .Row = 0

            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1215

            .Text = "Data"

            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(1) = 4000

            .Text = "Motivo"

            .Col = 2
            .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(2) = 1500

            .Text = "Valor"

            .Col = 3
            .ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(3) = 600

            .Text = "Tipo"

        End With

        ' Loads the rows before Show, so the form appears already filled.
        Call sCarregaGrade()

        Me.Show(0, Nothing)

    End Sub

    ''' <summary>
    ''' Any error jumps to L1, shows a message and resumes at L0, which restores the mouse pointer.
    ''' The early Exit Sub paths leave before the hourglass is set.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button)
        On Error GoTo L1
        Select Case button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oFDJ)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "EDITA"
                ' Without update privilege the click is ignored silently.
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2112100")
            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                Call sLimpaTela()
                fInclusao = True
                CRTBAR1.CR_SetBarra("2222100")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
                txDataDeposito.Enabled = True
                cmdMotAud.Enabled = True
                txDataDeposito.SetFocus()
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivDelete, 0) Then Exit Sub
                ' Any answer other than Yes clicks Voltar and leaves the Select, so nothing is
                ' deleted.
                If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Voltar)
                    Exit Select
                End If
                ' Only the key fields are copied from the screen. Valor and Pago keep whatever
                ' oFDJ already held.
                With oFDJ
                    .Processo = TxProcesso.Text
                    .CodFase = txCodFase.Text
                    .DataFase = txDataFase.FormattedText
                    .DataDeposito = txDataDeposito.FormattedText
                    .CodMotivo = Val(txCodMotivo.Text)
                End With
                oCadFDJ.Exclui(oFDJ)
                oAudit.CR_Registra("Proc/Fase/DepJud/Exclui/Processo: " & mNumero & "/" & txCodFase.Text & "/" & txDataDeposito.FormattedText)
                ' After a delete, Voltar is clicked to return to the list.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Voltar)
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                ' The date is checked on FormattedText, the masked value the user sees.
                If Not VBLibrary.VB6Methods.IsDate6(txDataDeposito.FormattedText) Then
                    Call oErr.CR_ExibeErros(22, "", 16, "Crítica", 1)
                    Exit Sub
                End If
                If Val(txCodMotivo.Text) = 0 Then
                    VBLibrary.VB6Methods.MsgBox6("Falta Motivo do Depósito!", MsgBoxStyle.Critical, "Crítica")
                    Exit Sub
                End If
                ' A blank value becomes "0", so it passes IsNumeric6 and is saved as zero.
                If Trim(txValor.Text) = "" Then txValor.Text = "0"
                If Not VBLibrary.VB6Methods.IsNumeric6(txValor.Text) Then
                    Call oErr.CR_ExibeErros(24, "", 16, "Crítica", 1)
                    txValor.SetFocus()
                    Exit Sub
                End If
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oFDJ
                    .Processo = TxProcesso.Text
                    .CodFase = txCodFase.Text
                    .DataFase = txDataFase.FormattedText
                    .DataDeposito = txDataDeposito.FormattedText
                    ' CDbl parses with the current culture. txValor_KeyPress turns typed periods
                    ' into commas.
                    .Valor = CDbl(txValor.Text)
                    .CodMotivo = Val(txCodMotivo.Text)
                    ' Pago is stored as 1 when checked and 0 otherwise. 1 is displayed as "Débito"
                    ' and as "D" in the grid.
                    .Pago = If(chkPago.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 1, 0)
                End With
                If fInclusao Then
                    oCadFDJ.Inclui(oFDJ)
                Else
                    oCadFDJ.Edita(oFDJ)
                End If
                ' The audit text records the operation, process, phase and deposit date, for
                ' example "Proc/Fase/DepJud/Edita/Processo: 123/5/" followed by the date.
                oAudit.CR_Registra("Proc/Fase/DepJud/" & If(fInclusao, "Inclui/", "Edita/") & "Processo: " & mNumero & "/" & txCodFase.Text & "/" & txDataDeposito.FormattedText)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Voltar)
            ' Closes the edit tab, clears fInclusao and reloads the grid, so any unsaved edits are
            ' discarded.
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222200")
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False
                Call sCarregaGrade()
        End Select
' Common exit, reached both normally and through Resume after an error.
L0:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Call J_sExibeMsg(Err, "Operação")
        Resume L0
    End Sub

    ''' <summary>
    ''' Marks the record as edited and keeps the credit/debit label in step with the box. It is
    ''' skipped during loads.
    ''' </summary>
    Private Sub chkPago_Click() Handles chkPago.Click

        If fLoading Then Exit Sub

        CRTBAR1.CR_SetBarra("2221100")

        If chkPago.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            lblCredDeb.Caption = "Débito"
        Else
            lblCredDeb.Caption = "Crédito"
        End If

    End Sub

    ''' <summary>
    ''' Unloads any previous picker and opens a fresh one in selection mode. Its Selecao event fills
    ''' the motive fields here.
    ''' </summary>
    Private Sub cmdMotAud_Click() Handles cmdMotAud.Click
        VBLibrary.VB6Methods.Unload6(fCadMDJ)
        fCadMDJ = New f77CadMotivoDeposito
        fCadMDJ.Exibe(True, 0)
    End Sub

    ''' <summary>
    ''' Loads one record using the current process, phase, deposit date, phase date and motive code
    ''' as keys, then copies it to the edit controls. It is called after a grid click has put the
    ''' row's date and motive into the textboxes. Afterwards the date and the motive picker are
    ''' disabled, so a loaded record's key can't be changed; INCLUI re-enables them.
    ''' </summary>
    Private Sub sCarregaObjeto()

        On Error GoTo L1

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With oCadFDJ

            Call .Carrega(mNumero, txCodFase.Text, txDataDeposito.FormattedText, txDataFase.FormattedText, txCodMotivo.Text)

            If Not .Depositos Is Nothing Then

                oFDJ = oCadFDJ(1)   ' Carrega só uma feição

                With oFDJ
                    txDataDeposito.Text = VBLibrary.VB6Methods.Format6(.DataDeposito, "dd/mm/yyyy", 0, 0)
                    txValor.Text = VBLibrary.VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)
                    txCodMotivo.Text = .CodMotivo
                    lblMotivo.Caption = J_fMotivoDeposito(txCodMotivo.Text)
                    If .Pago = 1 Then
                        lblCredDeb.Caption = "Débito"
                    Else
                        lblCredDeb.Caption = "Crédito"
                    End If
                    ' Set while fLoading is True, so chkPago_Click doesn't mark the record as
                    ' edited.
                    chkPago.Value = .Pago

                End With

            End If

            txDataDeposito.Enabled = False
            cmdMotAud.Enabled = False

        End With

L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

L1:
        Call J_sExibeMsg(Err, "Busca Dados")
        Resume L0

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from Carrega with one row per record.
    ''' </summary>
    Private Sub sCarregaGrade()
        Dim iRow As Short

        On Error GoTo L1

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With grGrid

            ' Rows = 1 drops the old data rows. The grid is then pre-sized to fill its height; for
            ' example, a height of 4600 gives 20 rows.
            .Rows = 1
            .Rows = .Height / 230

        End With

        iRow = 0

        With oCadFDJ

            ' Passes an empty deposit date, the phase date from DataFase and iCodMotivo.
            Call .Carrega(mNumero, Val(txCodFase.Text), "", sDataFase, iCodMotivo)

            For Each oFDJ In .Depositos
                iRow = iRow + 1

                With grGrid
                    ' Adds rows when there are more records than the pre-sized grid holds.
                    If iRow > .Rows - 1 Then
                        .Rows = iRow + 1
                    End If

                    .Row = iRow

                    .Col = 0
                    .Text = VBLibrary.VB6Methods.Format6(oFDJ.DataDeposito, "dd/mm/yyyy", 0, 0)

                    .Col = 1
                    .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    ' Shown as code, "-", then name. grGrid_Click reads the code back from the
                    ' text before the first "-", so a cell beginning "7-" yields 7.
                    .Text = oFDJ.CodMotivo & "-" & J_fMotivoDeposito(oFDJ.CodMotivo)

                    .Col = 2
                    .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                    .Text = VBLibrary.VB6Methods.Format6(oFDJ.Valor, "#,##0.00", 0, 0)

                    .Col = 3
                    .ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    If oFDJ.Pago = 1 Then
                        .Text = "D"
                    Else
                        .Text = "C"
                    End If

                End With
                ' Lets pending window events run during long loads, while fLoading is still True.
                VBLibrary.VB6Methods.DoEvents6()
            Next

        End With

        ' Enables the tabs only when at least one row was loaded. An empty result does not disable
        ' them.
        If iRow > 0 Then
            SSTab1.Enabled = True
        End If

L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

L1:
        Call J_sExibeMsg(Err, "Carga da Tela")
        Resume L0
        Resume

    End Sub

    ''' <summary>
    ''' Clears the edit controls for INCLUI under fLoading, so their Change handlers stay quiet.
    ''' Pago defaults to checked.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo L1

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        txDataDeposito.Text = ""
        txValor.Text = ""
        txCodMotivo.Text = ""
        lblMotivo.Caption = ""
        chkPago.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked


L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

L1:
        Call J_sExibeMsg(Err, "Limpeza da Tela")
        Resume L0

    End Sub

    ''' <summary>
    ''' fLoading is False here, so setting txCodMotivo fires its Change handler and marks the record
    ''' as edited.
    ''' </summary>
    Private Sub fCadMDJ_Selecao(ByVal MotDeposito As o77MotivoDeposito) Handles fCadMDJ.Selecao
        txCodMotivo.Text = MotDeposito.Codigo
        lblMotivo.Caption = MotDeposito.Denominacao
    End Sub

    ''' <summary>
    ''' The connection settings must be assigned here, before Exibe triggers the first Carrega.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        fCadMDJ = New f77CadMotivoDeposito
        Me.Icon = CR77LibView.FMDI.Icon

        J_SetLeftPos(Me, 0)

        With oCadFDJ
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaption(1) = "..."
        Me.SSTab1.TabEnabled(1) = False

    End Sub

    ''' <summary>
    ''' Errors are ignored so that closing can't be blocked. For the two listed custom IDs, the
    ''' paid-deposit total is recomputed, stored, and shown in the process form's field.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        If (HSIS.CustomID = "DMS0000" Or HSIS.CustomID = "CST0226") Then
            My.Forms.f77CadProcesso.txValorDepRecursais.Text = VBLibrary.VB6Methods.Format6(fAtualizaDepRecursais(mNumero), "##0.00", 0, 0)
        End If

        Call VBLibrary.VB6Methods.Unload6(fCadMDJ)

        J_SetLeftPos(Me, 1)
        fCadMDJ = Nothing
        oCadFDJ = Nothing
        oFDJ = Nothing
    End Sub

    ''' <summary>
    ''' Selects the row under the cursor and loads it into the edit controls.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click

        Dim iPos As Short

        With grGrid
            .Col = 0
            ' An empty date cell means one of the pre-sized blank rows, so the selection is
            ' cleared.
            If .Text = "" Then
                sData = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                sData = .Text
                txDataDeposito.Text = sData

                .Col = 1
                iPos = InStr(.Text, "-")
                ' Takes the motive code from before the first "-", for example "12-" followed by a
                ' name gives 12.
                iCodMotivo = Val(Strings.Left(.Text, iPos - 1))
                txCodMotivo.Text = iCodMotivo

                Call sCarregaObjeto()

                CRTBAR1.CR_SetBarra("2112100")

                ' Extends the highlight across the whole row.
                .ColSel = .Cols - 1

            End If
        End With

    End Sub

    ''' <summary>
    ''' Loads the row like grGrid_Click but does not re-read the motive, so txCodMotivo keeps its
    ''' last value. It then clicks Consulta.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick

        With grGrid
            .Col = 0
            If .Text = "" Then
                sData = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                sData = .Text
                txDataDeposito.Text = sData

                Call sCarregaObjeto()

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Consulta)

                .ColSel = .Cols - 1

            End If
        End With

    End Sub

    ''' <summary>
    ''' Leaving the edit tab by clicking a tab acts like Voltar.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If PreviousTab = 1 Then
            Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Voltar)
        End If
    End Sub
    ''' <summary>
    ''' Like the other Change handlers, this marks the record as edited only when the user, not the
    ''' loader, changes the value.
    ''' </summary>
    Private Sub txCodMotivo_Change() Handles txCodMotivo.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")

    End Sub

    Private Sub txDataDeposito_Change() Handles txDataDeposito.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
    End Sub

    Private Sub txValor_Change() Handles txValor.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
    End Sub

    ''' <summary>
    ''' Enter (13) is swallowed, and a typed period (46) becomes a comma (44).
    ''' </summary>
    Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress

        If KeyAscii = 13 Then
            KeyAscii = 0
        End If
        If KeyAscii = 46 Then
            KeyAscii = 44
        End If

    End Sub

    ''' <summary>
    ''' Reformats with grouping and two decimals whenever the field loses focus.
    ''' </summary>
    Private Sub txValor_LostFocus() Handles txValor.LostFocus
        txValor.Text = VBLibrary.VB6Methods.Format6(txValor.Text, "#,##0.00", 0, 0)
    End Sub

    ''' <summary>
    ''' Sums Valor over the paid rows (Pago = 1) of the process, writes that total to
    ''' CPJ_PROCESSO.ValorDepRecursais and returns it.
    ''' </summary>
    Private Function fAtualizaDepRecursais(ByVal pNroProcesso As String) As Double

        Dim sSQL As String

        sSQL = "select SUM(Valor) as valor from CPJ_FASE_DEPJUDICIAL where Pago = 1 and Processo = ?"

        With fComandoProcesso(sSQL, pNroProcesso).Execute()
            If Not .EOF Then
                ' Prefixing 0 turns a NULL sum into "0", and a sum such as 150.5 becomes "0150.5",
                ' which still formats as 150.50.
                fAtualizaDepRecursais = CDbl(VBLibrary.VB6Methods.Format6(0 & .Fields("Valor").Value, "#,##0.00", 0, 0)) 'cria mecanismo que formata em zero se depósitos forem nulos
            Else
                fAtualizaDepRecursais = 0
            End If
            .Close()
        End With

        ' The total is concatenated into the text; only the process number is bound as a
        ' parameter.
        sSQL = "Update CPJ_PROCESSO set ValorDepRecursais = " & CR77Lib.oLib.CR_fDesformatVlr(fAtualizaDepRecursais)
        sSQL = sSQL & " where Numero = ?"

        ' Runs the update that stores the recomputed total on the process.
        Call fComandoProcesso(sSQL, pNroProcesso).Execute()

    End Function

    ''' <summary>
    ''' Builds a command on the HSIS connection with one varchar input bound to the single "?". The
    ''' size is at least 1, so an empty number still gets a nonzero size.
    ''' </summary>
    Private Function fComandoProcesso(ByVal pSQL As String, ByVal pNroProcesso As String) As ADODB.Command
        Dim oCmd As New ADODB.Command

        oCmd.ActiveConnection = HSIS.BDConexao
        oCmd.CommandText = pSQL
        oCmd.Parameters.Append(oCmd.CreateParameter("Processo", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(pNroProcesso)), pNroProcesso))

        Return oCmd
    End Function

End Class
