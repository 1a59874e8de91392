' Collects print filters on a form and turns them into a selection formula for a report with three
' subreports, which it then runs. Picker buttons open a pick list whose results come back through
' PL1_Change and are stored in form fields and text boxes. sImprime validates the date pairs,
' builds the formula and the report formulas, and copies the finished formula into each subreport.
' optOpc_Click and the pick list handlers limit which summary types and filter scopes can be
' chosen together. The hourglass cursor set before a pick list or a print is reset when the pick
' list returns, fails, or the print ends.
Option Strict Off
Option Explicit On
Friend Class f77ProcOcorrImp
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Selected phase codes from the last print, kept from index 1 up to the selection count, so
	''' index 0 is left unused.
	''' </summary>
	Private vtTpFases() As Object
	
	''' <summary>
	''' Initial and final workplace codes written by PL1_Change and read by sImprime for the
	''' workplace range filter.
	''' </summary>
	Private sLotac As String = ""
	Private sLotacFinal As String = ""
	Private wgCodGrupo As Short
	
	''' <summary>
	''' Created here and created again in Form_Load, so every print on this form goes through the
	''' Form_Load instance.
	''' </summary>
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
		opSitProc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSitProc_000, opSitProc_001, opSitProc_002})
		cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_003, cmdPLst_002, cmdPLst_001, cmdPLst_000})
		opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRes_002, opRes_001, opRes_000})
		optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002})
		Me.ObjectIsInitializing = False
	End Sub
	
	''' <summary>
	''' Clears every selection in the phase list; cmdSelTodos_Click does the reverse.
	''' </summary>
	Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
		Dim Cont As Short
		For Cont = 0 To lstTpFases.ListCount - 1
			lstTpFases.Selected(Cont) = False
		Next
	End Sub
	
    ''' <summary>
    ''' Validates the inputs, builds the selection formula and report formulas, attaches three
    ''' subreports and runs the report; any invalid input leaves early with a message and the focus
    ''' on the field at fault.
    ''' </summary>
    Private Sub sImprime()

        On Error GoTo Trata_Erro

        Dim iCont As Short
        Dim sTrecho As String
        Dim iContFT As Short
        Dim iAscFT As Short
        Dim vDataIniFT As Object
        Dim vDataFimFT As Object
        Dim vDataIniHI As Object
        Dim vDataFimHI As Object

        Dim osubrel As CRRelMgr80.CRSubRelatorio

        ' A date pair is checked once either box has text, and then both must be valid dates; when
        ' both are blank the empty values later mean no date filter.
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txDataEntradaI) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(Me.txDataEntradaF) <> "" Then
            If Not VBLibrary.VB6Methods.IsDate6(Me.txDataEntradaI.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                Me.txDataEntradaI.SetFocus()
                Exit Sub
            End If
            If Not VBLibrary.VB6Methods.IsDate6(Me.txDataEntradaF.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                Me.txDataEntradaF.SetFocus()
                Exit Sub
            End If
            ' A negative day difference means the end comes before the start, so 10/05 to 09/05
            ' gives -1 and is rejected.
            If VBLibrary.VB6VariantMethods.DateDiff6("d", Me.txDataEntradaI.FormattedText, Me.txDataEntradaF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                CR77Lib.oErr.CR_Msg(238, 16, "Crítica")
                Me.txDataEntradaI.SetFocus()
                Exit Sub
            End If
            vDataIniFT = Me.txDataEntradaI.FormattedText
            vDataFimFT = Me.txDataEntradaF.FormattedText
        Else
            vDataIniFT = ""
            vDataFimFT = ""
        End If

        ' Same rules as the entry dates, applied to the closing date pair.
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txDataEncI) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(Me.txDataEncF) <> "" Then
            If Not VBLibrary.VB6Methods.IsDate6(Me.txDataEncI.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                Me.txDataEncI.SetFocus()
                Exit Sub
            End If
            If Not VBLibrary.VB6Methods.IsDate6(Me.txDataEncF.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                Me.txDataEncF.SetFocus()
                Exit Sub
            End If
            If VBLibrary.VB6VariantMethods.DateDiff6("d", Me.txDataEncI.FormattedText, Me.txDataEncF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                CR77Lib.oErr.CR_Msg(238, 16, "Crítica")
                Me.txDataEncI.SetFocus()
                Exit Sub
            End If
            vDataIniHI = Me.txDataEncI.FormattedText
            vDataFimHI = Me.txDataEncF.FormattedText
        Else
            vDataIniHI = ""
            vDataFimHI = ""
        End If

        ' The count is reset on each print, so ReDim Preserve below resizes the array to this
        ' print's selection and overwrites the older values.
        iContFT = 0
        For iCont = 0 To Me.lstTpFases.ListCount - 1
            If Me.lstTpFases.Selected(iCont) Then
                sTrecho = Me.lstTpFases.List(iCont)
                ' Keeps characters 1-2 and 4-5 and drops the third, so an entry beginning 01-03
                ' gives 0103, which Val turns into 103.
                sTrecho = Strings.Left(sTrecho, 2) & Mid(sTrecho, 4, 2)
                iContFT = iContFT + 1
                ReDim Preserve vtTpFases(iContFT)
                vtTpFases(iContFT) = Val(sTrecho)
            End If
        Next

        ' With no phase selected there is nothing to print, so the cursor is not yet changed.
        If iContFT = 0 Then
            VBLibrary.VB6Methods.MsgBox6("Nenhuma fase selecionada!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If

        ' When every phase is selected the phase filter is left out entirely (iAscFT = 0); any
        ' smaller selection adds an explicit list.
        If iContFT = Me.lstTpFases.ListCount Then
            iAscFT = 0
        Else
            iAscFT = -1
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Clearing the subreports before adding new ones keeps repeated prints from piling up
        ' copies of the three subreports.
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        Report1.SubreportToChange = ""
        Report1.ClearSubRelatorios()

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' The formula is rebuilt from empty on each print, and every later clause is appended with
        ' a leading AND.
        Report1.SelectionFormula = ""

        '--- Seleção de usuários:
        If Not Me.optAbrangencia(0).Value Then
            ' When the first scope option is off, only processes of the logged-in company are
            ' included; when it is on, any process with a company code passes.
            Report1.SelectionFormula = "{CPJ_PROCESSO.CodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        Else
            Report1.SelectionFormula = "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'')"
        End If

        ' Option 1 filters by the chosen branch; option 2 adds the workplace range from sLotac to
        ' sLotacFinal on top of the branch.
        If Me.optOpc(1).Value Then
            Report1.SelectionFormula = Report1.SelectionFormula & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & Me.cbFilial.ItemData(Me.cbFilial.ListIndex)
        ElseIf Me.optOpc(2).Value Then
            Report1.SelectionFormula = Report1.SelectionFormula & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & Me.cbFilial.ItemData(Me.cbFilial.ListIndex)
            Report1.SelectionFormula = Report1.SelectionFormula & " AND {CPJ_PROCESSO_RECTE.CodLotacao} >= '" & sLotac & "'"
            ' Without a final workplace the range ends at the initial one, for this print only.
            Dim sLotacFim As String = sLotacFinal
            If sLotacFim = "" Then
                sLotacFim = sLotac
            End If
            Report1.SelectionFormula = Report1.SelectionFormula & " AND {CPJ_PROCESSO_RECTE.CodLotacao} <= '" & sLotacFim & "'"
        End If

        ' The dates are split into Year, Month and Day so the formula gets Date(y,m,d) values
        ' whatever the text format was.
        If vDataIniFT <> "" Then
            Report1.SelectionFormula = Report1.SelectionFormula & " AND {CPJ_PROCESSO.DataEntrada} in Date(" & Year(vDataIniFT) & "," & Month(vDataIniFT) & "," & Day(vDataIniFT) & ") to  Date(" & Year(vDataFimFT) & "," & Month(vDataFimFT) & "," & Day(vDataFimFT) & ")"
        End If
        If vDataIniHI <> "" Then
            Report1.SelectionFormula = Report1.SelectionFormula & " AND {CPJ_PROCESSO.DataEncerramento} in Date(" & Year(vDataIniHI) & "," & Month(vDataIniHI) & "," & Day(vDataIniHI) & ") to  Date(" & Year(vDataFimHI) & "," & Month(vDataFimHI) & "," & Day(vDataFimHI) & ")"
        End If
        'Fase
        If iAscFT = -1 Then

            ' Builds one bracketed OR group, so codes 103 and 205 give AND
            ' ({CPJ_PROCESSO_FASE.TipoFase} = 103 OR {CPJ_PROCESSO_FASE.TipoFase} = 205); the
            ' brackets keep the ORs from binding to the earlier AND clauses.
            For iCont = 1 To iContFT
                If iCont = 1 Then
                    Report1.SelectionFormula = Report1.SelectionFormula & " AND " & "(" & "{CPJ_PROCESSO_FASE.TipoFase} = " & vtTpFases(iCont)
                Else
                    Report1.SelectionFormula = Report1.SelectionFormula & " OR {CPJ_PROCESSO_FASE.TipoFase} = " & vtTpFases(iCont)
                End If
            Next
            Report1.SelectionFormula = Report1.SelectionFormula & ")"
        End If

        If Not Me.txCodAdvRecte.Text = "" Then
            Report1.SelectionFormula = Report1.SelectionFormula & " AND " & "{CPJ_PROCESSO.CodAdvRecte}" & " = " & (Me.txCodAdvRecte.Text)
        End If

        If Not Me.txProcesso.Text = "" Then
            Report1.SelectionFormula = Report1.SelectionFormula & " AND " & "{CPJ_PROCESSO.Numero}" & " = '" & (Me.txProcesso.Text) + "'"
        End If

        ' The first situation option keeps only processes without a closing date and the second
        ' only those with one; the third adds no clause.
        If Me.opSitProc(0).Value Then
            Report1.SelectionFormula = Report1.SelectionFormula & " AND IsNull({CPJ_PROCESSO.DataEncerramento})"
        ElseIf Me.opSitProc(1).Value Then
            Report1.SelectionFormula = Report1.SelectionFormula & " AND Not IsNull({CPJ_PROCESSO.DataEncerramento})"
        End If

        '--- Nome da Empresa:
        Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)

        '--- tipo do resumo:
        If Me.opRes(0).Value Then
            ' The summary type is passed as 1, 2 or 3 by option; optOpc_Click decides which of
            ' these can be chosen.
            Report1.SetFormula("TpRes= 1", 1)
        ElseIf Me.opRes(1).Value Then
            Report1.SetFormula("TpRes= 2", 1)
        Else
            Report1.SetFormula("TpRes= 3", 1)
        End If

        ' The period text formulas are set only when that date filter is in use.
        If vDataIniFT <> "" Then
            Report1.SetFormula("PeriodoEntrada= '" & vDataIniFT & " a " & vDataFimFT & "'", 2)
        End If

        If vDataIniHI <> "" Then
            Report1.SetFormula("PeriodoEncerramento= '" & vDataIniHI & " a " & vDataFimHI & "'", 3)
        End If

        If Not Me.txCodAdvRecte.Text = "" Then
            ' Single quotes in the lawyer name are doubled so the formula string literal stays
            ' closed.
            Report1.SetFormula("Advogado= '" & Replace(Me.lblAdvRecte.Caption, "'", "''") + "'", 4)
        End If

        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("cpjocorrjudic", False, 0)

        ' Each subreport receives a copy of the finished main formula, so all three filter the
        ' same way as the main report; this must run after every clause above has been appended.
        osubrel = New CRRelMgr80.CRSubRelatorio
        osubrel.SeletionFormula = Report1.SelectionFormula
        osubrel.Nome = "ResDepJud"
        Report1.AddSubRelatorio(osubrel)

        osubrel = New CRRelMgr80.CRSubRelatorio
        osubrel.SeletionFormula = Report1.SelectionFormula
        osubrel.Nome = "ResBloqBanco"
        Report1.AddSubRelatorio(osubrel)

        osubrel = New CRRelMgr80.CRSubRelatorio
        osubrel.SeletionFormula = Report1.SelectionFormula
        osubrel.Nome = "ResBloqBem"
        Report1.AddSubRelatorio(osubrel)

        ' Action(1) returning False reports the report manager's own error code and message;
        ' exceptions raised on the way go to Trata_Erro instead.
        If Not Report1.Action(1) Then
            Call CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Both the normal end and the error path come here so the cursor is always reset once the print
' has started.
SairRot:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume SairRot

    End Sub
	
    ''' <summary>
    ''' Sets up and opens the pick list for the button pressed; the button index is sent as Indice
    ''' and comes back in PL1_Change to choose which field gets the result.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        ' -------------------------------------------------------------------------------------
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With PL1
            ' ------------------------------------------------------
            ' --- Parametros do pick list
            '
            ' --- Identificacao do Banco de Dados (obrigatorio)
            .DBClasse = CR77LibLogin.HSIS.BDClasse
            .DBConexao = CR77LibLogin.HSIS.BDConexao

            ' --- Tipo do pick list (0=simples / 1=composto)
            .Tipo = CRPLst80.crEnumTipoPickList.PL_Simples

            ' --- Indice (Propriedade Index do botão que chamou o pick list)
            ' --- É RETORNADO PARA O EVENTO PALCO DO RETORNO
            .Indice = Index

            ' Buttons 0 and 1 share one workplace query, limited to the company code from
            ' P_EmpLotac with quotes doubled and to rows with lotHabilitado = 0.
            Select Case Index
                Case 0, 1
                    ' --- Titulo 
                    .Titulo = "Lotação"
                    ' --- Campos para retorno
                    .Campo1 = "lotCodLotacao"
                    .Campo2 = "lotDenominacao"
                    ' --- Clausula From
                    .Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'" & _
                        " AND lotHabilitado=0"
                    ' --- Clausulas Order By
                    .SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                    .SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

                Case 2
                    ' --- Titulo 
                    .Titulo = "Advogados"
                    ' --- Campos para retorno
                    .Campo1 = "Codigo"
                    .Campo2 = "Nome"
                    ' --- Clausula From
                    .Sql = "CPJ_ADVOGADO"
                    ' --- Clausulas Order By
                    .SqlOrdCod = "ORDER BY Codigo ASC"
                    .SqlOrdAlfa = "ORDER BY Nome ASC"

                ' Joins processes to claimants on Numero = Processo and keeps only rows where
                ' Preponderante is not zero.
                Case 3
                    ' --- Titulo 
                    .Titulo = "Processos"
                    ' --- Campos para retorno
                    .Campo1 = "Numero"
                    .Campo2 = "NomeReclamante"
                    ' --- Clausula From
                    .Sql = "CPJ_PROCESSO, CPJ_PROCESSO_RECTE" & _
                           " WHERE Numero = Processo" & _
                           " AND Preponderante <> 0"
                    ' --- Clausulas Order By
                    .SqlOrdCod = "ORDER BY Numero ASC"
                    .SqlOrdAlfa = "ORDER BY NomeReclamante ASC"

            End Select

            ' --- Solicita a ativacao do pick list
            .Ativa()

        End With

    End Sub
	
	
	Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim Cont As Short
        For Cont = 0 To lstTpFases.ListCount - 1
            lstTpFases.Selected(Cont) = True
        Next
    End Sub
	
	''' <summary>
	''' Toolbar dispatch: SAI closes the form and IMPRIME runs sImprime; other keys only reset the
	''' cursor.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		
		On Error GoTo TrataErro
		
		Select Case button.Key
			
			Case "SAI" 
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
			
			Case "IMPRIME" 
				sImprime()
				
		End Select
		
SaidaOK: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub
		
TrataErro: 
		Call J_CPJ.J_sExibeMsg(Err, "Operação")
		Resume SaidaOK
		
	End Sub
	
	''' <summary>
	''' Places the form, prepares a fresh report manager, and fills the branch combo and the phase
	''' list that sImprime reads.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		
		Call CR77Lib.setaHelpContextID(Me)
		
		Me.Icon = CR77LibView.FMDI.Icon
		
		Me.Top = 50
		Me.Left = 50
		
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		
		Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
		
		Me.CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		
		Call CRTBAR1.CR_SetBarra("0000001")
		
		lblAdvRecte.Caption = ""
		
		' These lists must be filled here, because sImprime reads cbFilial.ItemData and the phase
		' list entries.
		Call CR77Lib.oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)
		
		Call CR77Lib.oModObj.CR_sCarregaFasesProcTtrab(Me.lstTpFases)
		
		' Under any access restriction the all-companies scope option is disabled, so prints stay
		' limited to the login company.
		If CR77Lib.oSegMgr.CR_Restricao = 0 Then
			Me.optAbrangencia(0).Enabled = True
		Else
			Me.optAbrangencia(0).Enabled = False
		End If
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		
	End Sub
	
	''' <summary>
	''' Keeps summary type and filter scope consistent: scope 0 allows all three types, scope 1
	''' removes the first type (moving a selection from it to the second), and scope 2 forces the
	''' third type.
	''' </summary>
	Private Sub optOpc_Click(ByRef Index As Short)
		
		If Index = 0 Then
			Me.opRes(0).Enabled = True
			Me.opRes(1).Enabled = True
			Me.opRes(2).Enabled = True
		End If
		If Index = 1 Then
			Me.opRes(0).Enabled = False
			Me.opRes(1).Enabled = True
			Me.opRes(2).Enabled = True
			If Me.opRes(0).Value = True Then
				Me.opRes(1).Value = True
			End If
		End If
		If Index = 2 Then
			Me.opRes(0).Enabled = False
			Me.opRes(1).Enabled = False
			Me.opRes(2).Enabled = True
			Me.opRes(2).Value = True
		End If
		
		
	End Sub
	
    ''' <summary>
    ''' Status False means the pick list was cancelled and the related field is cleared; True copies
    ''' Retorno1 (code) and Retorno2 (description) into the field chosen by Indice.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' ------------------------------------------------------------
        ' --- Picklist em operação
        '
        If Status = False Then

            ' ------------------------------------------------------------
            ' --- Picklist com cancelamento
            '
            If Indice = 0 Then ' -- Picklist sobre a lotação inicial
                ' Cancelling the initial workplace falls back to the branch scope and disables the
                ' workplace scope, so a range is never built from an empty start code.
                sLotac = ""
                Me.txNomeLotacao.Text = ""
                Me.optOpc(1).Value = True
                Me.optOpc(2).Enabled = False
            ElseIf Indice = 1 Then ' -- Picklist sobre a lotação final
                sLotacFinal = ""
                Me.txNomeLotacaoFinal.Text = ""
            ElseIf Indice = 2 Then ' -- Picklist sobre o advogado reclamante 
                Me.txCodAdvRecte.Text = ""
                Me.lblAdvRecte.Caption = ""
            ElseIf Indice = 3 Then ' -- Picklist sobre o código do reclamante 
                Me.txProcesso.Text = ""
            End If

        Else

            ' -----------------------------------------------------------
            ' --- Picklist com retorno
            '
            If Indice = 0 Then ' -- Picklist sobre a lotação inicial
                ' Choosing an initial workplace enables the workplace scope and selects it right
                ' away.
                sLotac = PL1.Retorno1
                Me.txNomeLotacao.Text = PL1.Retorno2
                Me.optOpc(2).Enabled = True
                Me.optOpc(2).Value = True
            ElseIf Indice = 1 Then ' -- Picklist sobre a lotação final
                sLotacFinal = PL1.Retorno1
                Me.txNomeLotacaoFinal.Text = PL1.Retorno2
            ElseIf Indice = 2 Then ' -- Picklist sobre o advogado reclamante 
                Me.txCodAdvRecte.Text = PL1.Retorno1
                Me.lblAdvRecte.Caption = PL1.Retorno2
            ElseIf Indice = 3 Then ' -- Picklist sobre o código do reclamante 
                Me.txProcesso.Text = PL1.Retorno1

            End If
        End If

        ' Resets the hourglass that cmdPLst_Click set before opening the pick list.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
	
    ''' <summary>
    ''' Shows the pick list error and resets the cursor, since PL1_Change will not reset it when
    ''' this event ends the pick list.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' -------------------------------------------------------------------------------

        Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
End Class
