' Collects an optional hearing date range, a defense lawyer code and a process number, then builds
' a record selection formula and runs the hearings report through Report1. The toolbar either
' unloads the form or calls sImprime. The two pick-list buttons set up the shared PL1 control by
' index, and PL1_Change writes the chosen values into the text boxes that sImprime later reads.
' Each path that sets the hourglass cursor resets it on exit.
Option Strict Off
Option Explicit On

Imports VBLibrary
Partial Friend Class f77ProgrAudImp
	Inherits VBLibrary.VB6Form
	Dim sLotac As String = ""
	Dim sLotacFinal As String = ""
	Dim wgCodGrupo As Short
	''' <summary>
	''' Form_Load replaces this instance with a fresh one, so printing always uses the one made at
	''' load.
	''' </summary>
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
		cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_002, cmdPLst_003})
		MyBase.ObjectIsInitializing = False
	End Sub
	
	''' <summary>
	''' Runtime errors jump to TrataErro, which shows them and resumes at SaiImprime, so the cursor
	''' is restored on every exit after it is set.
	''' </summary>
	Private Sub sImprime()
		Dim sSelecao As String
        Dim sDataIni As Object
        Dim sDataFin As Object
		On Error GoTo TrataErro
		
        ' Dates are checked only when either box has text, so filling just one sends the user back
        ' to the empty box with message 22.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaI) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaF) <> "" Then
            If Not VB6Methods.IsDate6(txDataEntradaI.FormattedText) Then
                Call CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txDataEntradaI.SetFocus()
                Exit Sub
            End If
            
            If Not VB6Methods.IsDate6(txDataEntradaF.FormattedText) Then
                Call CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txDataEntradaF.SetFocus()
                Exit Sub
            End If
            
            ' A negative day difference means the end date precedes the start date. For example,
            ' start 10 and end 1 of the same month gives -9, which shows message 238.
            If VB6VariantMethods.DateDiff6("d", txDataEntradaI.FormattedText, txDataEntradaF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                Call CR77Lib.oErr.CR_Msg(238, 16, "Crítica")
                txDataEntradaI.SetFocus()
                Exit Sub
            End If
            sDataIni = txDataEntradaI.FormattedText
            sDataFin = txDataEntradaF.FormattedText
        Else
            ' Empty strings mark "no period" for the checks further down.
            sDataIni = ""
            sDataFin = ""
        End If

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

		Report1.SubreportToChange = ""
		
		Call Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
		
		sSelecao = ""
		
        ' With option 0 unchecked, the report covers only the logged-in company; otherwise it
        ' covers any process whose company code is set. Form_Load enables option 0 only when there
        ' is no restriction.
        If Not optAbrangencia(0).Value Then
            sSelecao = "{CPJ_PROCESSO.CodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        Else
            sSelecao = "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'')"
        End If
		
        ' The Date(y,m,d) literals are built from the parts of each date. A date whose parts are
        ' 2024, 3 and 5 yields Date(2024,3,5).
        If sDataIni <> "" Then
            ' ocorrência ocorrida entre datas
            sSelecao = sSelecao & " AND {CPJ_FASE_AUDIENCIA.DataAudiencia} in Date(" & Year(sDataIni) & "," & Month(sDataIni) & "," & Day(sDataIni) & ") to " & " Date(" & Year(sDataFin) & "," & Month(sDataFin) & "," & Day(sDataFin) & ")"
		End If

        If txCodAdvRecte.Text <> "" Then
            ' The lawyer code is inserted without quotes, so the report compares it as a number.
            sSelecao = sSelecao & " AND {CPJ_PROCESSO.CodAdvDefesa} = " & txCodAdvRecte.Text
        End If
		
        If txProcesso.Text <> "" Then
            ' The process number is compared as a quoted string, exactly as typed.
            sSelecao = sSelecao & " AND {CPJ_PROCESSO.Numero} = '" & txProcesso.Text & "'"
        End If
				
        Report1.SelectionFormula = sSelecao
				
        Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
        If sDataIni <> "" Then
            ' The period text is passed only when a range was given, in the form "start a end".
            Report1.SetFormula("PeriodoEntrada= '" & sDataIni & " a " & sDataFin & "'", 2)
        End If

        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("cpjaudiencias", False, 0)
		
		' Action returns false for report-engine failures. These show the report's own code and
		' message, apart from the runtime errors handled at TrataErro.
		If Not Report1.Action(1) Then
			Call CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If
				
SaiImprime: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
TrataErro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
		Resume SaiImprime
	End Sub
	
    ''' <summary>
    ''' Indice is stored in PL1 so that PL1_Change knows which field to fill. Indexes other than 2
    ''' and 3 keep whatever settings PL1 already had.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
		
        'Chama a funcao que carrega a PLst
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		Me.PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
		Me.PL1.DBConexao = CR77LibLogin.HSIS.BDConexao
		Me.PL1.Tipo = CRPLst80.crEnumTipoPickList.CR_PLST_OBJETO_SQL
        Me.PL1.Indice = Index
        Select Case Index
            Case 2 'Cod.Adv.Defesa
                Me.PL1.Titulo = "Advogados"
                Me.PL1.Campo1 = "Codigo"
                Me.PL1.Campo2 = "Nome"
                Me.PL1.Sql = "CPJ_ADVOGADO"
                Me.PL1.SqlOrdCod = "ORDER BY Codigo ASC"
                Me.PL1.SqlOrdAlfa = "ORDER BY Nome ASC"
            Case 3 'num processo
                Me.PL1.Titulo = "Processos"
                Me.PL1.Campo1 = "Numero"
                Me.PL1.Campo2 = "NomeReclamante"
                ' Sql carries the table list plus the join condition, keeping only claimant rows
                ' whose Preponderante is nonzero.
                Me.PL1.Sql = "CPJ_PROCESSO, CPJ_PROCESSO_RECTE WHERE Numero = Processo AND Preponderante <> 0"
                Me.PL1.SqlOrdCod = "ORDER BY Numero ASC"
                Me.PL1.SqlOrdAlfa = "ORDER BY NomeReclamante ASC"
        End Select
        Me.PL1.Ativa()
		
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		
		On Error GoTo TratarErro
		
		' SAI leaves before SaiClicado, while IMPRIME falls through to the cursor reset.
		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)
				Exit Sub
			Case "IMPRIME"
				Call sImprime()
		End Select

SaiClicado: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub

TratarErro: 
        Call J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume SaiClicado
		
	End Sub

	Private Sub Form_Load() Handles MyBase.Load

		CR77Lib.setaHelpContextID(Me)

		Me.Icon = CR77LibView.FMDI.Icon
		Me.Top = 50
		Me.Left = 50

		Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")
		
		lblAdvRecte.Caption = ""
		
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If

	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
	End Sub
	
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

		' A false Status clears the field for that index. The GoTo then skips the assignments but
		' still resets the cursor set in cmdPLst_Click.
		If Status = 0 Then
			If Indice = 2 Then
				txCodAdvRecte.Text = ""
                lblAdvRecte.Caption = ""
            ElseIf Indice = 3 Then
                txProcesso.Text = ""
            End If
			GoTo TrataErro
		End If
		
		If Indice = 2 Then
			
            txCodAdvRecte.Text = CStr(PL1.Retorno1)
			lblAdvRecte.Caption = CStr(PL1.Retorno2)

        ElseIf Indice = 3 Then
            txProcesso.Text = CStr(PL1.Retorno1)
        End If

TrataErro: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	
	''' <summary>
	''' Pick-list errors are shown and the hourglass from cmdPLst_Click is cleared.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
End Class
