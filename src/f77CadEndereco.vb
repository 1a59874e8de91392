' An address register screen. It lists every stored address by code and street in a grid and shows
' one record on a second tab. From there the user can edit it, add one under the next code, delete
' one that no law office references, or print. In selection mode the chosen address goes back to
' the caller through Selecao. Exibe sets the mode and starting code, then sCarregaGrade fills the
' grid, and a grid click fills the text boxes through sCarregaObjeto. Save and Delete end by
' simulating a Cancela click, which returns to tab 0 and reloads the grid. fLoading is raised
' while code fills the boxes, so their Change handlers leave the toolbar alone.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class f77CadEndereco
	Inherits VBLibrary.VB6Form
	''' <summary>
	''' Register object: Carrega(0) loads every address into Enderecos, Carrega(code) loads one, and
	''' oCadEnd(1) returns the first loaded item.
	''' </summary>
	Private oCadEnd As New o77CadEndereco
	''' <summary>
	''' Current address. It is also the For Each variable in sCarregaGrade, so after a grid reload
	''' it holds the last row listed.
	''' </summary>
	Private oEnd As New o77Endereco
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	Private oAudit As New CRAudit80.CRTrilhaAuditoria
	''' <summary>
	''' Privilege index, set in Form_Load and checked before edit, include, delete, save and print.
	''' </summary>
	Private sUsrPrivInd As String = ""
	Private fLoading As Boolean
	''' <summary>
	''' Chooses Inclui or Edita in SALVA and the audit text; CANCELA resets it.
	''' </summary>
	Private fInclusao As Boolean
	''' <summary>
	''' One-shot flag: the first grid load that finds rows opens iCodigo for editing, then clears
	''' it.
	''' </summary>
	Private fModoExibe As Boolean
	Private fModoSelecao As Boolean
	''' <summary>
	''' Code of the record in focus; -1 after a click on an empty grid row.
	''' </summary>
	Private iCodigo As Short
	
	
	Public Event Selecao(ByVal Endereco As o77Endereco)
	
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
		CRTBAR1.CR_MostraTitulo(Mostra)
		
	End Sub
	
	''' <summary>
	''' ModoSelecao sets both the selection flag and the one-shot display flag, so a selection call
	''' with pCodigo &gt; 0 opens that record straight into editing.
	''' </summary>
	Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
		With Me
			VBLibrary.VB6Methods.Load6(Me)
			With CRTBAR1
				.CR_PermiteSelecao = ModoSelecao
				.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
				.CR_SetBarra("1222221")
			End With
			fModoSelecao = ModoSelecao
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
				' Column 1 takes the grid width less 1265; a 5000-wide grid gives it 3735.
				.ColWidth(1) = (.Width - 1265)
				.Text = "Denominação"
			End With
			sCarregaGrade()
			.Show()
		End With
	End Sub
	
	''' <summary>
	''' The picked state comes back through PL1_Change into txEstado.
	''' </summary>
	Private Sub cmdPLst_Click() Handles cmdPLst.Click
		With PL1
			.Tipo = CRPLst80.crEnumTipoPickList.crPLstGenerico
			.Titulo = "Unidades da Federação"
			.Sql = "ESTADO"
			.Ativa()
		End With
		
	End Sub
	
	''' <summary>
	''' Dispatches on the toolbar button key. Any error shows a message and goes through Trata_Sai,
	''' which restores the mouse pointer.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error GoTo Trata_Erro
		
		Dim sMsg As String
		
		
		sMsg = ""
		
		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
				
			Case "SELECT"
				' Passes whatever oEnd currently holds: the record last loaded by a click, or else
				' the last grid row.
				RaiseEvent Selecao(oEnd)
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
				
			Case "EDITA"
				' Loads nothing: the boxes already hold what the last grid click loaded.
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlterar, 0) Then Exit Sub
				fInclusao = False
				SSTab1.Tab = 1
				SSTab1.TabCaption(1) = "Edição"
				SSTab1.TabEnabled(1) = True
				CRTBAR1.CR_SetBarra("2112111")
				
			Case "INCLUI"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlterar, 0) Then Exit Sub
				sLimpaTela()
				fInclusao = True
				' Proximo supplies the suggested code, but txCodigo stays enabled, so SALVA saves
				' whatever code is typed.
				iCodigo = oCadEnd.Proximo()
				txCodigo.Text = CStr(iCodigo)
				CRTBAR1.CR_SetBarra("2222121")
				SSTab1.Enabled = True
				SSTab1.Tab = 1
				SSTab1.TabEnabled(1) = True
				SSTab1.TabCaption(1) = "Inclusão"
				txCodigo.Enabled = True
				txCodigo.SetFocus()
				
			Case "EXCLUI"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExcluir, 0) Then Exit Sub
				sMsg = "SELECT CodEscritorio FROM CPJ_ESCR_ADVOCACIA"
				' A code of "12" gives "... WHERE CodEndereco=12"; a non-numeric text gives 0.
				sMsg = sMsg & " WHERE CodEndereco=" & CStr(Val(txCodigo.Text))
				' An address used by any law office is never deleted. All three branches end with
				' the same Cancela click.
				If oModObj.CR_fNaoPodeExcluir(sMsg, "Cadastro de Escritórios de Advocacia") Then
					CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
				ElseIf oErr.CR_Msg(12, 292, "Confirmação") <> 6 Then 
					CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
				Else
					oEnd.Codigo = txCodigo.Text
					oCadEnd.Exclui((oEnd))
					oAudit.CR_Registra("Cad. Endereços./Exclui/Código: " & CStr(iCodigo))
					CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
				End If
				
			Case "SALVA"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlterar, 0) Then Exit Sub
				' The code must be numeric and above 0. MaxLength 4 keeps it within Short range,
				' at most 9999.
				If Not VBLibrary.VB6Methods.IsNumeric6(txCodigo.Text) Or Val(txCodigo.Text) <= 0 Then
					oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
					txCodigo.SetFocus()
					Exit Sub
				Else
					' Option Strict Off lets the text convert to Short implicitly.
					iCodigo = txCodigo.Text
				End If
				If Trim(txLogradouro.Text) = "" Then
					VBLibrary.VB6Methods.MsgBox6("Falta nome do logradouro!", MsgBoxStyle.Critical, "Crítica")
					txLogradouro.SetFocus()
					Exit Sub
				End If
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
				With oEnd
					.Codigo = txCodigo.Text
					.Logradouro = txLogradouro.Text
					.Numero = txNumero.Text
					.Complemento = txComplemento.Text
					.Bairro = txBairro.Text
					.Municipio = txMunicipio.Text
					.Estado = txEstado.Text
					.CEP = CRLib80.CRBiblioteca.GetTextBoxValue(txCEP)
					' Val turns an empty DDD into 0.
					.DDD = Val(txDDD.Text)
					.TelFixos = txTelefones.Text
					.TelCelulares = txCelulares.Text
					.Fax = txFax.Text
				End With
				If fInclusao Then
					oCadEnd.Inclui((oEnd))
				Else
					oCadEnd.Edita((oEnd))
				End If
				' An insert of code 15 logs "Cad. Endereços/Inclui/Código: 15".
				oAudit.CR_Registra("Cad. Endereços/" & (If(fInclusao, "Inclui/", "Edita/")) & "Código: " & CStr(iCodigo))
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
				
			' Returns to the list and reloads the grid, which also replaces oEnd.
			Case "CANCELA"
				CRTBAR1.CR_SetBarra("1222221")
				SSTab1.Tab = 0
				SSTab1.TabCaption(1) = "..."
				SSTab1.TabEnabled(1) = False
				fInclusao = False
				sCarregaGrade()
				VBLibrary.VB6Methods.DoEvents6()
				
			Case "IMPRIME"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprimir, 0) Then Exit Sub
				Report1.LogOnServer((CR_oRegConexao.FonteDados), (CR_oRegConexao.UserID), (CR_oRegConexao.UserPWD))
				Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
				Report1.ReportFileName = CR_f76MontaNomeExterno("cpjenderecos", False, 0)
				' When a code is shown the report is filtered by iCodigo, not by the box text;
				' otherwise it prints every address.
				If txCodigo.Text <> "" Then
					Report1.SelectionFormula = "{CPJ_ENDERECO.Codigo} = " & CStr(iCodigo)
				Else
					Report1.SelectionFormula = ""
				End If
				If Not Report1.Action(1) Then
					oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
				End If
				VBLibrary.VB6Methods.DoEvents6()
		End Select
		
Trata_Sai: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
Trata_Erro: 
		J_CPJ.J_sExibeMsg(Err, "Operação")
		Resume Trata_Sai
		Resume
	End Sub
	
	''' <summary>
	''' Loads the single record for iCodigo and copies its first item into the boxes. When Enderecos
	''' is Nothing the boxes keep their values. fLoading is reset on both normal and error exit.
	''' </summary>
	Private Sub sCarregaObjeto()
		On Error GoTo Trata_Erro
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		With oCadEnd
			.Carrega((iCodigo))
			If Not .Enderecos Is Nothing Then
				oEnd = oCadEnd(1)
				With oEnd
					txCodigo.Text = CStr(.Codigo)
					txLogradouro.Text = .Logradouro
					txNumero.Text = .Numero
					txComplemento.Text = .Complemento
					txBairro.Text = .Bairro
					txMunicipio.Text = .Municipio
					txEstado.Text = .Estado
					txCEP.Text = .CEP
					txDDD.Text = CStr(.DDD)
					txTelefones.Text = .TelFixos
					txCelulares.Text = .TelCelulares
					txFax.Text = .Fax
				End With
			End If
		End With
		' The code of an existing record cannot be changed.
		txCodigo.Enabled = False
Trata_Sai: 
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
Trata_Erro: 
		J_CPJ.J_sExibeMsg(Err, "Busca Dados")
		Resume Trata_Sai
	End Sub
	
	''' <summary>
	''' Rebuilds the grid from all addresses, padding with empty rows to fill its height. It
	''' remembers the row whose code matches iCodigo.
	''' </summary>
	Private Sub sCarregaGrade()
		Dim iLinha As Short
		Dim iLinha_DestaPasta As Short
		On Error GoTo Trata_Erro
		''Troca o curso para uma Areopulo de Ampulheta
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		With grGrid
			.Rows = 1
			''Define Qtd de Registros que Cabem no Grid
			.Rows = .Height / 230
			iLinha = 0
			With oCadEnd
				.Carrega((0))
				For	Each oEnd In .Enderecos
					iLinha = iLinha + 1
					With grGrid
						' More records than visible rows grow the grid one row at a time.
						If iLinha > .Rows - 1 Then
							.Rows = iLinha + 1
							
						End If
						.Row = iLinha
						.Col = 0
						' Pads the code to four digits: 7 shows as "0007".
						.Text = VBLibrary.VB6Methods.Format6(oEnd.Codigo, "000#", 0, 0)
						If iCodigo = oEnd.Codigo Then iLinha_DestaPasta = iLinha
						.Col = 1
						.Text = oEnd.Logradouro
					End With
					VBLibrary.VB6Methods.DoEvents6()
				Next oEnd
			End With
			If iLinha > 0 Then
				Me.SSTab1.Enabled = True
				' Opens the requested record and simulates Edita, as Exibe's display mode asks.
				If fModoExibe And iCodigo > 0 Then
					sCarregaObjeto()
					Me.grGrid.Row = iLinha_DestaPasta
					Me.grGrid.Col = 0
					Me.grGrid.ColSel = Me.grGrid.Cols - 1
					CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
				End If
				' Cleared only when at least one row was listed.
				fModoExibe = False
			End If
		End With
Trata_Sai: 
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
Trata_Erro: 
		J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
		Resume Trata_Sai
		
	End Sub
	
	''' <summary>
	''' Blanks every box under fLoading, so clearing does not switch the toolbar to the edited
	''' state.
	''' </summary>
	Private Sub sLimpaTela()
		On Error GoTo Trata_Erro
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		With Me
			txCodigo.Text = ""
			txLogradouro.Text = ""
			txNumero.Text = ""
			txComplemento.Text = ""
			txBairro.Text = ""
			txMunicipio.Text = ""
			txEstado.Text = ""
			txCEP.Text = ""
			txDDD.Text = ""
			txTelefones.Text = ""
			txCelulares.Text = ""
			txFax.Text = ""
		End With
		
Trata_Sai: 
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
Trata_Erro: 
		J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
		Resume Trata_Sai
		
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		''--- NAO RETIRAR ESTA LINHA---
		setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		
		On Error GoTo Trata_Erro
		''Carrega Configurações Iniciais
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR_s77SetRPreviewDim(Report1, "Cadastro de Endereços")
		J_SetLeftPos(Me, 0)
		SSTab1.Tab = 0
		SSTab1.TabCaption(1) = "..."
		SSTab1.TabEnabled(1) = False
		sUsrPrivInd = P_Priv.CadEnder
		
		''Instancia Lookup
		With PL1
			.DBClasse = CR77LibLogin.HSIS.BDClasse
			.DBConexao = CR77LibLogin.HSIS.BDConexao
		End With
		With oCadEnd
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			.BDConexao = CR77LibLogin.HSIS.BDConexao
		End With
Trata_Sai: 
		Exit Sub
Trata_Erro: 
		
		J_CPJ.J_sExibeMsg(Err, "Inicialização")
		Resume Trata_Sai
		
	End Sub
	
	''' <summary>
	''' Errors are ignored here so the form always closes.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		'' Descarrega Tela
		On Error Resume Next
		With Me
			J_SetLeftPos(Me, 1)
		End With
		oCadEnd = Nothing
		oEnd = Nothing
		
	End Sub
	
	''' <summary>
	''' Reads the code from column 0 of the clicked row; CShort("0007") gives 7. Padding rows are
	''' empty and reset the toolbar. In selection mode the loaded address is returned and the form
	''' closes at once.
	''' </summary>
	Private Sub grGrid_Click() Handles grGrid.Click
		With grGrid
			.Col = 0
			If .Text = "" Then
				iCodigo = -1
				CRTBAR1.CR_SetBarra("1222221")
				Exit Sub
			End If
			iCodigo = CShort(.Text)
			txCodigo.Text = CStr(iCodigo)
			sCarregaObjeto()
			If fModoSelecao Then
				RaiseEvent Selecao(oEnd)
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
				
			Else
				CRTBAR1.CR_SetBarra("2112111")
				.ColSel = .Cols - 1
			End If
		End With
	End Sub
	
	''' <summary>
	''' Calls no load itself; the Edita click shows whatever the boxes hold.
	''' </summary>
	Private Sub grGrid_DblClick() Handles grGrid.DblClick
		''AcTropa grCodigo de acordo com a grade
		With grGrid
			.Col = 0
			If .Text = "" Then
				iCodigo = -1
				CRTBAR1.CR_SetBarra("1222221")
				Exit Sub
			End If
			iCodigo = CShort(.Text)
			txCodigo.Text = CStr(iCodigo)
			CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
			.ColSel = .Cols - 1
		End With
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		''Picklist
		oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Writing txEstado fires its Change handler, so a pick switches the toolbar like a typed edit.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		''Picklist
		If Status Then
			With txEstado
				.Text = CStr(PL1.Retorno1)
			End With
		End If
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' PreviousTab is the tab being left.
	''' </summary>
	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
		If PreviousTab = 1 Then
			' Leaving the edit tab acts as a Cancela click.
			CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
		End If
	End Sub
	
	''' <summary>
	''' Every data box except txCodigo has this same handler: a user edit switches the toolbar to
	''' the unsaved pattern, while code-driven fills are skipped under fLoading.
	''' </summary>
	Private Sub txBairro_Change() Handles txBairro.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	Private Sub txCelulares_Change() Handles txCelulares.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	Private Sub txCEP_Change() Handles txCEP.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	''' <summary>
	''' Enter (key 13) looks up the street by the typed street name and CEP. On success it
	''' overwrites street, district, city and state from I_LogrCep, each firing its Change handler.
	''' </summary>
	Private Sub txCEP_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short) Handles txCEP.KeyDown
		If KeyCode = 13 Then
			If CR_f77BuscaLogradouro(txLogradouro.Text, CRLib80.CRBiblioteca.GetTextBoxValue(txCEP), I_LogrCep) Then
				With txLogradouro
					txLogradouro.Text = I_LogrCep.NoLogr
					txBairro.Text = I_LogrCep.Bairro
					txMunicipio.Text = I_LogrCep.Cidade
					txEstado.Text = I_LogrCep.UnidFed
				End With
			End If
		End If
	End Sub
	
	Private Sub txComplemento_Change() Handles txComplemento.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	Private Sub txDDD_Change() Handles txDDD.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	Private Sub txEstado_Change() Handles txEstado.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	Private Sub txFax_Change() Handles txFax.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	Private Sub txLogradouro_Change() Handles txLogradouro.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	Private Sub txMunicipio_Change() Handles txMunicipio.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	Private Sub txNumero_Change() Handles txNumero.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
	
	Private Sub txTelefones_Change() Handles txTelefones.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221122")
		End If
	End Sub
End Class
