' Maintains the register of law firms: a grid lists the firms, a tabbed editor shows one firm's
' details and its lawyers, and a toolbar drives edit, include, delete, save, cancel, print and
' select. Exibe sets up the toolbar and both grids, then fills the list through sCarregaGrade.
' Clicking a row loads that firm into oEA and the text boxes through sCarregaEscritorio, and
' CRTBAR1_Clicado writes oEA back through oCadEA. The fLoading flag keeps the Change handlers from
' switching the toolbar while code fills the fields. In selection mode the form raises Selecao
' with the chosen firm and then unloads itself.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class f77CadEscritAdvocacia
	Inherits VBLibrary.VB6Form
	
    ''' <summary>
    ''' Raised in two places, the SELECT toolbar button and a grid click in selection mode, and in
    ''' both cases the form unloads itself right after.
    ''' </summary>
    Event Selecao(ByVal Escritorio As o77EscritAdvocacia)
	
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Address picker declared WithEvents so its Selecao event reaches fCadCE_Selecao; reassigning
    ''' the field moves the handler to the new instance.
    ''' </summary>
    WithEvents fCadCE As f77CadEndereco
    Dim oCadEA As New o77CadEscritAdvocacia
    Dim oEA As New o77EscritAdvocacia
    Dim oAudit As New CRAudit80.CRTrilhaAuditoria
	
	''' <summary>
	''' Code of the current firm; it is -1 after a blank grid row is clicked and comes from
	''' ProximoCodigo when a new firm is started.
	''' </summary>
	Dim iCodEscritorio As Short
	
    ''' <summary>
    ''' Filled in Form_Load and passed to every privilege check in CRTBAR1_Clicado.
    ''' </summary>
    Dim sUsrPrivInd As String = ""
	''' <summary>
	''' True while code fills or clears fields, so the Change handlers leave the toolbar alone.
	''' </summary>
	Dim fLoading As Boolean
	''' <summary>
	''' Chooses between Inclui and Edita on save and picks the audit text.
	''' </summary>
	Dim fInclusao As Boolean
	''' <summary>
	''' One-shot flag: only the first grid load uses it to open pCodigo for editing, and then it is
	''' cleared.
	''' </summary>
	Dim fModoExibe As Boolean
    Dim fModoSelecao As Boolean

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
	''' Form_Load is where oCadEA gets its database class and connection, so the form must be loaded
	''' before sCarregaGrade calls Carrega.
	''' </summary>
	Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
		
		VBLibrary.VB6Methods.Load6(Me)
		
        CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
		CRTBAR1.CR_ModeloNovo = True
		CRTBAR1.CR_PermiteSelecao = ModoSelecao
        fModoSelecao = ModoSelecao
		
		CRTBAR1.CR_SetBarra("1222221")
		
        fModoExibe = ModoSelecao
		iCodEscritorio = pCodigo
        With grEscritAdvocacia
            .Cols = 2
            .Row = 0

            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."

            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            ' The code column takes a fixed 950 and the name column gets the rest less 1265; a
            ' grid width of 5000 gives a name column of 3735.
            .ColWidth(1) = .Width - 1265
            .Text = "Nome de Fantasia"
        End With

        With grAdvogados
            .Cols = 2
            .Row = 0

            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."

            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(1) = .Width - 1265
            .Text = "Nome do Advogado"
        End With
		
        Call sCarregaGrade()
		
		Me.Show(0, Nothing)
		
	End Sub
	
    Private Sub cmdEndereco_Click() Handles cmdEndereco.Click
        ' Any earlier picker is unloaded before a new one is shown in selection mode, so only one
        ' instance is wired to fCadCE_Selecao.
        VBLibrary.VB6Methods.Unload6(fCadCE)
        fCadCE = New f77CadEndereco
        fCadCE.Exibe(True, 0)
    End Sub
	
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Any runtime error in a branch shows a message and resumes at EventExitSub, which
        ' restores the default mouse pointer.
        On Error GoTo ErrorHandler
        Dim sSQL As String
        Select Case Button.Key

            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"

                RaiseEvent Selecao(oEA)

                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"

                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlteracao, 0) Then
                    Exit Sub
                End If

                fInclusao = False

                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                SSTab1.TabEnabled(2) = True
                CRTBAR1.CR_SetBarra("2112111")
                GoTo EventExitSub

            Case "INCLUI"

                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlteracao, 0) Then
                    Exit Sub
                End If

                Call sLimpaTela()

                fInclusao = True

                ' The proposed code is only a default: SALVA reads txCodigo again, so the user may
                ' replace it.
                iCodEscritorio = oCadEA.ProximoCodigo()
                txCodigo.Text = CStr(iCodEscritorio)

                CRTBAR1.CR_SetBarra("2222121")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
                txCodigo.Enabled = True
                txCodigo.SetFocus()
                GoTo EventExitSub

            Case "EXCLUI"

                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclusao, 0) Then
                    Exit Sub
                End If

                ' Deletion is refused while any lawyer row still points to this firm's code.
                sSQL = "SELECT Codigo FROM CPJ_ADVOGADO"
                sSQL = sSQL & " WHERE CodEscritorio=" & CStr(iCodEscritorio)

                If CR77Lib.oModObj.CR_fNaoPodeExcluir(sSQL, "Cadastro de Advogados") Then

                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtBotCancela)

                    GoTo EventExitSub
                End If

                If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then

                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtBotCancela)
                    GoTo EventExitSub
                End If

                ' After deletion, pressing Cancel returns to the list tab and reloads the grid, so
                ' the deleted firm disappears.
                oEA.CodEscritorio = iCodEscritorio

                oCadEA.Exclui(iCodEscritorio)

                oAudit.CR_Registra("Cad. Escr. Adv/Exclui/Código: " & CStr(iCodEscritorio))

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtBotCancela)
                GoTo EventExitSub

            Case "SALVA"

                'Checa permissão para alterar
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlteracao, 0) Then
                    Exit Sub
                End If

                'Validar Escritório
                If Not VBLibrary.VB6Methods.IsNumeric6(txCodigo.Text) Or Val(txCodigo.Text) <= 0 Then
                    CR77Lib.oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txCodigo.SetFocus()
                    Exit Sub
                End If
                ' Only an inclusion takes its code from the text box; an edit keeps the code of
                ' the row that was loaded.
                If fInclusao Then iCodEscritorio = CShort(txCodigo.Text)

                ' A blank or non-numeric address code is stored as 0, which fBuscaEndereco treats
                ' as no address.
                If Not VBLibrary.VB6Methods.IsNumeric6(txCodEndereco.Text) Then
                    txCodEndereco.Text = CStr(0)
                End If

                'Preenche o objeto
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                With oEA
                    .CodEscritorio = iCodEscritorio
                    .NomeFantasia = txNomeFantasia.Text
                    .RazaoSocial = txRazaoSocial.Text
                    .CNPJ = txeCNPJ.Text
                    .OAB = txOAB.Text
                    .Email = txEmail.Text
                    .WebSite = txWebsite.Text
                    .CodEndereco = CShort(txCodEndereco.Text)
                End With

                If fInclusao Then
                    oCadEA.Inclui(oEA)
                Else
                    oCadEA.Edita(oEA)
                End If

                ' The audit text records the operation and code, for example "Cad. Escr.
                ' Adv/Inclui/Código: 12" for a new firm 12.
                oAudit.CR_Registra("Cad. Escr. Adv/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & CStr(iCodEscritorio))

                ' Pressing Cancel after saving resets the tabs and reloads the list with the saved
                ' data.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtBotCancela)
                GoTo EventExitSub

            Case "CANCELA"

                ' This case has no jump, but it falls through to EventExitSub after End Select, so
                ' the pointer is still reset.
                CRTBAR1.CR_SetBarra("1222221")

                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                SSTab1.TabEnabled(2) = False

                fInclusao = False
                Call sCarregaGrade()

            Case "IMPRIME"

                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprime, 0) Then
                    Exit Sub
                End If

                Call Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                Call Report1.SetFormula("NomEmpr= " & Chr(39) & CR77LibLogin.HSIS.NomeEmpresa & Chr(39), 0)
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("cpjescritorios", False, 0)
                ' With a code shown, the report is limited to that firm; an empty selection
                ' formula prints all of them.
                If txCodigo.Text <> "" Then
                    Report1.SelectionFormula = "{CPJ_ESCR_ADVOCACIA.CodEscritorio} = " & CStr(iCodEscritorio)
                Else
                    Report1.SelectionFormula = ""
                End If

                If Not Report1.Action(1) Then
                    CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If

                VBLibrary.VB6Methods.DoEvents6()

        End Select

EventExitSub:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ErrorHandler:
        Call J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume EventExitSub
        Resume

    End Sub

	
    ''' <summary>
    ''' Setting txCodEndereco here fires its Change handler with fLoading off, so picking an address
    ''' puts the toolbar into its edited state.
    ''' </summary>
    Private Sub fCadCE_Selecao(ByVal Endereco As o77Endereco) Handles fCadCE.Selecao
        txCodEndereco.Text = CStr(Endereco.Codigo)
        lblEndereco.Caption = Endereco.Logradouro
    End Sub
	
	Private Sub Form_Load() Handles MyBase.Load

		Call CR77Lib.setaHelpContextID(Me)
		
		
		With oCadEA
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
		End With

        fCadCE = New f77CadEndereco

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        ' Report1 is created again here, and this instance is the one the IMPRIME branch uses.
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Cadastro de Escritórios")

        sUsrPrivInd = J_CPJ.P_Priv.CadEscrit
		
        Me.Icon = CR77LibView.FMDI.Icon
		
		Call J_CPJ.J_SetLeftPos((Me), 0)
		SSTab1.Tab = 0
		SSTab1.TabCaption(1) = "..."
		SSTab1.TabEnabled(1) = False
		SSTab1.TabEnabled(2) = False
		
		lblEndereco.Caption = ""
	End Sub
	
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so that teardown always reaches the release of the objects and the
        ' left-position call.
        On Error Resume Next

        VBLibrary.VB6Methods.Unload6(fCadCE)

		Call J_CPJ.J_SetLeftPos((Me), 1)
		oCadEA = Nothing
		oEA = Nothing
        fCadCE = Nothing

	End Sub
	
    Private Sub grEscritAdvocacia_Click() Handles grEscritAdvocacia.Click
        With grEscritAdvocacia
            .Col = 0

            ' The grid is padded with blank rows, so clicking below the data reads an empty code
            ' cell.
            If .Text = "" Then
                iCodEscritorio = -1
                CRTBAR1.CR_SetBarra("1222221")
            Else
                iCodEscritorio = CShort(.Text)
                txCodigo.Text = CStr(iCodEscritorio)
                Call sCarregaEscritorio()

                If fModoSelecao Then
                    RaiseEvent Selecao(oEA)
                    VBLibrary.VB6Methods.Unload6(Me)
                    Exit Sub
                Else
                    CRTBAR1.CR_SetBarra("2112111")
                End If

                ' Col is 0 here, so setting ColSel to the last column highlights the whole row.
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    Private Sub grEscritAdvocacia_DblClick() Handles grEscritAdvocacia.DblClick

        With grEscritAdvocacia
            .Col = 0

            If .Text = "" Then
                iCodEscritorio = -1
                CRTBAR1.CR_SetBarra("1222221")
            Else
                iCodEscritorio = CShort(.Text)
                sCarregaEscritorio()

                ' Double-click loads the firm and presses the Edit button, opening the editor
                ' directly.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtBotEdita)
            End If
        End With

    End Sub
	
	Private Sub sCarregaGrade()
		
		On Error GoTo ErrorHandler
		
		Dim iLinha As Short
		Dim bScr As Short
		Dim oItem As o77EscritAdvocacia
		
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True

        With grEscritAdvocacia
            ' Setting Rows to 1 clears the data but keeps the header; the next line pads the grid
            ' with blank rows to fill its height, so a height of 2300 gives 10 rows.
            .Rows = 1
            .Rows = .Height / 230
        End With
		
		iLinha = 0

        With oCadEA
            .Carrega(0)

            ' The loop variable is local, so the form field oEA, which SELECT raises, keeps the
            ' firm loaded by sCarregaEscritorio.
            For Each oItem In .Escritorios
                iLinha = iLinha + 1
                With grEscritAdvocacia
                    If iLinha > .Rows - 1 Then
                        ' The grid grows one row at a time once the firms outnumber the padded
                        ' rows.
                        .Rows = iLinha + 1
                    End If

                    .Row = iLinha
                    .Col = 0
                    ' The "000#" mask pads codes to four digits, so code 7 is shown as "0007".
                    .Text = VBLibrary.VB6Methods.Format6(oItem.CodEscritorio, "000#", 0, 0)

                    ' Remembers which row holds iCodEscritorio so that row can be highlighted
                    ' after the load.
                    If iCodEscritorio = oItem.CodEscritorio Then bScr = iLinha

                    .Col = 1
                    .Text = oItem.NomeFantasia
                End With
                VBLibrary.VB6Methods.DoEvents6()
            Next

        End With
		
        If iLinha > 0 Then
            SSTab1.Enabled = True

            If fModoExibe Then
                ' Only a positive pCodigo passed to Exibe opens that firm for editing on the first
                ' load.
                If iCodEscritorio > 0 Then
                    sCarregaEscritorio()
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtBotEdita)
                    grEscritAdvocacia.Row = bScr
                    grEscritAdvocacia.Col = 0

                    grEscritAdvocacia.ColSel = grEscritAdvocacia.Cols - 1
                End If
                fModoExibe = False
            End If

        End If
		
EventExitSub: 
		
		fLoading = False
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub
		
ErrorHandler: 
		Call J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
		Resume EventExitSub
		Resume
		
	End Sub
	
	Private Sub sCarregaEscritorio()

		On Error GoTo ErrorHandler

        Dim oCadAd As o77Advogado
        Dim colAdvogs As New Collection
		Dim iLinha As Short
		
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
        With grAdvogados
            .Rows = 1
            .Rows = .Height / 230
        End With

		With oCadEA
			' Carrega with a firm code reloads the collection, and Item(1) is taken as that firm.
			.Carrega(iCodEscritorio)
			If Not .Escritorios Is Nothing Then
				oEA = .Item(1)
				
                With oEA
                    txNomeFantasia.Text = .NomeFantasia
                    txRazaoSocial.Text = .RazaoSocial
                    txeCNPJ.Text = .CNPJ
                    txOAB.Text = .OAB
                    txEmail.Text = .Email
                    txWebsite.Text = .WebSite
                    txCodEndereco.Text = CStr(.CodEndereco)
                    ' The address label is looked up again from the stored address code instead of
                    ' being kept with the firm.
                    lblEndereco.Caption = fBuscaEndereco(CShort(txCodEndereco.Text))
                End With
				
			End If
			
			iLinha = 0
			Call .CarregaAdvogados(iCodEscritorio)
			colAdvogs = .Advogados
		    ' The lawyer grid is filled row by row, in the same way as the firm grid.
		    For Each oCadAd In colAdvogs
		        iLinha = iLinha + 1
                With grAdvogados
                    If iLinha > .Rows - 1 Then
                        .Rows = iLinha + 1
                    End If
                    .Row = iLinha
                    .Col = 0
                    .Text = VBLibrary.VB6Methods.Format6(oCadAd.Codigo, "000#", 0, 0)
                    .Col = 1
                    .Text = oCadAd.Nome
                End With
		    Next
		End With
		
		txCodigo.Enabled = True
		
EventExitSub: 
		
		fLoading = False
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub
		
ErrorHandler: 
		Call J_CPJ.J_sExibeMsg(Err, "Busca Dados")
		Resume EventExitSub
		Resume
		
	End Sub
	
	Private Function fBuscaEndereco(ByVal pArg As Short) As String

		On Error GoTo ErrorHandler

        Dim oCeA As New o77CadEndereco
        Dim oEnd As o77Endereco
		
        ' The empty result is set first, so a zero code, a missing address or an error all return
        ' "".
        fBuscaEndereco = ""

		If pArg <> 0 Then
			
            ' A separate address object using the session connection loads only the requested
            ' code, and its first entry is read.
            With oCeA
                .BDClasse = CR77LibLogin.HSIS.BDClasse
                .BDConexao = CR77LibLogin.HSIS.BDConexao
                Call .Carrega(pArg)
                oEnd = CType(.Enderecos(1), o77Endereco)
            End With

            If Not oEnd Is Nothing Then
                fBuscaEndereco = oEnd.Logradouro
            End If
		End If
		
		
EventExitSub: 

        oCeA = Nothing
        oEnd = Nothing
        Exit Function
		
ErrorHandler: 
		Call J_CPJ.J_sExibeMsg(Err, "Busca Endereço")
		Resume EventExitSub
		
	End Function
	
	Private Sub sLimpaTela()
		
		On Error GoTo ErrorHandler
		
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		
		' These fields are cleared while fLoading is set, so clearing them does not switch the
		' toolbar into its edited state.
		txNomeFantasia.Text = ""
		txRazaoSocial.Text = ""
		txeCNPJ.Text = ""
		txOAB.Text = ""
		txEmail.Text = ""
		txWebsite.Text = ""
		txCodEndereco.Text = ""
		
		lblEndereco.Caption = ""
		
EventExitSub: 
		
		fLoading = False
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub
		
ErrorHandler: 
		Call J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
		Resume EventExitSub
		
    End Sub

    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        ' Going back to the list tab presses Cancel, which drops unsaved edits and reloads the
        ' grid.
        If SSTab1.Tab = 0 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtBotCancela)
        End If
    End Sub
	
	Private Sub txCodEndereco_Change() Handles txCodEndereco.Change
		' Each text box's Change handler sets the same toolbar pattern when the user types, and
		' does nothing while fLoading is set.
		If fLoading = False Then
			Call CRTBAR1.CR_SetBarra("2221122")
		End If
    End Sub

    Private Sub txeCNPJ_Change() Handles txeCNPJ.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2221122")
        End If
    End Sub

    Private Sub txEmail_Change() Handles txEmail.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221122")
        End If
    End Sub

    Private Sub txNomeFantasia_Change() Handles txNomeFantasia.Change
        If fLoading = False Then
            Call CRTBAR1.CR_SetBarra("2221122")
        End If
    End Sub

    Private Sub txOAB_Change() Handles txOAB.Change
        If fLoading = False Then
            Call CRTBAR1.CR_SetBarra("2221122")
        End If
    End Sub

    Private Sub txRazaoSocial_Change() Handles txRazaoSocial.Change
        If fLoading = False Then
            Call CRTBAR1.CR_SetBarra("2221122")
        End If
    End Sub

    Private Sub txWebsite_Change() Handles txWebsite.Change
        If Not fLoading Then
            Call CRTBAR1.CR_SetBarra("2221122")
        End If
    End Sub
End Class
