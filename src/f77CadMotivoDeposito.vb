' Maintains a list of records, each with a short numeric code and a denomination, shown in a grid
' with an edit tab behind it. Exibe loads the form, whose Load handler gives oCadMD its database
' settings, then builds the grid headings and fills the grid from oCadMD.Carrega(0). Picking a row
' loads that one record through Carrega(iCodigo) into the text boxes. Toolbar buttons drive
' include, edit, delete, save, cancel and print, and each ends by simulating Cancel so the grid
' reloads. In selection mode, a grid click or the SELECT button raises Selecao with the current
' oMD and closes the form.
Option Strict Off
Option Explicit On
Partial Friend Class f77CadMotivoDeposito
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Raised only in selection mode, carrying the current oMD; the form unloads straight after.
	''' </summary>
	Public Event Selecao(ByVal MotDeposito As o77MotivoDeposito)
	
	''' <summary>
	''' Form_Load gives this object its database class and connection, so its Carrega, Inclui, Edita
	''' and Exclui calls depend on the form having loaded first.
	''' </summary>
	Private oCadMD As New o77CadMotivoDeposito
	''' <summary>
	''' The For Each in sCarregaGrade also uses this field as its loop variable, so after a grid
	''' load it refers to the last listed record until sCarregaObjeto replaces it.
	''' </summary>
	Private oMD As New o77MotivoDeposito
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	Private oAudit As New CRAudit80.CRTrilhaAuditoria
	
	Private sUsrPrivInd As String = ""
	''' <summary>
	''' Set while code fills the text boxes, so that txDenominacao_Change leaves the toolbar alone.
	''' </summary>
	Private fLoading As Boolean
	''' <summary>
	''' Picks Inclui or Edita in SALVA; EDITA and CANCELA reset it.
	''' </summary>
	Private fInclusao As Boolean
	''' <summary>
	''' One-shot flag: the first grid load opens record iCodigo, then the flag is cleared.
	''' </summary>
	Private fModoExibe As Boolean
	Private fModoSelecao As Boolean
	''' <summary>
	''' Set to -1 when a click lands on the header or a blank row.
	''' </summary>
	Private iCodigo As Short
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub
	
	Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
		CRTBAR1.CR_MostraTitulo((Mostra))
	End Sub
	
	''' <summary>
	''' fModoExibe copies ModoSelecao, so pCodigo above 0 is opened automatically only in selection
	''' mode.
	''' </summary>
	Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
		
		VBLibrary.VB6Methods.Load6(Me)
		CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))

		CRTBAR1.CR_ModeloNovo = True
		CRTBAR1.CR_PermiteSelecao = ModoSelecao : fModoSelecao = ModoSelecao
		CRTBAR1.CR_SetBarra("1222221")
		fModoExibe = ModoSelecao
		iCodigo = pCodigo
		With grGrid
			.Cols = 2
			.Row = 0
			.Col = 0
			.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
			.ColWidth(0) = 950
			.Text = "Cód."
			.Col = 1
			.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
			' For example, a grid width of 6000 gives column 1 a width of 4735, beside column 0's
			' 950.
			.ColWidth(1) = .Width - 1265
			.Text = "Denominação"
		End With
		sCarregaGrade()
		Me.Show(0, Nothing)
	End Sub
	
	''' <summary>
	''' Runtime errors show a message and resume at Sai, which restores the mouse pointer.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error GoTo TrataErro
		Dim sSQL As String = ""
		
		Select Case button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
			Case "SELECT"
				RaiseEvent Selecao(oMD)
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
			Case "EDITA"
				If Not CR77Lib.CR_f76ChecaUsrPriv((sUsrPrivInd), CRSegMgr80.crEnumPrivilegios.crPrivConsult, 0) Then Exit Sub
				fInclusao = False
				SSTab1.Tab = 1
				SSTab1.TabCaption(1) = "Edição"
				SSTab1.TabEnabled(1) = True
				CRTBAR1.CR_SetBarra("2112111")
			Case "INCLUI"
				If Not CR77Lib.CR_f76ChecaUsrPriv((sUsrPrivInd), CRSegMgr80.crEnumPrivilegios.crPrivConsult, 0) Then Exit Sub
				sLimpaTela()
				fInclusao = True
				' Proximo supplies the suggested code, and the user can still overwrite it because
				' txCodigo stays enabled.
				iCodigo = oCadMD.Proximo
				txCodigo.Text = CStr(iCodigo)
				CRTBAR1.CR_SetBarra("2222121")
				SSTab1.Enabled = True
				SSTab1.Tab = 1
				SSTab1.TabEnabled(1) = True
				SSTab1.TabCaption(1) = "Inclusão"
				txCodigo.Enabled = True
				txCodigo.SetFocus()
			Case "EXCLUI"
				If Not CR77Lib.CR_f76ChecaUsrPriv((sUsrPrivInd), CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
				' Deletion is refused while any row of this table references the code. Val and Fix
				' turn the text into a whole number, so "12" gives 12 and text that is not numeric
				' gives 0.
				sSQL = "SELECT Processo FROM CPJ_FASE_DEPJUDICIAL"
				sSQL = sSQL & " WHERE CodMotivo=" & CStr(CLng(Fix(Val(txCodigo.Text))))
				If CR77Lib.oModObj.CR_fNaoPodeExcluir(sSQL, "Cadastro de Processos/Dep. Judicial") Then
					CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_CANCELA)
					Exit Select
				End If
				
				If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
					CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_CANCELA)
					Exit Select
				End If
				
				oMD.Codigo = CShort(txCodigo.Text)
				oCadMD.Exclui(oMD)
				oAudit.CR_Registra("Cad. Motivo Depósito/Exclui/Código: " & CStr(iCodigo))
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_CANCELA)
			Case "SALVA"
				If Not CR77Lib.CR_f76ChecaUsrPriv((sUsrPrivInd), CRSegMgr80.crEnumPrivilegios.crPrivConsult, 0) Then Exit Sub
				' The code must be numeric and above 0.
				If Not VBLibrary.VB6Methods.IsNumeric6(txCodigo.Text) Or Val(txCodigo.Text) <= 0 Then
					CR77Lib.oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
					txCodigo.SetFocus()
					Exit Sub
				End If
				' A value above 32767 makes CShort overflow, and the error handler reports it.
				iCodigo = CShort(txCodigo.Text)
				MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
				With oMD
					.Codigo = iCodigo
					.Denominacao = txDenominacao.Text
				End With
				If fInclusao Then
					oCadMD.Inclui(oMD)
				Else
					oCadMD.Edita(oMD)
				End If
				oAudit.CR_Registra("Cad. Motivo Depósito/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & iCodigo)
				' The simulated Cancel returns to the list tab and reloads the grid, so the saved
				' row appears.
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_CANCELA)
			Case "CANCELA"
				' Also reached from code after delete and save, and when the user leaves tab 1.
				CRTBAR1.CR_SetBarra("1222221")
				SSTab1.Tab = 0
				SSTab1.TabCaption(1) = "..."
				SSTab1.TabEnabled(1) = False
				sLimpaTela()
				fInclusao = False
				sCarregaGrade()
			Case "IMPRIME"
				If Not CR77Lib.CR_f76ChecaUsrPriv((sUsrPrivInd), CRSegMgr80.crEnumPrivilegios.crPrivImprime, 0) Then Exit Sub
				Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
				Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
				Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("cpjmotdep", False, 2)
				' With a code typed in, the report is restricted to that one record; otherwise it
				' prints them all.
				If txCodigo.Text <> "" Then
					Report1.SelectionFormula = " {CPJ_MOTIVO_DEPOSITO.Codigo} = " & CStr(CLng(Fix(Val(txCodigo.Text))))
				Else
					Report1.SelectionFormula = ""
				End If
				If Not Report1.Action(1) Then CR77Lib.oErr.CR_ExibeErros((Report1.CodErro), (Report1.MsgErro), 16, "Impressão", 0)
				VBLibrary.VB6Methods.DoEvents6()
			Case Else
		End Select
		
Sai: 
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
TrataErro: 
		J_CPJ.J_sExibeMsg(Err, "Operação")
		Resume Sai
	End Sub
	
	''' <summary>
	''' Reloads oCadMD with only iCodigo and takes item 1 as oMD. Only the denomination is filled
	''' here, because callers set txCodigo themselves.
	''' </summary>
	Private Sub sCarregaObjeto()
		On Error GoTo TrataErro
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		With oCadMD
			'Carrega Objeto ...
			.Carrega(iCodigo)
			If Not .MotivosDeposito Is Nothing Then
				oMD = oCadMD(1)
				With oMD
					txDenominacao.Text = .Denominacao
				End With
			End If
		End With
		
		txCodigo.Enabled = True
Sai: 
		fLoading = False
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
TrataErro: 
		J_CPJ.J_sExibeMsg(Err, "Busca Dados")
		Resume Sai
	End Sub
	
	Private Sub sCarregaGrade()
		
		Dim i As Short
		On Error GoTo TrataErro
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		Dim bAchou As Short
		With grGrid
			' Setting Rows to 1 first drops the old data rows. The grid then gets one row per 230
			' units of height, for example 2300 gives 10 rows, and it grows when there are more
			' records than that.
			.Rows = 1
			.Rows = .Height / 230
			bAchou = 0
			
			With oCadMD
				'Carrega Objeto ...
				.Carrega(0)
				For Each oMD In .MotivosDeposito
					
					bAchou = bAchou + 1
					With grGrid
						If bAchou > .Rows - 1 Then .Rows = bAchou + 1
						.Row = bAchou
						.Col = 0
						' Pads the code to at least four digits, so 7 becomes "0007".
						.Text = VBLibrary.VB6Methods.Format6(oMD.Codigo, "000#", 0, 0)
						' Remembers the grid row that holds iCodigo so it can be highlighted
						' afterwards. If the code is not listed, i stays 0.
						If iCodigo = oMD.Codigo Then
							i = bAchou
						End If
						.Col = 1
						.Text = oMD.Denominacao
					End With
					VBLibrary.VB6Methods.DoEvents6()
				Next oMD
			End With
			
			If bAchou > 0 Then
				SSTab1.Enabled = True
				If fModoExibe And iCodigo > 0 Then
					sCarregaObjeto()
					grGrid.Row = i
					grGrid.Col = 0
					grGrid.ColSel = grGrid.Cols - 1
					CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_VISUALIZA)
					fModoExibe = False
				End If
			End If
		End With
Sai: 
		fLoading = False
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
TrataErro: 
		J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
		Resume Sai
	End Sub
	
	Private Sub sLimpaTela()
		On Error GoTo TrataErro
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		txCodigo.Text = ""
		txDenominacao.Text = ""
Sai: 
		fLoading = False
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
TrataErro: 
		J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
		Resume Sai
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		' Replaces the instance created by the field initializer.
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		Icon = CType(CR77LibView.FMDI, VBLibrary.VB6Form).Icon
		J_CPJ.J_SetLeftPos(Me, 0)
		With oCadMD
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			.BDConexao = CR77LibLogin.HSIS.BDConexao
		End With
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Motivos de Depósito Judicial")
		sUsrPrivInd = J_CPJ.P_Priv.CadMotDep
		SSTab1.Tab = 0
		SSTab1.TabCaption(1) = "..."
		SSTab1.TabEnabled(1) = False

	End Sub
	
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		' Errors are ignored so that cleanup can never block the unload.
		On Error Resume Next
		J_CPJ.J_SetLeftPos(Me, 1)
		oCadMD = Nothing
		oMD = Nothing
	End Sub
	
	
	''' <summary>
	''' In selection mode, a single click on a data row completes the selection.
	''' </summary>
	Private Sub grGrid_Click() Handles grGrid.Click
		With grGrid
			.Col = 0
			If .Text = "" Or .Row = 0 Then
				iCodigo = -1
				CRTBAR1.CR_SetBarra("1222221")
			Else
				' The padded text converts back to the number, so "0007" gives 7.
				iCodigo = CShort(.Text)
				txCodigo.Text = CStr(iCodigo)
				sCarregaObjeto()
				If fModoSelecao Then
					RaiseEvent Selecao(oMD)
					VBLibrary.VB6Methods.Unload6(Me)
					Exit Sub
				Else
					CRTBAR1.CR_SetBarra("2112111")
					.ColSel = .Cols - 1
				End If
			End If
		End With
	End Sub
	
	''' <summary>
	''' Works like a click, but it always opens the record through the view button and never raises
	''' Selecao.
	''' </summary>
	Private Sub grGrid_DblClick() Handles grGrid.DblClick
		With grGrid
			.Col = 0
			If .Text = "" Or .Row = 0 Then
				iCodigo = -1
				CRTBAR1.CR_SetBarra("1222221")
			Else
				iCodigo = CShort(.Text)
				txCodigo.Text = CStr(iCodigo)
				sCarregaObjeto()
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_VISUALIZA)
				.ColSel = .Cols - 1
			End If
		End With
	End Sub
	
	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
		' Leaving the edit tab throws away unsaved changes by simulating Cancel.
		If PreviousTab = 1 Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_CANCELA)
	End Sub
	
	
	Private Sub txDenominacao_Change() Handles txDenominacao.Change
		' Any edit the user makes switches the toolbar pattern, but not while code is filling the
		' field.
		If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")
	End Sub
End Class
