' Reads a year range of at most 12 years, the selected phase types, scope, branch or lotação
' range, process status and summary type from the form. It turns them into a report selection
' formula and numbered named formulas, then runs the report through the report manager. PL1_Change
' stores the lotação codes in sLotac and sLotacFinal, and sImprime reads them later to build the
' lotação range. The option button handlers keep the summary choices consistent with the grouping
' choice, and the toolbar's IMPRIME key is the only path into printing.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class f77ResResultProcImp
    Inherits VB6Form

    ''' <summary>
    ''' Phase type codes taken from the selected list items, stored from index 1 upward (index 0 is
    ''' left unused); sImprime only reads indexes 1 to the count of the current run.
    ''' </summary>
    Private vtTpFases() As Object
    ''' <summary>
    ''' Code of the starting lotação returned by picklist index 0; it is reset to empty when that
    ''' pick is cleared.
    ''' </summary>
    Private sLotac As String = ""
    ''' <summary>
    ''' Code of the ending lotação from picklist index 1; when empty, sImprime uses the starting
    ''' code, so the range covers one lotação.
    ''' </summary>
    Private sLotacFinal As String = ""
    Private wgCodGrupo As Short
    ''' <summary>
    ''' Form_Load replaces this instance with a new one and sets its preview options before any
    ''' print.
    ''' </summary>
    Private Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios()

    ''' <summary>
    ''' Clears every item in the phase type list; cmdSelTodos does the reverse.
    ''' </summary>
    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        Dim wqIndF As Short
        For wqIndF = 0 To lstTpFases.ListCount - 1 Step 1
            lstTpFases.Selected(wqIndF) = False
        Next wqIndF
    End Sub

    ''' <summary>
    ''' Validates the inputs, builds the selection formula and the named formulas, then runs the
    ''' report; any runtime error jumps to TrataErro, which shows it and restores the cursor.
    ''' </summary>
    Private Sub sImprime()
        Dim wqIndice As Short
        Dim wqIndF As Short
        Dim wqDescTpFase As String = ""
        Dim wqTPTodas As Short

        On Error GoTo TrataErro
        'TESTA INTERVALO DE ANO ( MAX 12 ANOS )
        '*-----------------------*

        Dim wAnoI As Integer
        Dim wAnoF As Integer
        Dim wcont As Short
        Dim wIndice As Integer

        ' A year must be numeric, must not be "0" and must be at least 4 characters long; message
        ' 24 is shown otherwise.
        If VB6Methods.IsNumeric6(txAnoInicial.Text) = False Or Trim(txAnoInicial.Text) = "0" Or VB6Methods.Len6(txAnoInicial.Text) < 4 Then
            oErr.CR_Msg(24, vbInformation + vbOKOnly, "Crítica")
            txAnoInicial.SetFocus()
            Exit Sub
        End If

        If VB6Methods.IsNumeric6(txAnoFinal.Text) = False Or Trim(txAnoFinal.Text) = "0" Or VB6Methods.Len6(txAnoFinal.Text) < 4 Then
            oErr.CR_Msg(24, vbInformation + vbOKOnly, "Crítica")
            txAnoFinal.SetFocus()
            Exit Sub
        End If

        If Val(txAnoFinal.Text) < Val(txAnoInicial.Text) Then
            oErr.CR_Msg(238, vbCritical + vbOKOnly, "Crítica")
            txAnoFinal.SetFocus()
            Exit Sub
        End If

        wAnoI = Val(txAnoInicial.Text)
        wAnoF = Val(txAnoFinal.Text)
        wcont = 0

        ' Counts the years inclusively, and the body runs at least once: 2020 to 2020 gives 1,
        ' 2010 to 2021 gives 12 (accepted), 2010 to 2022 gives 13 (rejected).
        wIndice = wAnoI
        Do
            wcont = wcont + 1
            wIndice = wIndice + 1
        Loop While wIndice <= wAnoF

        If wcont > 12 Then
            VB6Methods.MsgBox6("O intervalo de seleção de períodos abrange um período superior a 12 anos!", vbInformation, "Crítica")
            Exit Sub
        End If

        'FIM DO TESTE
        '*-----------------------*

        wqIndice = 0

        For wqIndF = 0 To lstTpFases.ListCount - 1 Step 1
            If lstTpFases.Selected(wqIndF) = True Then
                wqDescTpFase = lstTpFases.List(wqIndF)
                ' Joins characters 1-2 and 4-5 of the item text, so an item starting "01-03"
                ' becomes "0103", which Val turns into 103.
                wqDescTpFase = VB.Left(wqDescTpFase, 2) & Mid(wqDescTpFase, 4, 2)
                wqIndice = wqIndice + 1
                ' Grows the array by one slot for each selected item while keeping earlier codes.
                ReDim Preserve vtTpFases(wqIndice)
                vtTpFases(wqIndice) = Val(wqDescTpFase)
            End If
        Next wqIndF

        If wqIndice = 0 Then
            VB6Methods.MsgBox6("Nenhuma fase selecionada!", vbCritical, "Crítica")
            Exit Sub
        End If

        ' When every item is selected, no phase filter is added (flag 0); otherwise flag -1 adds
        ' an OR list of the chosen codes.
        If wqIndice = lstTpFases.ListCount Then
            wqTPTodas = 0
        Else
            wqTPTodas = -1
        End If

        ' The hourglass is reset at exit_proc on both the normal and the error path.
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        Dim wFormula As String = ""


        'Abrangência
        If optAbrangencia(0).Value = False Then ' Empresa
            ' When optAbrangencia(0) is not selected, only processes of the current company are
            ' included; otherwise only a non-null company code is required.
            wFormula = "{CPJ_PROCESSO.CodEmpresa} = '" & HSIS.CodEmpresa & "'"
        Else ' Global
            wFormula = "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'')"
        End If

        If optOpc(1).Value Then 'Por Filial
            wFormula = wFormula & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
        ElseIf optOpc(2).Value Then 'Por Lotação
            wFormula = wFormula & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)

            'traz todas as lotações que estão entre as duas seleciondas ou só a inicial, se não tiver sido selecionada a final
            wFormula = wFormula & " AND {CPJ_PROCESSO_RECTE.CodLotacao} >= '" & sLotac & "'"
            ' The lotação bounds are compared as strings, so the codes are ordered as text.
            Dim sLotacFim As String = sLotacFinal
            If sLotacFim = "" Then
                sLotacFim = sLotac
            End If
            wFormula = wFormula & " AND {CPJ_PROCESSO_RECTE.CodLotacao} <= '" & sLotacFim & "'"
        End If

        'datas
        wFormula = wFormula & " AND Year({CPJ_PROCESSO_FASE.DataFase}) >= " & wAnoI
        ' Both year bounds are inclusive and apply to the phase date, not to the process.
        wFormula = wFormula & " AND Year({CPJ_PROCESSO_FASE.DataFase}) <= " & wAnoF

        'tipos de fases
        If wqTPTodas = -1 Then
            ' With codes 103 and 205 this appends " AND ({CPJ_PROCESSO_FASE.TipoFase} = 103 OR
            ' {CPJ_PROCESSO_FASE.TipoFase} = 205)"; the closing parenthesis is added after the
            ' loop.
            For wqIndF = 1 To wqIndice
                If wqIndF = 1 Then
                    wFormula = wFormula & " AND ({CPJ_PROCESSO_FASE.TipoFase} = " & vtTpFases(wqIndF)
                Else
                    wFormula = wFormula & " OR {CPJ_PROCESSO_FASE.TipoFase} = " & vtTpFases(wqIndF)
                End If
            Next wqIndF
            wFormula = wFormula & ")"
        End If

        'processos
        If opSitProc(0).Value = True Then
            ' opSitProc(0) is the control opSitProc_002, because of the array order set in
            ' InitializeComponents; index 0 keeps open processes, index 1 keeps closed ones, and
            ' any other choice adds no filter.
            wFormula = wFormula & " AND IsNull({CPJ_PROCESSO.DataEncerramento})"
        ElseIf opSitProc(1).Value = True Then
            wFormula = wFormula & " AND Not IsNull({CPJ_PROCESSO.DataEncerramento})"
        End If

        Report1.SelectionFormula = wFormula
        ' The second argument is the formula slot: 0 company name, 1 summary type, 2 year count, 3
        ' page break, 6-17 year labels and 18-29 year numbers.
        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)

        If opRes(0).Value Then
            Report1.SetFormula("TpRes= 1", 1)
        ElseIf opRes(1).Value Then
            Report1.SetFormula("TpRes= 2", 1)
        Else
            Report1.SetFormula("TpRes= 3", 1)
        End If

        ' wcont still holds the inclusive year count from the validation loop.
        Report1.SetFormula("NrCompet= " & CStr(wcont), 2)
        Report1.SetFormula("QuebraPag= " & CStr(chkQuebraPag.Value), 3)

        'Usado no caso de imprimir uma comparação de um range maior com um range menor
        'Ex.: de 95 à 98 e de 96 à 99 - considerar apenas o range menor
        For wqIndF = 1 To 12
            ' Blanks all twelve label slots first, so columns beyond the chosen range print empty
            ' instead of keeping values from an earlier run.
            Report1.SetFormula("Cp" & CStr(wqIndF) & "= ' '", wqIndF + 5)
        Next wqIndF

        'Mostra o ano do período
        wIndice = wAnoI
        wcont = 0
        Do
            wcont = wcont + 1
            ' For 2019 to 2021 this sets Cp1='2019', Cp2='2020' and Cp3='2021' in slots 6 to 8.
            Report1.SetFormula("Cp" & CStr(wcont) & "= '" & CStr(wIndice) & "'", wcont + 5)
            wIndice = wIndice + 1
        Loop While wIndice <= wAnoF

        'Mostra o ano do período
        wIndice = wAnoI
        wcont = 0
        Do
            wcont = wcont + 1
            ' Numeric year values for slots 18 upward; the 12-year limit keeps them within slots
            ' 18 to 29.
            Report1.SetFormula("Comp" & CStr(wcont) & "= " & CStr(wIndice), wcont + 17)
            wIndice = wIndice + 1
        Loop While wIndice <= wAnoF


        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("cpjrsmrsltprc", False, 0)

        ' A False result means the report manager failed, and its own error code and message are
        ' shown.
        If Report1.Action(1) = False Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical + vbOKOnly, "Impressão", 0)
        End If

exit_proc:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical + vbOKOnly, "Impressão", 0)
        Resume exit_proc
    End Sub

    ''' <summary>
    ''' Indexes 0 and 1 both open the lotação picklist; the index goes to PL1 so PL1_Change can tell
    ''' the start pick from the end pick. The result arrives through PL1_Change, which resets the
    ''' cursor.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        PL1.DBConexao = HSIS.BDConexao
        PL1.Tipo = CType(0, CRPLst80.crEnumTipoPickList)
        PL1.Indice = Index

        Select Case Index
            Case 0, 1
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Lists only lotações of company P_EmpLotac whose lotHabilitado is 0.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & CR77Lib.P_EmpLotac & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        End Select

        PL1.Ativa()

    End Sub

    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim wqIndF As Short
        For wqIndF = 0 To lstTpFases.ListCount - 1 Step 1
            lstTpFases.Selected(wqIndF) = True
        Next wqIndF
    End Sub

    ''' <summary>
    ''' SAI closes the form and IMPRIME prints; errors are shown through J_sExibeMsg with the cursor
    ''' restored.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro

        Select Case button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "IMPRIME"
                sImprime()
        End Select

exit_proc:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        J_sExibeMsg(Err, "Operação")
        Resume exit_proc

    End Sub

    ''' <summary>
    ''' Fills the branch combo and the phase type list; optAbrangencia(0) is enabled only when the
    ''' security restriction is 0.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 50
        Me.Left = 50

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        oModObj.CR_CodEmpresa = HSIS.CodEmpresa

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        oModObj.CR_sCarregaFiliais(cbFilial, 2)
        oModObj.CR_sCarregaFasesProcTtrab(lstTpFases)

        If oSegMgr.CR_Restricao = 0 Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub

    ''' <summary>
    ''' Only summary type 2 allows a page break and turns it on by default; the others force it off
    ''' and disable it, so QuebraPag is 0 for them.
    ''' </summary>
    Private Sub opRes_Click(ByRef Index As Short)
        If Index = 2 Then
            chkQuebraPag.Enabled = True
            chkQuebraPag.Value = 1
        Else
            chkQuebraPag.Value = 0
            chkQuebraPag.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Branch grouping (1) disables summary 0 and moves a selected summary 0 to summary 1; lotação
    ''' grouping (2) allows only summary 2 and selects it.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        If Index = 0 Then
            opRes(0).Enabled = True
            opRes(1).Enabled = True
            opRes(2).Enabled = True
        End If

        If Index = 1 Then
            opRes(0).Enabled = False
            opRes(1).Enabled = True
            opRes(2).Enabled = True
            If opRes(0).Value Then
                opRes(1).Value = True
            End If
        End If

        If Index = 2 Then
            opRes(0).Enabled = False
            opRes(1).Enabled = False
            opRes(2).Enabled = True
            opRes(2).Value = True
        End If

    End Sub

#Region "PL1"
    ''' <summary>
    ''' Status False means the pick was cleared. Clearing the start lotação falls back to branch
    ''' mode and disables lotação mode, while picking it enables and selects lotação mode. Index 1
    ''' only updates the end code.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status = False Then
            If Indice = 0 Then
                sLotac = ""
                txNomeLotacao.Text = ""
                optOpc(1).Value = True
                optOpc(2).Enabled = False
            Else
                If Indice = 1 Then
                    sLotacFinal = ""
                    txNomeLotacaoFinal.Text = ""
                End If
            End If
        Else
            If Indice = 0 Then
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2
                optOpc(2).Enabled = True
                optOpc(2).Value = True
            Else
                If Indice = 1 Then
                    sLotacFinal = PL1.Retorno1
                    txNomeLotacaoFinal.Text = PL1.Retorno2
                End If
            End If
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Picklist errors are shown and the hourglass set in cmdPLst_Click is reset.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, vbCritical + vbOKOnly, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optAbrangencia = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optAbrangencia_000, optAbrangencia_001})
        opSitProc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opSitProc_002, opSitProc_001, opSitProc_000})
        cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_001, cmdPLst_000})
        opRes = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opRes_000, opRes_001, opRes_002})
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002})
        Me.ObjectIsInitializing = False
    End Sub

End Class
