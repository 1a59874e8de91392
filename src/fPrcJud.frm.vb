' Builds a report selection formula from the form's filters and runs the report. The filters are
' entry and closing date ranges, marked phases, company scope, branch or workplace range, lawyer
' and process number. The picklist PL1 is opened by cmdPLst_Click with an index, and PL1_Change
' uses that same index to fill the matching field: the workplace codes sLotac and sLotacFinal, the
' lawyer box or the process box. sImprime later reads those fields. Form_Load must run first,
' because it fills the branch combo and the phase list that sImprime reads.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f77CadProcImp
	Inherits VBLibrary.VB6Form

    ' PONTEIRO PARA VETOR DE ELEMENTOS MARCADOS
    Dim vtTpFases() As Integer
    ''' <summary>
    ''' Start workplace code from picklist index 0. Clearing it also forces the branch-only option
    ''' and disables the workplace-range option.
    ''' </summary>
    Dim sLotac As String = ""
    ''' <summary>
    ''' End workplace code from picklist index 1. When empty, the print uses the start code as the
    ''' end, giving a one-workplace range.
    ''' </summary>
    Dim sLotacFinal As String = ""
    Dim wgCodGrupo As Short
	
	' DECLARACAO DO PONTEIRO DO RELATORIO
	Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' optAbrangencia(0) True means any company, False means only the current company. Form_Load
    ''' enables it only when there is no security restriction.
    ''' </summary>
    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    ''' <summary>
    ''' optOpc(0) adds no branch filter, optOpc(1) filters by branch, and optOpc(2) filters by
    ''' branch plus the workplace range.
    ''' </summary>
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_000, optAbrangencia_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_003, cmdPLst_002, cmdPLst_001, cmdPLst_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002})
        Me.ObjectIsInitializing = False
    End Sub
	
	''' <summary>
	''' Unmarks every phase, so a print right after this stops with the no-phase message.
	''' </summary>
	Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
		Dim I As Short
		
		For i = 0 To lstTpFases.ListCount() - 1
			lstTpFases.Selected(I) = False
		Next 
	End Sub
	
	''' <summary>
	''' Checks the inputs, builds the selection formula and the heading formulas, then runs the
	''' report. Any failed check shows a message, puts focus on the bad box and exits before the
	''' report is touched.
	''' </summary>
	Private Sub sImprime()
		Dim i As Short
        Dim sMarcado As String = ""
		Dim iFaseOri As Short
		Dim iCntMarc As Short
		Dim sNomeProc As String = ""
		Dim sNomeInst As String = ""
		Dim sDataEntradaI As String = ""
		Dim sDataEntradaF As String = ""
		Dim sDataEncI As String = ""
		Dim sDataEncF As String = ""
		
		' Runtime errors go to L_Erro, which shows the error and resumes at L_Fim, so the
		' hourglass is always reset.
		On Error GoTo L_Erro
        '
        ' Data de Entrada
        '
		If CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaI) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaF) <> "" Then
			If Not IsDate6(txDataEntradaI.FormattedText) Then
				oErr.CR_Msg(22, MsgBoxStyle.Information, "Crítica")
				txDataEntradaI.SetFocus()
				Exit Sub
			End If
			If Not IsDate6(txDataEntradaF.FormattedText) Then
				oErr.CR_Msg(22, MsgBoxStyle.Information, "Crítica")
				txDataEntradaF.SetFocus()
				Exit Sub
			End If
			' A negative day difference means the end date comes before the start date; for
			' example, a start on the 10th and an end on the 1st of the same month gives -9.
			If DateDiff6("d", txDataEntradaI.FormattedText, txDataEntradaF.FormattedText) < 0 Then
				oErr.CR_Msg(238, MsgBoxStyle.Critical, "Crítica")
				txDataEntradaI.SetFocus()
				Exit Sub
			End If
			sDataEntradaI = txDataEntradaI.FormattedText
			sDataEntradaF = txDataEntradaF.FormattedText
		Else
			sDataEntradaI = ""
			sDataEntradaF = ""
		End If
        '
        ' Data de Encerramento
        '
		If CRLib80.CRBiblioteca.GetTextBoxValue(txDataEncI) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(txDataEncF) <> "" Then
			If Not IsDate6(txDataEncI.FormattedText) Then
				oErr.CR_Msg(22, MsgBoxStyle.Information, "Crítica")
				txDataEncI.SetFocus()
				Exit Sub
			End If
			If Not IsDate6(txDataEncF.FormattedText) Then
				oErr.CR_Msg(22, MsgBoxStyle.Information, "Crítica")
				txDataEncF.SetFocus()
				Exit Sub
			End If
			If DateDiff6("d", txDataEncI.FormattedText, txDataEncF.FormattedText) < 0 Then
				oErr.CR_Msg(238, MsgBoxStyle.Critical, "Crítica")
				txDataEncI.SetFocus()
				Exit Sub
			End If
			sDataEncI = txDataEncI.FormattedText
			sDataEncF = txDataEncF.FormattedText
		Else
			sDataEncI = ""
			sDataEncF = ""
		End If
        '
        ' Obtem Array
        '
        iCntMarc = 0
		' Each marked item's code is taken from characters 1–2 and 4–5 of its text, skipping the
		' third character. For example, an item starting "12x34" becomes "1234", and Val turns
		' that into 1234.
		For i = 0 To lstTpFases.ListCount() - 1
			If lstTpFases.Selected(I) Then
                sMarcado = lstTpFases.List(I)
                sMarcado = VB.Left(sMarcado, 2) & Mid(sMarcado, 4, 2)
                iCntMarc = iCntMarc + 1
                ' Grows the array by one slot for each marked item and keeps the codes already
                ' stored.
                ReDim Preserve vtTpFases(iCntMarc)
                vtTpFases(iCntMarc) = Val(sMarcado)
            End If
		Next 
        '
        ' Nenhuma Fase selecionada
        '
		If iCntMarc = 0 Then
			MsgBox6("Nenhuma fase selecionada!", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		ElseIf iCntMarc = lstTpFases.ListCount Then 
			iFaseOri = 0
		Else
			iFaseOri = -1
		End If
		' Reset to the default pointer at L_Fim on every path after this point.
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
        '
        ' INICIALIZA RELATORIO
        '
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
		' Logs on with the shared connection record before the formulas and file name are set.
		Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        '
        ' DEFINE FORMULA DE SELECAO
        '
		sNomeProc = ""
		' The "any company" branch keeps rows whose company field is not null or not blank.
		If optAbrangencia(0).Value = False Then
			sNomeProc = "{CPJ_PROCESSO.CodEmpresa} = '" & HSIS.CodEmpresa & "'"
		Else
			sNomeProc = "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'')"
		End If
		If optOpc(1).Value = True Then
			' The branch comes from the combo's ItemData for its current selection.
			sNomeProc = sNomeProc & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
		ElseIf optOpc(2).Value = True Then 
			sNomeProc = sNomeProc & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
			' Workplace codes are compared as quoted strings, so the range follows string order,
			' not numeric order.
			sNomeProc = sNomeProc & " AND {CPJ_PROCESSO_RECTE.CodLotacao} >= '" & sLotac & "'"
			' With no end workplace, the range shrinks to the start workplace alone. This value is
			' used for this print only.
			Dim sLotacFim As String = sLotacFinal
			If sLotacFim = "" Then
				sLotacFim = sLotac
			End If
			sNomeProc = sNomeProc & " AND {CPJ_PROCESSO_RECTE.CodLotacao} <= '" & sLotacFim & "'"
		End If
		If sDataEntradaI <> "" Then
			' Each date is split into year, month and day for the report's Date() function, giving
			' an inclusive "in … to …" range.
			sNomeProc = sNomeProc & " AND {CPJ_PROCESSO.DataEntrada} in Date(" & CStr(Year(sDataEntradaI)) & "," & CStr(Month(sDataEntradaI)) & "," & CStr(Day(sDataEntradaI)) & ") to  Date(" & CStr(Year(sDataEntradaF)) & "," & CStr(Month(sDataEntradaF)) & "," & CStr(Day(sDataEntradaF)) & ")"
		End If
		If sDataEncI <> "" Then
			sNomeProc = sNomeProc & " AND {CPJ_PROCESSO.DataEncerramento} in Date(" & CStr(Year(sDataEncI)) & "," & CStr(Month(sDataEncI)) & "," & CStr(Day(sDataEncI)) & ") to  Date(" & CStr(Year(sDataEncF)) & "," & CStr(Month(sDataEncF)) & "," & CStr(Day(sDataEncF)) & ")"
		End If
		If iFaseOri = -1 Then
			' For marked codes 103 and 205 this adds " AND ({…TipoFase} = 103 OR {…TipoFase} =
			' 205)". The closing parenthesis comes after the loop.
			For i = 1 To iCntMarc
				If i = 1 Then
					sNomeProc = sNomeProc & " AND ({CPJ_PROCESSO_FASE.TipoFase} = " & CStr(vtTpFases(i))
				Else
					sNomeProc = sNomeProc & " OR {CPJ_PROCESSO_FASE.TipoFase} = " & CStr(vtTpFases(i))
				End If
			Next i
			sNomeProc = sNomeProc & ")"
		End If
		If txCodAdvRecte.Text <> "" Then
			' The lawyer code goes in unquoted, as a number, while the process number below is
			' quoted as text.
			sNomeProc = sNomeProc & " AND {CPJ_PROCESSO.CodAdvRecte} = " & txCodAdvRecte.Text
		End If
		If txProcesso.Text <> "" Then
			sNomeProc = sNomeProc & " AND {CPJ_PROCESSO.Numero} = '" & txProcesso.Text & "'"
		End If
		Report1.SelectionFormula = sNomeProc
		' Heading formulas use slots 0–2. Slots 1 and 2 are set only when their date filter is in
		' use.
		Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
		If sDataEntradaI <> "" Then
			Report1.SetFormula("PeriodoEntrada= '" & sDataEntradaI & " a " & sDataEntradaF & "'", 1)
		End If
		If sDataEncI <> "" Then
			Report1.SetFormula("PeriodoEncerramento= '" & sDataEncI & " a " & sDataEncF & "'", 2)
		End If
		Report1.ReportFileName = CR_f76MontaNomeExterno("cpjprocessos", False, 0)
		' A False result shows the report manager's own error code and message, then falls through
		' to L_Fim.
		If Report1.Action(1) = False Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, MsgBoxStyle.Critical, "Impressão", 0)
        End If
L_Fim: 
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

L_Erro: 
        oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Impressão", 0)
        Resume L_Fim
    End Sub

    ''' <summary>
    ''' Sets up PL1 for the button index. PL1.Indice carries that index back to PL1_Change, which
    ''' decides which field gets the result. Indexes 0 and 1 use the same workplace query and differ
    ''' only in which field is filled. Single quotes in P_EmpLotac are doubled before being placed
    ''' in the query.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        ' Set back to the default by PL1_Change or PL1_TrapError.
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = HSIS.BDClasse
        PL1.DBConexao = HSIS.BDConexao
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLstNormal
        PL1.Indice = Index

        Select Case Index
            Case 0 ' Picklist de Lotações INICIAL
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
            Case 1 ' Picklist de Lotações FINAL
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
            Case 2 ' Picklist de Advogados
                PL1.Titulo = "Advogados"
                PL1.Campo1 = "Codigo"
                PL1.Campo2 = "Nome"
                PL1.Sql = "CPJ_ADVOGADO"
                PL1.SqlOrdCod = "ORDER BY Codigo ASC"
                PL1.SqlOrdAlfa = "ORDER BY Nome ASC"
            Case 3 ' Picklist de Processos
                PL1.Titulo = "Processos"
                PL1.Campo1 = "Numero"
                PL1.Campo2 = "NomeReclamante"
                PL1.Sql = "CPJ_PROCESSO, CPJ_PROCESSO_RECTE WHERE Numero = Processo AND Preponderante <> 0"
                PL1.SqlOrdCod = "ORDER BY Numero ASC"
                PL1.SqlOrdAlfa = "ORDER BY NomeReclamante ASC"
        End Select

        PL1.Ativa()

    End Sub

	Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
		Dim I As Short
		
		For i = 0 To lstTpFases.ListCount() - 1
			lstTpFases.Selected(I) = True
		Next 
	End Sub
	
	''' <summary>
	''' Toolbar key "SAI" unloads the form and "IMPRIME" prints. Errors from either are shown by
	''' J_sExibeMsg.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error GoTo L_Erro
		
		Select Case button.Key
			
			Case "SAI" 
				Unload6(Me)
                ' Returns straight away so nothing touches the form after it has been unloaded.
                Exit Sub
			Case "IMPRIME" 
				Call sImprime()
		End Select
L_Fim: 
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
L_Erro: 
		J_sExibeMsg(Err, "Operação")
		Resume L_Fim
	End Sub
	
	''' <summary>
	''' Prepares the form. It replaces the report manager made by the field initializer with a new
	''' one, sizes its preview, and fills the branch combo and the phase list that sImprime reads.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		
		Me.Icon = FMDI.Icon
		
		CR77LibView.CR_s76CenterForm(Me)
		
		' DECLARA PONTEIRO DO RELATORIO
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        '
        ' DIMENSIONA REPORT MANAGER
        '
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        oModObj.CR_sCarregaFiliais(cbFilial, 2)
        oModObj.CR_sCarregaFasesProcTtrab(lstTpFases)
        '
        ' LIMPA ADVOGADO RECLAMANTE
        '
        lblAdvRecte.Caption = ""

        ' The "any company" option is enabled only when the security manager reports no
        ' restriction.
        If oSegMgr.CR_Restricao = 0 Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If
    End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
	End Sub
	
    ''' <summary>
    ''' Status False clears the field chosen by Indice. Status True copies Retorno1 (the code) and
    ''' Retorno2 (the description) into it.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Not Status Then
            If Indice = 0 Then ' Lotação inicial
                sLotac = ""
                txNomeLotacao.Text = ""
                ' Without a start workplace, a workplace range cannot be built, so the branch-only
                ' option is selected and the range option is disabled.
                optOpc(1).Value = True
                optOpc(2).Enabled = False
            ElseIf Indice = 1 Then ' Lotação final
                sLotacFinal = ""
                txNomeLotacaoFinal.Text = ""
            ElseIf Indice = 2 Then ' Advogado reclte.
                txCodAdvRecte.Text = ""
                lblAdvRecte.Caption = ""
            ElseIf Indice = 3 Then ' Numero processo
                txProcesso.Text = ""
            End If
        Else
            If Indice = 0 Then  ' Lotação inicial
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2
                ' Choosing a start workplace turns on the range option and selects it.
                optOpc(2).Enabled = True
                optOpc(2).Value = True
            ElseIf Indice = 1 Then ' Lotação final
                sLotacFinal = PL1.Retorno1
                txNomeLotacaoFinal.Text = PL1.Retorno2
            ElseIf Indice = 2 Then ' Advogado reclte.
                txCodAdvRecte.Text = PL1.Retorno1
                lblAdvRecte.Caption = PL1.Retorno2
            ElseIf Indice = 3 Then ' Numero processo
                txProcesso.Text = PL1.Retorno1
            End If
        End If
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Reports the picklist error with style 16, the Critical message box style, and resets the
    ''' pointer that cmdPLst_Click left as an hourglass.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, _
                           16, "Picklist")

        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
End Class
