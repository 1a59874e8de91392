''' <summary>
''' Maintains a list of hearing reasons: it loads the records held by oCadMA into a two-column grid
''' and lets the user include, edit, delete and print them, or pick one to hand back to the caller.
''' A caller must use Exibe, which loads the form, sets up the grid, fills it and shows the form.
''' Toolbar clicks drive the screen through CR_SetBarra state strings. Save and delete finish by
''' clicking Cancel in code, which resets the tab, clears the fields and reloads the grid.
''' iCodMotivo, oMA, fInclusao and fLoading carry the current code, record, save mode and a guard
''' against change events across these handlers.
''' </summary>
Friend Class f77CadMotivoAudiencia
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Raised with oMA when a row is picked in selection mode; the form unloads right after.
    ''' </summary>
    Public Event Selecao(ByVal MotAudiencia As o77MotivoAudiencia)
    '-------------------- Variaveis locais  
    Private oCadMA As New o77CadMotivoAudiencia
    Private oMA As New o77MotivoAudiencia
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private oAudit As New CRAudit80.CRTrilhaAuditoria
    ''' <summary>
    ''' Filled in Form_Load and passed to every privilege check before an action runs.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' Code of the current record, or -1 after a click on the header or an empty row.
    ''' </summary>
    Private iCodMotivo As Short
    ''' <summary>
    ''' fLoading is set while code writes to the text boxes, so txDenominacao_Change does not treat
    ''' that as a user edit.
    ''' </summary>
    Private fLoading As Boolean, fInclusao As Boolean, fModoExibe As Boolean, fModoSelecao As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
    ''' <summary>
    ''' Load6 comes first so that Form_Load has given oCadMA its database settings before
    ''' sCarregaGrade queries it.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)

        VBLibrary.VB6Methods.Load6(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        fModoSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222221")
        ' Opening pCodigo automatically happens only in selection mode. sCarregaGrade clears this
        ' flag, so later reloads do not reopen the record.
        fModoExibe = ModoSelecao
        iCodMotivo = pCodigo
        With grMotAudiencia
            .Cols = 2 : .Row = 0 : .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950 : .Text = "Cód."
            .Col = 1 : .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            ' Column 1 takes the grid width left after column 0's 950 and a further 315.
            .ColWidth(1) = .Width - 1265 : .Text = "Denominação"
        End With
        sCarregaGrade()
        Me.Show(0, Nothing)
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro

        Dim sSQL As String = ""
        Select Case button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oMA)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "EDITA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeEditar, 0) Then Exit Sub
                fInclusao = False
                SSTab1.Tab = 1 : SSTab1.set_TabCaption(1, "Edição") : SSTab1.set_TabEnabled(1, True)
                CRTBAR1.CR_SetBarra("2112111")
            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeEditar, 0) Then Exit Sub
                sLimpaTela()
                fInclusao = True
                iCodMotivo = oCadMA.Proximo
                txCodigo.Text = iCodMotivo
                CRTBAR1.CR_SetBarra("2222121")
                Me.SSTab1.Enabled = True
                SSTab1.Tab = 1 : SSTab1.set_TabEnabled(1, True) : SSTab1.set_TabCaption(1, "Inclusão")
                txCodigo.Enabled = True : txCodigo.SetFocus()
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeExcluir, 0) Then Exit Sub
                ' Deletion is refused if any hearing phase still refers to this code. Val turns
                ' non-numeric text into 0.
                sSQL = "SELECT Processo FROM CPJ_FASE_AUDIENCIA"
                sSQL = sSQL & " WHERE CodMotivo=" & CStr(Val(txCodigo.Text))
                ' Exit Select jumps to MsgSai, so a refusal or a "No" answer only cancels back to
                ' the list.
                If oModObj.CR_fNaoPodeExcluir(sSQL, "Cadastro de Processos/Audiências") Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela) : Exit Select
                If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela) : Exit Select
                ' CShort fails on text that is not a valid Short. The failure goes to TrataErro,
                ' which shows the message.
                oMA.Codigo = CShort(txCodigo.Text)
                oCadMA.Exclui(oMA)
                oAudit.CR_Registra("Cad. Motivos Audiências/Exclui/Código: " & CStr(iCodMotivo))
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeEditar, 0) Then Exit Sub
                ' Rejects text that is not numeric, and values of zero or less. For example, "0"
                ' and "abc" both show error 24 and keep focus in the box. "40000" passes this
                ' test, but CShort then overflows and TrataErro reports it.
                If Not VBLibrary.VB6Methods.IsNumeric6(txCodigo.Text) Or Val(txCodigo.Text) <= 0 Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1) : txCodigo.SetFocus() : Exit Sub
                Else
                    iCodMotivo = CShort(txCodigo.Text)
                End If
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oMA
                    .Codigo = iCodMotivo
                    .Denominacao = txDenominacao.Text
                End With
                ' fInclusao was set by INCLUI or EDITA and decides which persistence call runs.
                If fInclusao Then oCadMA.Inclui(oMA) Else oCadMA.Edita(oMA)
                oAudit.CR_Registra("Cad. Motivos Audiências/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & CStr(iCodMotivo))
                ' Clicking Cancel in code returns to the list and reloads it, so the saved record
                ' shows up.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222221")
                SSTab1.Tab = 0 : SSTab1.set_TabCaption(1, "...") : SSTab1.set_TabEnabled(1, False)
                ' This is the shared way back to the list for Save, Delete and a tab change.
                sLimpaTela() : fInclusao = False : sCarregaGrade()
            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeImprimir, 0) Then Exit Sub
                Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
                Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
                Report1.ReportFileName = CR_f76MontaNomeExterno("cpjmotaud", False, 2)
                ' With a code on screen the report is filtered to that record; with an empty box
                ' it prints all records.
                If txCodigo.Text <> "" Then
                    Report1.SelectionFormula = "{CPJ_MOTIVO_AUDIENCIA.Codigo} = " & CStr(Val(txCodigo.Text))
                Else
                    Report1.SelectionFormula = ""
                End If
                ' Action(1) returning False shows the report manager's own error code and text.
                If Not Report1.Action(1) Then oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                VBLibrary.VB6Methods.DoEvents6()
        End Select
MsgSai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        J_sExibeMsg(Err, "Operação")
        Resume MsgSai
        Resume
    End Sub
    ''' <summary>
    ''' Loads the record for iCodMotivo and shows the first returned item, oCadMA(1). txCodigo is
    ''' then disabled, so an existing code cannot be changed while editing.
    ''' </summary>
    Private Sub sCarregaMotivo()
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadMA
            .Carrega(iCodMotivo)
            If Not .MotivosAudiencia Is Nothing Then
                oMA = oCadMA(1)
                With oMA
                    txDenominacao.Text = .Denominacao
                End With
            End If
        End With
        txCodigo.Enabled = False
MsgSai:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        J_sExibeMsg(Err, "Busca Dados")
        Resume MsgSai
        Resume
    End Sub
    ''' <summary>
    ''' Shrinks the grid to its header row, presizes it, then adds rows only when the records
    ''' outnumber them.
    ''' </summary>
    Private Sub sCarregaGrade()
        Dim iLn As Short, iSeleciona As Short
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With grMotAudiencia
            .Rows = 1 : .Rows = .Height / 230    'Maximo de linhas que cabem confortavelmente 
        End With
        iLn = 0
        With oCadMA
            .Carrega(0)
            ' The loop variable is the field oMA, so it is reset after the loop and holds a
            ' reason only once sCarregaMotivo loads one. SELECT passes oMA on as it stands.
            For Each oMA In .MotivosAudiencia
                iLn = iLn + 1
                With grMotAudiencia
                    ' For example, a grid 2300 high gets 10 rows, which is 9 data rows; the 10th
                    ' record raises Rows to 11.
                    If iLn > .Rows - 1 Then .Rows = iLn + 1
                    ' The code is padded to four digits, so 7 appears as "0007".
                    .Row = iLn : .Col = 0 : .Text = VBLibrary.VB6Methods.Format6(oMA.Codigo, "000#", 0, 0)
                    ' Remembers which row holds iCodMotivo, so that row can be highlighted below.
                    If iCodMotivo = oMA.Codigo Then iSeleciona = iLn
                    .Col = 1 : .Text = oMA.Denominacao
                End With
                VBLibrary.VB6Methods.DoEvents6()
            Next
            oMA = New o77MotivoAudiencia
        End With
        If iLn > 0 Then
            Me.SSTab1.Enabled = True
            If fModoExibe And iCodMotivo > 0 Then
                'Exibe dados do motivo selecioado externamente 
                sCarregaMotivo()
                grMotAudiencia.Row = iSeleciona : grMotAudiencia.Col = 0
                grMotAudiencia.ColSel = grMotAudiencia.Cols - 1
                ' Opens the preselected record straight into edit mode.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
                fModoExibe = False
            End If
        End If
MsgSai:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        J_sExibeMsg(Err, "Carga da Tela")
        Resume MsgSai
        Resume
    End Sub
    ''' <summary>
    ''' The fLoading guard keeps the clearing from switching the toolbar into its edited state.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        txCodigo.Text = "" : txDenominacao.Text = ""
MsgSai:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        J_sExibeMsg(Err, "Limpeza da Tela")
        Resume MsgSai
    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Motivos de Audiência")
        With oCadMA
            .BDClasse = HSIS.BDClasse : .BDConexao = HSIS.BDConexao
        End With
        Me.Icon = FMDI.Icon
        J_SetLeftPos(Me, 0)
        ' Privilege key used by every CR_f76ChecaUsrPriv call on this form.
        sUsrPrivInd = P_Priv.CadMotAud
        ' The detail tab stays disabled until Edit or Include enables it.
        SSTab1.Tab = 0 : SSTab1.set_TabCaption(1, "...") : SSTab1.set_TabEnabled(1, False)
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        ' Pairs with the J_SetLeftPos(Me, 0) call in Form_Load.
        J_SetLeftPos(Me, 1)
        oCadMA = Nothing : oMA = Nothing
    End Sub
    Private Sub grMotAudiencia_Click() Handles grMotAudiencia.Click
        With grMotAudiencia
            .Col = 0
            If .Text = "" Or .Row = 0 Then
                iCodMotivo = -1 : CRTBAR1.CR_SetBarra("1222221")
            Else
                ' Converts grid text such as "0007" to the Short 7.
                iCodMotivo = .Text
                txCodigo.Text = iCodMotivo
                sCarregaMotivo()
                ' In selection mode a single click both picks the record and closes the form.
                If fModoSelecao Then RaiseEvent Selecao(oMA) : VBLibrary.VB6Methods.Unload6(Me) : Exit Sub
                CRTBAR1.CR_SetBarra("2112111")
                .ColSel = .Cols - 1
            End If
        End With
    End Sub
    Private Sub grMotAudiencia_DblClick() Handles grMotAudiencia.DblClick
        With grMotAudiencia
            .Col = 0
            If .Text = "" Or .Row = 0 Then
                iCodMotivo = -1 : CRTBAR1.CR_SetBarra("1222221")
            Else
                iCodMotivo = .Text
                txCodigo.Text = iCodMotivo
                ' A double-click skips straight to edit mode instead of only showing the record.
                sCarregaMotivo() : CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        ' Leaving the detail tab cancels the edit, so unsaved changes are discarded.
        If PreviousTab = 1 Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
    End Sub
    Private Sub txDenominacao_Change() Handles txDenominacao.Change
        If fLoading = True Then Exit Sub
        ' Any user change to the denomination switches the toolbar to its save/cancel state.
        CRTBAR1.CR_SetBarra("2221122")
    End Sub
End Class
