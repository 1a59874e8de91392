' Lists the hearings recorded for one process phase, keyed by process number, phase code and phase
' date, and lets the user view, add, edit or delete them. The caller sets TipoCnjTst,
' NumeroProcesso and DataFase, then calls Exibe, which fills the header fields and calls
' sCarregaGrade to fill the grid through oCadFA. Clicking a grid row loads that hearing into the
' detail tab through sCarregaObjeto. The toolbar's SALVA and EXCLUI paths then write through
' oCadFA and log the change with oAudit. The shared fLoading flag stops the Change handlers from
' switching the toolbar while code, not the user, fills the controls.
Imports VBLibrary.VB6Methods

Friend Class f77CadFaseAudiencia
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Raised by the SELECT button with oFA, so the caller receives whichever record oFA last held,
    ''' whether it was loaded from a row click or assigned by the grid loop.
    ''' </summary>
    Public Event Selecao(ByVal FaseAudiencia As o77FaseAudiencia)
    Dim oCadFA As New o77CadFaseAudiencia
    ''' <summary>
    ''' Shared by every path: the For Each in sCarregaGrade reassigns it, sCarregaObjeto replaces it
    ''' with the loaded record, and SALVA and EXCLUI overwrite its fields from the screen.
    ''' </summary>
    Dim oFA As New o77FaseAudiencia
    Dim oAudit As New CRAudit80.CRTrilhaAuditoria
    Dim sUsrPrivInd As String = ""

    Private WithEvents fCadMA As f77CadMotivoAudiencia
    ''' <summary>
    ''' Exibe reads these values, so they must be set before Exibe is called or it works with their
    ''' defaults.
    ''' </summary>
    Public WriteOnly Property TipoCnjTst() As Short
        Set(ByVal Valor As Short)
            mTipoCnjTst = Valor
        End Set
    End Property

    Public WriteOnly Property NumeroProcesso() As String
        Set(ByVal Valor As String)
            mNumero = Valor
        End Set
    End Property

    Public WriteOnly Property DataFase() As String
        Set(ByVal Valor As String)
            sDataFase = Valor
        End Set
    End Property

    Private fLoading As Boolean
    ''' <summary>
    ''' Decides whether SALVA calls Inclui or Edita, and which date goes into the audit entry.
    ''' </summary>
    Private fInclusao As Boolean
    Private fModoExibe As Boolean

    Private mNumero As String = ""
    Private sDataFase As String = ""
    ''' <summary>
    ''' Date text of the grid row last clicked, or "" when the row clicked was an empty padding row.
    ''' </summary>
    Private sData As String = ""
    Private mTipoCnjTst As Short

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo((Mostra))
    End Sub

    ''' <summary>
    ''' Mask example: with TipoCnjTst 1, the 20-character number 12345678901234567890 is shown as
    ''' 1234567.89.0123.4.56.7890. Type 2 uses a 17-character mask, and any other value shows the
    ''' number unformatted.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pTipoFase As Short)

        CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        ' "1222200" is the browse state; CANCELA and clicks on empty rows restore it.
        CRTBAR1.CR_SetBarra("1222200")
        fModoExibe = ModoSelecao
        TxProcesso.Text = mNumero
        txDataFase.Text = sDataFase
        txCodFase.Text = CStr(pTipoFase)
        lblFase.Caption = J_CPJ.J_fNomeFase(txCodFase.Text)
        If mTipoCnjTst = 1 Then
            TxProcessoEd.Text = Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@")
        ElseIf mTipoCnjTst = 2 Then
            TxProcessoEd.Text = Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@")
        Else
            TxProcessoEd.Text = mNumero
        End If
        ' Row 0 holds the headings. Column 1 takes the grid width minus 1500, leaving room for the
        ' 1215-wide date column.
        With grGrid
            .Cols = 2
            .Row = 0
            .Col = 0
            .set_ColAlignment(0, 2)
            .set_ColWidth(0, 1215)
            .Text = "Data"
            .Col = 1
            .set_ColAlignment(1, 2)
            .set_ColWidth(1, (.Width - 1500))
            .Text = "Motivo"
        End With
        Call sCarregaGrade()
        Me.Show(0)
    End Sub

    ''' <summary>
    ''' Discards any earlier motive form and opens a fresh one in selection mode. Because fCadMA is
    ''' WithEvents, the new instance's Selecao still reaches fCadMA_Selecao.
    ''' </summary>
    Private Sub cmdMotAud_Click() Handles cmdMotAud.Click
        Unload6(fCadMA)
        fCadMA = New f77CadMotivoAudiencia
        fCadMA.Exibe(True, 0)
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Every error goes to TrataErro and then Libera, which restores the mouse pointer that
        ' SALVA sets to the hourglass.
        On Error GoTo TrataErro
        Select Case button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oFA)
                Unload6(Me)
                Exit Sub
            ' Needs update privilege and leaves fInclusao False, so a later SALVA calls Edita.
            Case "EDITA"
                If CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) = False Then
                    Exit Sub
                End If
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.set_TabCaption(1, "Edição")
                SSTab1.set_TabEnabled(1, True)
                CRTBAR1.CR_SetBarra("2112100")
            ' Clears the detail fields and defaults the hearing date to the phase date, because
            ' that date is re-enabled only here.
            Case "INCLUI"
                If CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) = False Then
                    Exit Sub
                End If
                Call sLimpaTela()
                fInclusao = True
                CRTBAR1.CR_SetBarra("2222100")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.set_TabEnabled(1, True)
                SSTab1.set_TabCaption(1, "Inclusão")
                txDataAudiencia.Enabled = True
                txDataAudiencia.Text = txDataFase.Text
                txDataAudiencia.SetFocus()
            ' Needs delete privilege and confirmation. The key fields come from the screen, so the
            ' record deleted is the one whose date is in txDataAudiencia.
            Case "EXCLUI"
                If CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivDelete, 0) = False Then
                    Exit Sub
                End If
                ' A declined confirmation simulates the clear button and leaves through Libera.
                If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") <> CRErro80.crBotao.crSim Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBLimpa)
                    Exit Select
                End If
                With oFA
                    .Processo = TxProcesso.Text
                    .CodFase = txCodFase.Text
                    .DataFase = txDataFase.FormattedText
                    .DataAudiencia = txDataAudiencia.FormattedText
                End With
                oCadFA.Exclui((oFA))
                Call oAudit.CR_Registra("Cad. Processos/Exclui/Fases/Processo/Audiência/Proc.: " & TxProcesso.Text + " Data Fase: " + txDataFase.FormattedText + " Fase: " + txCodFase.Text + " Data Audiência: " + txDataAudiencia.FormattedText)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBLimpa)
            Case "SALVA"
                If CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) = False Then
                    Exit Sub
                End If
                ' Date and hour are checked before the hourglass is set, so these early exits
                ' leave the pointer unchanged.
                If IsDate6(txDataAudiencia.FormattedText) = False Then
                    Call CR77Lib.oErr.CR_ExibeErros(22, "", vbCritical, "Critica", 1)
                    Exit Sub
                End If
                If txHoraAudiencia.Text = "" Then
                    Call MsgBox6("Falta hora da audiência!", vbCritical, "Crítica")
                    txHoraAudiencia.SetFocus()
                    Exit Sub
                End If
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oFA
                    .Processo = TxProcesso.Text
                    .CodFase = txCodFase.Text
                    .DataFase = txDataFase.FormattedText
                    .DataAudiencia = txDataAudiencia.FormattedText
                    .HoraAudiencia = txHoraAudiencia.Text
                    ' An empty motive code gives Val a result of 0.
                    .CodMotivo = Val(txCodMotivo.Text)
                    .Observacao = txObservacao.Text
                End With
                If (fInclusao) Then
                    oCadFA.Inclui((oFA))
                Else
                    oCadFA.Edita((oFA))
                End If
                ' sData is the grid date last clicked, so on an inclusion the audit entry takes
                ' the date from txDataAudiencia instead.
                Call oAudit.CR_Registra("Proc/Fase/Aud" & If(fInclusao, "Inclui/", "Edita/") + mNumero + "/" + txCodFase.Text + "/" + If(fInclusao, txDataAudiencia.FormattedText, sData))
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBLimpa)
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222200")
                SSTab1.Tab = 0
                SSTab1.set_TabCaption(1, "...")
                SSTab1.set_TabEnabled(1, False)
                fInclusao = False
                Call sCarregaGrade()
            Case "IMPRIME"
                If CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivReport, 0) = False Then
                    Exit Sub
                End If
                Call DoEvents6()
        End Select
Libera:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        Call J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume Libera
        Resume
    End Sub

    ''' <summary>
    ''' Loads one hearing by process, phase code, hearing date and phase date, and shows the first
    ''' item returned. The hearing date is then disabled so the key cannot change while editing. A
    ''' non-numeric phase code makes CType fail, and that error is reported as "Busca Dados".
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadFA
            Call .Carrega(mNumero, CType(txCodFase.Text, Short), txDataAudiencia.FormattedText, txDataFase.FormattedText)
            If Not .FaseAudiencias Is Nothing Then
                ' Only the first match is used, even if Carrega returns more than one.
                oFA = oCadFA(1)
                With oFA
                    txDataAudiencia.Text = .DataAudiencia
                    txCodMotivo.Text = CStr(.CodMotivo)
                    txHoraAudiencia.Text = Format6(.HoraAudiencia, "0#:0#")
                    lblMotivo.Caption = J_CPJ.J_fMotivoAudiencia((txCodMotivo.Text))
                    txObservacao.Text = .Observacao
                End With
            End If
        End With
        txDataAudiencia.Enabled = False
Libera:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        Call J_CPJ.J_sExibeMsg(Err, "Busca Dados")
        Resume Libera
        Resume
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from oCadFA. The hearing date passed is empty, unlike sCarregaObjeto,
    ''' which passes one.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo TrataErro
        Dim iCont As Short
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With grGrid
            ' Setting Rows to 1 first clears old rows. The second assignment then pads the grid
            ' with blank rows to fill its height: a height of 2300 gives 10 rows, that is 9 data
            ' rows below the heading.
            .Rows = 1
            .Rows = (.Height / 230)
        End With
        iCont = 0
        With oCadFA
            .Carrega(mNumero, Val(txCodFase.Text), "", sDataFase)
            For Each oFA In .FaseAudiencias
                iCont = iCont + 1
                With grGrid
                    ' Grows the grid when there are more records than padding rows; in the example
                    ' above, the 10th record sets Rows to 11.
                    If iCont > .Rows - 1 Then
                        .Rows = iCont + 1
                    End If
                    .Row = iCont
                    .Col = 0
                    .Text = Format6(oFA.DataAudiencia, "dd/mm/yyyy")
                    .Col = 1
                    .set_ColAlignment(1, 2)
                    .Text = CStr(oFA.CodMotivo) & "-" + J_CPJ.J_fMotivoAudiencia((oFA.CodMotivo))
                End With
                Call DoEvents6()
            Next oFA
            ' The detail tab is enabled only when at least one hearing was found.
            If iCont > 0 Then
                SSTab1.Enabled = True
            End If
        End With
Libera:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        Call J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
        Resume Libera
    End Sub

    ''' <summary>
    ''' Clears the detail fields under fLoading, so the Change handlers leave the toolbar alone.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        txDataAudiencia.Text = ""
        txHoraAudiencia.Text = ""
        txCodMotivo.Text = ""
        lblMotivo.Caption = ""
        txObservacao.Text = ""
Libera:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        Call J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
        Resume Libera
    End Sub

    ''' <summary>
    ''' Fills the motive code and name from the motive chosen in fCadMA.
    ''' </summary>
    Private Sub fCadMA_Selecao(ByVal MotAudiencia As o77MotivoAudiencia) Handles fCadMA.Selecao
        txCodMotivo.Text = MotAudiencia.Codigo
        lblMotivo.Caption = MotAudiencia.Denominacao
    End Sub

    ''' <summary>
    ''' Copies the database settings into oCadFA before any Carrega runs. The observation limit is
    ''' 1800 characters when BDClasse is 0 and 2500 otherwise.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
        fCadMA = New f77CadMotivoAudiencia
        Me.Icon = CR77LibView.FMDI.Icon
        Call J_CPJ.J_SetLeftPos(Me, 0)
        With oCadFA
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With
        SSTab1.Tab = 0
        SSTab1.set_TabCaption(1, "...")
        SSTab1.set_TabEnabled(1, False)
        lblFase.Caption = ""
        lblMotivo.Caption = ""
        Select Case CR77LibLogin.HSIS.BDClasse
            Case 0
                txObservacao.MaxLength = 1800
            Case Else
                txObservacao.MaxLength = 2500
        End Select
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so every cleanup step still runs.
        On Error Resume Next
        Unload6(fCadMA)
        Call J_CPJ.J_SetLeftPos(Me, 1)
        oCadFA = Nothing
        oFA = Nothing
    End Sub

    ''' <summary>
    ''' Reads column 0 of the clicked row. A blank cell means a padding row, so the toolbar returns
    ''' to the browse state. Otherwise the hearing is loaded and the whole row is highlighted.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            If .Text = "" Then
                sData = ""
                CRTBAR1.CR_SetBarra("1222200")
                Exit Sub
            End If
            sData = .Text
            txDataAudiencia.Text = sData
            Call sCarregaObjeto()
            CRTBAR1.CR_SetBarra("2112100")
            .ColSel = .Cols - 1
        End With
    End Sub

    ''' <summary>
    ''' Same as Click, except that it presses toolbar button 4 instead of setting the "2112100"
    ''' state.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                sData = ""
                CRTBAR1.CR_SetBarra("1222200")
                Exit Sub
            End If
            sData = .Text
            txDataAudiencia.Text = sData
            Call sCarregaObjeto()
            CRTBAR1.CR_ClicaBotao(4)
            .ColSel = .Cols - 1
        End With
    End Sub

    ''' <summary>
    ''' Leaving the detail tab triggers the clear button, so an edit left there is not kept on
    ''' screen.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBLimpa)
        End If
    End Sub

    ''' <summary>
    ''' A user edit switches the toolbar to "2221100"; fLoading keeps programmatic fills from doing
    ''' the same.
    ''' </summary>
    Private Sub txCodMotivo_Change() Handles txCodMotivo.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txCodMotivo_Change.
    ''' </summary>
    Private Sub txDataAudiencia_Change() Handles txDataAudiencia.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txCodMotivo_Change.
    ''' </summary>
    Private Sub txHoraAudiencia_Change() Handles txHoraAudiencia.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txCodMotivo_Change.
    ''' </summary>
    Private Sub txObservacao_Change() Handles txObservacao.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub
End Class
