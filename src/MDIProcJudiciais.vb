' Main MDI window of the judicial-process module. On load it starts the session, checks for
' updates, loads the user's companies and the module options, and then shows itself. Picking an
' entry in cbEmpresa fills the shared HSIS company fields, saves the choice to the registry,
' enables the menus according to access, and offers lists of upcoming deadlines and hearings. A
' timer watches system idle time and time-of-day restrictions: it locks the module by disabling
' menus, the toolbar and other forms, and unlocks it once a flexible internal login returns a
' user. fModuloBloqueado and fErroCargaMDI are shared by the lock paths, the load and QueryUnload,
' and decide whether closing is refused, confirmed or allowed directly.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VBRUN
Imports VisualBasic6_Support

Partial Friend Class MDIProcJudiciais
	Inherits VB6MdiForm

	''' <summary>
	''' Set True only by the manual lock in mnuArqOpc_Click, and cleared on load and on both unlock
	''' paths. While it is True, QueryUnload refuses to close.
	''' </summary>
	Dim fModuloBloqueado As Boolean
	''' <summary>
	''' Set when the load reaches SaiErro, so that QueryUnload skips the closing confirmation and
	''' the form unloads directly.
	''' </summary>
	Dim fErroCargaMDI As Boolean

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		mnuArqOpc = New VB6ControlArray(Of VB6Menu)(New VB6Menu() {mnuArqOpc_000, mnuArqOpc_002, mnuArqOpc_003, mnuArqOpc_004, mnuArqOpc_006})
		mnuCadOpc = New VB6ControlArray(Of VB6Menu)(New VB6Menu() {mnuCadOpc_000, mnuCadOpc_001, mnuCadOpc_002, mnuCadOpc_003, mnuCadOpc_005, mnuCadOpc_006, mnuCadOpc_007, mnuCadOpc_008, mnuCadOpc_010, mnuCadOpc_011})
		mnuOpcoes = New VB6ControlArray(Of VB6Menu)(New VB6Menu() {mnuOpcoes_000})
		mnuRelOpc = New VB6ControlArray(Of VB6Menu)(New VB6Menu() {mnuRelOpc_000, mnuRelOpc_001, mnuRelOpc_002, mnuRelOpc_003, mnuRelOpc_004, mnuRelOpc_005, mnuRelOpc_006, mnuRelOpc_007, mnuRelOpc_009})
		mnuCustomOpc = New VB6ControlArray(Of VB6Menu)(New VB6Menu() {mnuCustomOpc_000})
		mnuAjuOpc = New VB6ControlArray(Of VB6Menu)(New VB6Menu() {mnuAjuOpc_000, mnuAjuOpc_002})
		MyBase.ObjectIsInitializing = False
	End Sub

	''' <summary>
	''' Runs the whole company start-up sequence. Every step after the parsing depends on
	''' CR_f77IniciaEmpresa succeeding.
	''' </summary>
	Private Sub cbEmpresa_Click() Handles cbEmpresa.Click
		
		' The panel is cleared first, so it stays empty if the company fails to start.
		stBar.Panels(2).Text = ""
		cbEmpresa.ListIndex = cbEmpresa.SelectedIndex
		' The text is split at the first hyphen only. For "12 - Filial Sul", InStr gives 4,
		' Left(text, 3) trims to "12", and Mid(text, 5) trims to "Filial Sul". A hyphen inside the
		' name stays part of the name.
		HSIS.CodEmpresa = Trim(VB.Left(cbEmpresa.Text, InStr(cbEmpresa.Text, "-") - 1))
		HSIS.NomeEmpresa = Trim(Mid(cbEmpresa.Text, InStr(cbEmpresa.Text, "-") + 1))
		' If this fails, HSIS still holds the new code and name assigned above, and the selection
		' panel stays visible.
		If CR_f77IniciaEmpresa() Then
			stBar.Panels(2).Text = HSIS.CodEmpresa & "-" & HSIS.NomeEmpresa
			' Saves the chosen code under a HKEY_LOCAL_MACHINE\SOFTWARE subkey that includes
			' HSIS.VERSAO, passing "UltimaSelecao" and "Empresa" with it.
			With oRegistry
				.CR_HKEY = crHKEY_LOCAL_MACHINE
				.CR_PermanentKey = "SOFTWARE"
				.CR_SubKey = "Mitadex" & "\" & HSIS.VERSAO
				Call .CR_GravaValor("UltimaSelecao", "Empresa", HSIS.CodEmpresa)
			End With
			' The module object needs the workstation, the company and that company's restriction
			' type from oSegMgr before the deadline checks below call it.
			With oModObj
				.CR_NroWSAtual = HSIS.NroEstacao
				.CR_CodEmpresa = HSIS.CodEmpresa
				.CR_TipoRestricao = oSegMgr.CR_TipoRestricao(HSIS.CodEmpresa)
			End With
			oAudit.CR_aCodEmpresa = HSIS.CodEmpresa
			' Enables everything first (-1 is True), then lets J_fVerificaAcesso switch it all off
			' again when access is denied.
			Call sSetStatus(-1)
			If Not J_fVerificaAcesso() Then Call sSetStatus(0)
			'checa prazos vencendo
			If HSIS.UsrNivel = 0 Then			'Administrador
				' Administrators (UsrNivel 0) always get this check. Mode 1 returns 1 when
				' deadlines fall within DiasVencimentoPrazos. Mode 2 is called only when the user
				' answers Yes.
				If oModObj.CR_fVerifVctoPrazos(HSIS.CodEmpresa, J_Opcoes.DiasVencimentoPrazos, 1) = 1 Then
					If MsgBox6("Há prazos de processos vencendo dentro de " & J_Opcoes.DiasVencimentoPrazos & " dias! " & "Você deseja verificar a lista agora? A lista poderá ser verificada mais tarde através da rotina de controle de vencimentos.", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Aviso") = MsgBoxResult.Yes Then
						Call oModObj.CR_fVerifVctoPrazos(HSIS.CodEmpresa, J_Opcoes.DiasVencimentoPrazos, 2)
					End If
				End If
			Else
				' Non-administrators get the same check only when P_Priv.Processo is set and they
				' hold the insert or change privilege on it.
				If Trim(P_Priv.Processo) <> "" And (CR_f76ChecaUsrPriv(P_Priv.Processo, crPrivInclusao, 1) Or CR_f76ChecaUsrPriv(P_Priv.Processo, crPrivAlteracao, 1)) Then
					If oModObj.CR_fVerifVctoPrazos(HSIS.CodEmpresa, J_Opcoes.DiasVencimentoPrazos, 1) = 1 Then
						If MsgBox6("Há prazos de processos vencendo dentro de " & J_Opcoes.DiasVencimentoPrazos & " dias! " & "Você deseja verificar a lista agora? A lista poderá ser verificada mais tarde através da rotina de controle de vencimentos.", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Aviso") = MsgBoxResult.Yes Then
							Call oModObj.CR_fVerifVctoPrazos(HSIS.CodEmpresa, J_Opcoes.DiasVencimentoPrazos, 2)
						End If
					End If
				End If
			End If
			
			'checa audiencias vencendo
			If HSIS.UsrNivel = 0 Then			'Administrador
				' The hearing check uses the same gating as the deadline check. The e-mail step
				' below runs only when hearings are found.
				If oModObj.CR_fVerifVctoAudiencias(HSIS.CodEmpresa, J_Opcoes.DiasVencimentoAudiencias, 1) = 1 Then
					If MsgBox6("Há audiências vencendo dentro de " & J_Opcoes.DiasVencimentoAudiencias & " dias! " & "Você deseja verificar a lista agora? A lista poderá ser verificada mais tarde através da rotina de controle de vencimentos.", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Aviso") = MsgBoxResult.Yes Then
						Call oModObj.CR_fVerifVctoAudiencias(HSIS.CodEmpresa, J_Opcoes.DiasVencimentoAudiencias, 2)
					End If
					
					' Processes pending window messages after the dialog, before the e-mail step
					' starts.
					DoEvents6()
					' The e-mail is sent only when the first address field is non-empty and
					' contains "@". Otherwise a configuration error is shown, and an empty field
					' skips the step silently.
					If J_Opcoes.EmailPrepostoAudiencias <> "" Then
						If InStr(J_Opcoes.EmailPrepostoAudiencias, "@") Then
							' The four address fields are joined with no separator added.
							' EmailAudiencias and DiasPrazoAud are filled just before the send
							' call, whose own arguments carry no address or day count.
							EmailAudiencias = J_Opcoes.EmailPrepostoAudiencias & J_Opcoes.EmailPrepostoAudiencias02 & J_Opcoes.EmailPrepostoAudiencias03 & J_Opcoes.EmailPrepostoAudiencias04
							DiasPrazoAud = J_Opcoes.DiasVencimentoAudiencias
							Call CR_s77EnviaEmail(Me, 0, 0, 6, False, "", "")
						Else
							Call MsgBox6("E-mail não está configurado corretamente!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Crítica - Opções do Módulo")
						End If
					End If
				End If
			Else
				If Trim(P_Priv.Processo) <> "" And (CR_f76ChecaUsrPriv(P_Priv.Processo, crPrivInclusao, 1) Or CR_f76ChecaUsrPriv(P_Priv.Processo, crPrivAlteracao, 1)) Then
					If oModObj.CR_fVerifVctoAudiencias(HSIS.CodEmpresa, J_Opcoes.DiasVencimentoAudiencias, 1) = 1 Then
						If MsgBox6("Há audiências vencendo dentro de " & J_Opcoes.DiasVencimentoAudiencias & " dias! " & "Você deseja verificar a lista agora? A lista poderá ser verificada mais tarde através da rotina de controle de vencimentos.", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Aviso") = MsgBoxResult.Yes Then
							Call oModObj.CR_fVerifVctoAudiencias(HSIS.CodEmpresa, J_Opcoes.DiasVencimentoAudiencias, 2)
						End If
						
						DoEvents6()
						If J_Opcoes.EmailPrepostoAudiencias <> "" Then
							If InStr(J_Opcoes.EmailPrepostoAudiencias, "@") Then
								EmailAudiencias = J_Opcoes.EmailPrepostoAudiencias & J_Opcoes.EmailPrepostoAudiencias02 & J_Opcoes.EmailPrepostoAudiencias03 & J_Opcoes.EmailPrepostoAudiencias04
								DiasPrazoAud = J_Opcoes.DiasVencimentoAudiencias
								Call CR_s77EnviaEmail(Me, 0, 0, 6, False, "", "")
							Else
								Call MsgBox6("E-mail não está configurado corretamente!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Crítica - Opções do Módulo")
							End If
						End If
					End If
				End If
			End If
			
			' Runs only after both checks, and the selection panel is hidden last.
			Call fVerificaChaveCripto()
			picSelEmp.Visible = False
		End If
		
	End Sub


	Private Sub cmdFechaPic_Click() Handles cmdFechaPic.Click
		
		picSelEmp.Visible = False
		
	End Sub
	
	''' <summary>
	''' The load order matters: register the MDI, start the session, check for updates, set up help,
	''' load the companies, set up the options manager, then show the form. Failures in the first
	''' steps go to SaiErro, while later failures simply exit.
	''' </summary>
	Private Sub MDIForm_Load() Handles MyBase.Load
		On Error GoTo ErrorHandler
		
		' CR_s76SetMDI receives this form before any other set-up step.
		Call CR_s76SetMDI((Me))
		Me.mnuArqOpc(4).Checked = HSIS.MostraTituloTBar
		
		fErroCargaMDI = False
		
		' Mantem a consistencia entre a Opção de Mostrar Titulos e o
		' Parametro do BD
		HSIS.MostraTituloTBar = HSIS.MostraTituloTBar
		
		Dim nret As Short
		' The previous-instance flag (as Short) and the command line are passed on. On failure,
		' SaiErro unloads the form without showing an error message.
		If Not CR_f77Inicializa(CShort(App6.PrevInstance), Command(), 0) Then
			GoTo SaiErro
		End If
		nret = CR_f77VerificaAtualizacao()
		' Only 0 or 1 from the update check lets the load continue. Any negative value or a value
		' above 1 aborts it.
		If nret < 0 Or nret > 1 Then
			GoTo SaiErro
		End If
		
		Dim Flag As String = ""
		' Module option 9/26 is read into Flag, and "1" hides Toolbar_Button99.
		Call oFAD.CR_fGetOpcaoModulo(9, 26, Flag)
		If Flag.Trim = "1" Then
			Toolbar_Button99.Visible = False
		End If
		
		' default ajuda
		App6.HelpFile = CR_f76SetCaminhoAjuda("CRCpj77.chm")

		setaHelpContextID(Me)
		setaHelpContextID(Me)
		
		' DEU ERRO NA CARGA DAS EMPRESAS
		If Not CR_f76CarregaEmpresasUsuario() Then
			' This exit bypasses SaiErro, so fErroCargaMDI stays False, the form is not unloaded
			' here, and the mouse pointer is not reset.
			Exit Sub
		End If
		
		Call fBuscaChaveClienteNaMitadex()
		' Every "777" in gVersaoLicenca is replaced by "800" before display.
		stBar.Panels(4).Text = "Versão: " & gVersaoLicenca.Replace("777", "800")
		
		' The options manager takes its connection, module, user and audit settings from HSIS
		' before CR_Inicializa. A failed start exits the same way as a failed company load.
		With J_CPJ.oOpcMgr
			.CR_Conexao = HSIS.BDConexao
			.CR_NroModulo = HSIS.NroModulo
			.CR_NomeModulo = CR_vModulo(HSIS.NroModulo).Nome
			.CR_ClasseBD = HSIS.BDClasse
			.CR_UserNivel = HSIS.UsrNivel
			.CR_MostraTitulo = HSIS.MostraTituloTBar
			.CR_NomeComputador = HSIS.NomeEstacao
			.CR_UserID = UCase(HSIS.UsrNome)
			.CR_AuditAtiva = HSIS.GeraTrilha
			If Not .CR_Inicializa() Then
				Exit Sub
			End If
		End With
		
		fModuloBloqueado = False
		
		stBar.Panels(3).Text = "ATIVO"
		' Tag "D" marks the lock entry as being in the unlocked state. mnuArqOpc_Click reads this
		' Tag to choose between locking and unlocking.
		Me.mnuArqOpc(3).Tag = "D"
		
		' carrega customizações!!!!
		nret = CR_f77CarregaCustomizacoes()
		
		Me.MousePointer = MousePointerConstants.vbDefault
		Me.Show()
		' desliga o mousepointer da ampulheta
		Exit Sub
		
' The handler falls through into SaiErro, so a runtime error is both reported and ends in unload.
ErrorHandler: 
		nret = oErr.CR_ExibeErros(Err.Number, Err.Description, crMsgBox, "Carga da MDI", 0)
		
SaiErro:
		fErroCargaMDI = True
		
		Me.MousePointer = MousePointerConstants.vbDefault
		Call Unload6(Me)
		' desliga o mousepointer da ampulheta
		Exit Sub
		
	End Sub
	
	
	''' <summary>
	''' Closing while locked is refused. After a failed load it is allowed without asking. Otherwise
	''' CR_f76ConfirmaEncerramento sets Cancel.
	''' </summary>
	Private Sub MDIForm_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
		
		If fModuloBloqueado Then
			MsgBox6("Desbloqueie o Módulo para encerrar!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Aviso")
			' True stored in the Short Cancel becomes -1, and any non-zero value cancels.
			Cancel = True
		Else
			If Not fErroCargaMDI Then
				Cancel = CR_f76ConfirmaEncerramento()
			End If
		End If
		
	End Sub
	
	
	Private Sub MDIForm_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		' Errors during clean-up, such as from closing the connection, are skipped, so the unload
		' always completes.
		On Error Resume Next
		Me.MousePointer = MousePointerConstants.vbHourglass
		
		' Ao sair limpa arquivos temporários do formulário dinâmico
		' se houver
		Call CR_s77FechaCustomizacoes()
		
		' The connection is closed only after CR_s77FechaCustomizacoes has run.
		HSIS.BDConexao.Close()
		HSIS.BDConexao = Nothing
		
	End Sub
	
	
	Private Sub mnuAjuOpc_Click(ByRef Index As Short)
		
		Dim mIndex As Short
		
		On Error Resume Next
		
		picSelEmp.Visible = False
		
		mIndex = Index
		' Index 0 opens the help file. Index 2 shows the session information modally (Show(1)).
		' Any other index does nothing.
		Select Case mIndex
			
			Case 0
				Call CR_s77ObtemAjuda(App6.HelpFile)
			Case 2
				'infomações da sessão
				f77InfoSessao.Show(1)
				
		End Select
		
	End Sub
	
	
	Private Sub mnuArqOpc_Click(ByRef Index As Short)
		
		Dim lPerfil As CRLgnMgr80.CRPerfil
		Dim MIndex As Short
		
		On Error Resume Next
		
		MIndex = Index
		Select Case MIndex
			
			Case 0
				' Changing the company is refused (error 725) while any child window is open,
				' because the company fields in HSIS would change under it.
				If Not FMDI.ActiveMdiChild Is Nothing Then
					Call oErr.CR_ExibeErros(725, "", crMsgBox, "Seleção", 1)
				Else
					picSelEmp.Visible = True
					' The menus stay disabled until a company is chosen in cbEmpresa_Click.
					sSetStatus(0)
				End If
			Case 2
				If oLogin.CR_TrocaSenha(HSIS.UsrNome) Then
					Call oAudit.CR_Registra("Troca de Senha")
				End If
			Case 3
				' Tag "D" means this click locks the module, and Tag "B" means it unlocks it.
				If FMDI.mnuArqOpc(3).Tag = "D" Then
					If Not FMDI.ActiveMdiChild Is Nothing Then
						Call MsgBox6("Feche todas as telas para bloquear o Módulo!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Seleção")
					Else
						Call sSetStatus(0)
						FMDI.mnuArqOpc(0).Enabled = False
						FMDI.mnuArqOpc(2).Enabled = False
						FMDI.mnuArqOpc(4).Enabled = False
						' The lock entry stays enabled while the others are disabled, because it
						' is the only way to unlock. Its caption and Tag flip to the unlock state.
						FMDI.mnuArqOpc(3).Enabled = True
						FMDI.mnuArqOpc(3).Caption = "&Desbloqueia Módulo..."
						FMDI.mnuArqOpc(3).Tag = "B"
						
						picSelEmp.Visible = False
						
						' Customização
						FMDI.Controls6("Toolbar").Buttons("EMPRESA").Enabled = False
						
						stBar.Panels(3).Text = "BLOQUEADO"
						fModuloBloqueado = True
						
					End If
				Else
					' Unlocking requires CR_LoginInterno to return a profile with a non-empty user
					' ID. A cancelled or failed login leaves everything locked.
					lPerfil = oLogin.CR_LoginInterno(HSIS.UsrNome)
					If Not lPerfil Is Nothing Then
						If lPerfil.CR_UserID <> "" Then
							Call sSetStatus(-1)
							If Not J_fVerificaAcesso() Then Call sSetStatus(0)
							FMDI.mnuArqOpc(3).Caption = "&Bloqueia Módulo..."
							FMDI.mnuArqOpc(3).Tag = "D"
							FMDI.mnuArqOpc(0).Enabled = True
							FMDI.mnuArqOpc(3).Enabled = True
							FMDI.mnuArqOpc(2).Enabled = True
							FMDI.mnuArqOpc(4).Enabled = True
							fModuloBloqueado = False
							stBar.Panels(3).Text = "ATIVO"
						End If
					End If
				End If
			Case 4
				
				' Grava no registro qdo altera mostra titulo toolbar OK
				Me.mnuArqOpc(4).Checked = Not Me.mnuArqOpc(4).Checked
				' Writing the menu state back keeps HSIS.MostraTituloTBar in step with the check
				' mark.
				HSIS.MostraTituloTBar = Me.mnuArqOpc(4).Checked
				
			Case 6
				Unload6(Me)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' pModo -1 enables and 0 disables, with the Short converted to Boolean.
	''' </summary>
	Private Sub sSetStatus(ByVal pModo As Short)
		Dim i As Short
		
		On Error Resume Next
		
		' a ordem não deve ser alterada, a alteração deve ser feita
		' em $VBINC\security.3BA
		Me.mnuArqOpc(2).Enabled = pModo
		Me.mnuArqOpc(3).Enabled = pModo
		Me.mnuArqOpc(5).Enabled = pModo
		Me.mnuCadastros.Enabled = pModo
		Me.mnuProcessos.Enabled = pModo
		Me.mnuCustom.Enabled = pModo
		Me.mnuRelat.Enabled = pModo
		' Toolbar buttons are 1-based. Button 1 is switched back on afterwards, so it stays usable
		' even when everything else is disabled.
		For i = 1 To Toolbar.Buttons.Count
			Toolbar.Buttons(i).Enabled = pModo
		Next 
		Me.Toolbar.Buttons.Item(1).Enabled = True
		
	End Sub
	
	Private Sub mnuCadOpc_Click(ByRef Index As Short)
		
		Dim mIndex As Short
		
		picSelEmp.Visible = False
		
		' The hourglass covers the load of the chosen form. Indexes 4 and 9 match no case and
		' leave only the pointer change.
		Me.MousePointer = MousePointerConstants.vbHourglass
		
		mIndex = Index
		Select Case mIndex
			
			Case 0
				Load6(f77CadAdvogado)
				' Each cadastro form is loaded first and then opened through Exibe with False and
				' zero arguments.
				f77CadAdvogado.Exibe(False, 0, 0)
			Case 1
				Load6(f77CadEscritAdvocacia)
				f77CadEscritAdvocacia.Exibe(False, 0)
			Case 2
				Load6(f77CadEndereco)
				f77CadEndereco.Exibe(False, 0)
			Case 3
				Load6(f77CadJuiz)
				f77CadJuiz.Exibe(False, 0, 0)
			Case 5
				Load6(f77CadMotivoAudiencia)
				f77CadMotivoAudiencia.Exibe(False, 0)
			Case 6
				Load6(f77CadMotivoDeposito)
				f77CadMotivoDeposito.Exibe(False, 0)
			Case 7
				Load6(f77CadTipoFase)
				f77CadTipoFase.Exibe(False, 0)
			Case 8
				Load6(f77CadVara)
				f77CadVara.Exibe(False, 0)
			Case 10
				Load6(f77CadPreposto)
				f77CadPreposto.Exibe(False, 0)
			Case 11
				Load6(f77CadOutorgante)
				f77CadOutorgante.Exibe(False, 0)
		End Select
		
		Me.MousePointer = MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub mnuCustomOpc_Click(ByRef Index As Short)
		
		picSelEmp.Visible = False
		
		' The clicked entry's Tag, together with the module number, tells
		' CR_s77ExecutaCustomizacao which customization to run.
		Call CR_s77ExecutaCustomizacao(HSIS.NroModulo, mnuCustomOpc(Index).Tag)
		
	End Sub
	
	Private Sub mnuProcessos_Click() Handles mnuProcessos.Click
		
		Load6(f77CadProcesso)
		f77CadProcesso.Exibe(False, 0)
		
	End Sub
	
	Private Sub mnuRelOpc_Click(ByRef Index As Short)


        picSelEmp.Visible = False

        Me.MousePointer = MousePointerConstants.vbHourglass

        ' Index 8 has no report, and any index outside the listed cases only toggles the pointer.
        Select Case Index

            Case 0 'relatório de processo por decisão
                f77ResResultProcImp.Show()
            Case 1 'relatório de processos impetrados
                f77ProcImpetrImp.Show()
            Case 2 'relatório de ocorrências judiciais dos processos
                f77ProcOcorrImp.Show()
            Case 3 'relatório de bloqueios de bens e bancários
                f77BloqueioImp.Show()
            Case 4 'relatório de programação de audiências
                f77ProgrAudImp.Show()
            Case 5 'relatório de saída de prazos dos processos
                f77ProcPrazosImp.Show()
            Case 6 'relatório de procuração/preposição
                f77RelProcPrep.Show()
            Case 7 'relatório de depósitos judiciais
                f77ProcDepJud.Show()
            Case 9 'relatórios especiais
                f77Relatorios.Show()
        End Select


        Me.MousePointer = MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Each tick measures system idle time. While the module is unlocked, the tick may lock it for
    ''' inactivity or for a restricted hour. The flexible login below is what unlocks it.
    ''' </summary>
    Private Sub Timer1_Timer() Handles Timer1.Timer

        Dim iTempo As Short
        Dim l As LASTINPUTINFO

        ' GetLastInputInfo requires cbSize to be set to the structure size before the call.
        l.cbSize = Len6(l)

        Call GetLastInputInfo(l)

        ' Idle seconds are rounded and capped at 32767. For example, GetTickCount 125000 and
        ' dwTime 5400 give 119600 ms, which is 119.6 s, rounded to 120.
        iTempo = CShort(Math.Min(CDbl(FormatNumber(((GetTickCount - l.dwTime) / 1000), 0)), Short.MaxValue))

        ' Tratamento de Bloqueio por inatividade
        '====================================================================
        If Not I_ModBloqInatRestAcesso Then

            ' This block runs only while the module is not already locked. I_TempoAnterior records
            ' this tick's idle value.
            I_TempoAnterior = iTempo

            ' Se Estiver Ativado o parametro de restrição por horario
            '-------------------------------------------------------------------------------
            If I_RestricaoHorario = 1 And HSIS.UsrNivel <> crUsrNvlAdmin Then

                ' Verificando se tem alguma processamento em andamento
                ' Se tiver processamento em andamento nao pode bloquear o
                ' o modulo independente se tem restricao ou nao
                If Not oModObj.CR_f77VerificaRestrHorario(HSIS.UsrNome, I_ProcGeracaoAtivo) Then

                    ' For restricted non-administrators, a True result from
                    ' CR_f77VerificaRestrHorario locks at once. Otherwise the inactivity rule
                    ' applies: with I_TempoMaxInatividade 5, the lock comes at 300 idle seconds,
                    ' and 0 turns the idle lock off.
                    If I_TempoMaxInatividade > 0 Then
                        If iTempo >= I_TempoMaxInatividade * 60 Then
                            ' Loga Bloqueio por Inatividade somente se tempo de inatividade maior que zero
                            Call oAudit.CR_Registra("Módulo bloqueado por limite do tempo de inatividade")
                        Else
                            GoTo SaiModLib
                        End If
                    Else
                        GoTo SaiModLib
                    End If
                Else
                    ' Loga registro  de Restricao de acesso por horario
                    Call oAudit.CR_Registra("Módulo bloqueado por entrada em horário restrito")

                End If

            Else
                ' Vericando se entrou tempo de inatividade no modulo
                '-----------------------------------------------------
                If I_TempoMaxInatividade > 0 Then
                    ' The same inactivity rule applies to everyone else. Below the limit, or with
                    ' no limit set, the tick ends at SaiModLib.
                    If iTempo >= I_TempoMaxInatividade * 60 Then
                        ' Loga Bloqueio por Inatividade somente se tempo de inatividade maior que zero
                        Call oAudit.CR_Registra("Módulo bloqueado por limite do tempo de inatividade")
                    Else
                        GoTo SaiModLib
                    End If
                Else
                    GoTo SaiModLib
                End If

            End If


            ' Once locked, the timer keeps checking every second for the unlocking login.
            FMDI.Timer1.Interval = 1000

            ' The flag is set before disabling anything, so later ticks skip this whole lock
            ' block.
            I_ModBloqInatRestAcesso = True

            sSetStatus(0)

            FMDI.mnuArqOpc(0).Enabled = False ' Seleção de Empresa
            FMDI.mnuArqOpc(2).Enabled = False ' Alterar Senha...
            FMDI.mnuArqOpc(3).Enabled = False ' Bloqueia Módulo...
            FMDI.mnuArqOpc(4).Enabled = False ' Mostra titulos Toolbar
            FMDI.mnuArqOpc(6).Enabled = False ' Sair

            picSelEmp.Visible = False

            ' Desabilita Seleção de Empresa na Toolbar
            '-----------------------------------------
            Toolbar.Buttons("EMPRESA").Enabled = False

            stBar.Panels(3).Text = "BLOQUEADO"

            Dim frm As VB6Form
            ' Every other visible form is disabled, leaving only this window usable while locked.
            For Each frm In Forms6
                If frm.Visible And frm.Name <> Me.Name Then
                    frm.Enabled = False
                End If
            Next

        End If

        ' Tratamento branco de perfil1 para perfil 2
        ' (Usuario Bloqueado).
        '------------------------------------------------
        If I_ProcGeracaoAtivo > 0 And iTempo >= I_TempoAnterior Then
            ' While I_ProcGeracaoAtivo > 0, the login below is tried only when idle time has
            ' dropped below I_TempoAnterior. For example, after locking at 300, ticks at 301 and
            ' 302 exit here, and input that resets idle to 0 lets the tick continue. When
            ' I_ProcGeracaoAtivo is 0, this exit never applies.
            GoTo SaiModLib
        End If

        Dim Pfl As CRLgnMgr80.CRPerfil

        ' A profile with a non-empty user ID unlocks the module and can replace the current user.
        ' All HSIS user fields and the audit user ID are refreshed from that profile.
        Pfl = oLogin.CR_LoginInternoFlexivel(HSIS.UsrNome)

        If Not Pfl Is Nothing Then
            If Pfl.CR_UserID <> "" Then

                ' Atualiza variaveis globais com valores do perfil
                HSIS.UsrNivel = Pfl.CR_UserNivel
                HSIS.UsrNome = Pfl.CR_UserID
                HSIS.UsrNomeNivel = Pfl.CR_UserNomeNivel
                HSIS.UsrPrivilegioNivel = Pfl.CR_UserPrivilegioNivel

                oAudit.CR_aUserID = UCase(HSIS.UsrNome)

                Call sSetStatus(-1)

                ' Access is checked again for the possibly new user before the menus come back.
                If Not J_fVerificaAcesso() Then Call sSetStatus(0)

                FMDI.mnuArqOpc(0).Enabled = True ' Seleção de Empresa
                FMDI.mnuArqOpc(3).Enabled = True ' Bloqueia Módulo...
                FMDI.mnuArqOpc(2).Enabled = True ' Alterar Senha...
                FMDI.mnuArqOpc(4).Enabled = True ' Mostra titulos Toolbar
                FMDI.mnuArqOpc(6).Enabled = True ' Sair
                FMDI.mnuArqOpc(3).Caption = "&Bloqueia Módulo..."
                FMDI.mnuArqOpc(3).Tag = "D"
                fModuloBloqueado = False

                stBar.Panels(3).Text = "ATIVO"

                Dim frm As VB6Form
                For Each frm In Forms6
                    ' Every disabled form is re-enabled, not just those disabled by the lock.
                    If Not frm.Enabled Then frm.Enabled = True
                Next

                ' Desliga Bloqueio por Inatividade e tempo anterior recebe tempo atual
                I_ModBloqInatRestAcesso = False
                FMDI.Timer1.Interval = 1000

                ' Resetting I_TempoAnterior to the current idle time makes the next ticks exit
                ' early again while generation is active.
                I_TempoAnterior = iTempo

                Call oAudit.CR_Registra("Módulo desbloqueado")

            End If
        End If

SaiModLib:


    End Sub

    Private Sub Toolbar_ButtonClick(ByVal Button As VB6Button) Handles Toolbar.ButtonClick
		
		' Most keys reuse the menu handlers, so the toolbar follows the same rules, such as the
		' company change being refused while child windows are open.
		Select Case Button.Key
            Case "SAI"
                Call mnuArqOpc_Click(6)
            Case "EMPRESA"
                Call mnuArqOpc_Click(0)
            Case "CALENDAR"
                Me.MousePointer = MousePointerConstants.vbHourglass
                ' The date picked in the calendar is kept in I_dArgRet.
                I_dArgRet = oCalend.CR_GetData("")
                Me.MousePointer = MousePointerConstants.vbDefault
            Case "CALC"
                Me.MousePointer = MousePointerConstants.vbHourglass
                ' The calculator is started only when CR_f76Executando does not report it as
                ' already running.
                If Not CR_f76Executando("Calculadora") Then
                    Shell("calc.exe", AppWinStyle.NormalFocus)
                End If
                Me.MousePointer = MousePointerConstants.vbDefault
            Case "ADVOGADO" 'Advogado
                ' para dar acesso rápido à tela
                Call mnuCadOpc_Click(0)
            Case "ESCRITORIO"
                ' para dar acesso rápido à tela
                Call mnuCadOpc_Click(1)
            Case "PROCESSO" 'Processo
                ' para dar acesso rápido à tela
                Call mnuProcessos_Click()
            Case "AJUDA"
                Call mnuAjuOpc_Click(0)
            Case "GRAVATELA"
                ' Opção de Grava Tela em todas as Telas
                Call sAbreGravador()
                
        End Select

	End Sub

    Private Sub mnuOpcoes_000_Click() Handles mnuOpcoes_000.Click

        On Error Resume Next

        Me.MousePointer = MousePointerConstants.vbHourglass

        With J_CPJ.oOpcMgr
            .CR_MostraTitulo = CR77LibLogin.HSIS.MostraTituloTBar
            ' Whatever CR_Exibe returns, the module options are always reloaded afterwards.
            If .CR_Exibe() Then
            End If
        End With

        Call J_CPJ.J_sCarregaOpcoes()

        Me.MousePointer = MousePointerConstants.vbDefault

    End Sub

    Private Sub MDIProcJudiciais_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        GetPosMonitor()

    End Sub

    ''' <summary>
    ''' Besides recording the screen, a resize reapplies the background image for HSIS.CustomID.
    ''' </summary>
    Private Sub MDIProcJudiciais_Resize() Handles MyBase.Resize
        GetPosMonitor()

        'Seta img de fundo
        CR_s76SetaImgFundo(HSIS.CustomID)
    End Sub

    Private Sub GetPosMonitor()

        ' Check if there are 2 screen and if the location of the form is
        ' in screen 0 mark the form to not be maximized
        If Screen.AllScreens.Count >= 2 Then

            ' The form's horizontal centre is compared with the width of the first screen. For
            ' example, with a 1920-wide first screen, X 1800 and width 600, the centre is 2100, so
            ' FMDINroTela becomes 1.
            If ((Me.Location.X + (Me.Size.Width \ 2)) > Screen.AllScreens.Item(0).Bounds.Width) Then
                FMDINroTela = 1
            Else
                FMDINroTela = 0
            End If

        Else
            ' Mark the form to maximize if reopended
            FMDINroTela = 0
        End If

    End Sub

End Class
