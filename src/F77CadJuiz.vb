' Maintains juiz records through o77CadJuiz, with a list tab (0) and an edit tab (1), and in
' selection mode hands the chosen record back to the caller through the Selecao event. Callers
' open the form with Exibe, which loads it (running Form_Load), configures the toolbar, builds the
' grid headers and fills the grid through sCarregaGrade. Each toolbar key is dispatched by
' CRTBAR1_Clicado. Saves and deletes go through oCadJuiz, are written to the audit trail, and then
' simulate a Cancel click, which clears the fields and reloads the grid. The shared fLoading flag
' keeps the Change handlers quiet while code fills the text boxes. A companion f77CadVara form
' looks up the vara and returns its code and denomination.
Option Strict Off
Option Explicit On

Imports VBLibrary

Friend Class f77CadJuiz
    Inherits VB6Form

    ''' <summary>
    ''' Raised with the current oJuiz, either when the SELECT key is pressed or when a row is
    ''' clicked in selection mode; the form unloads itself right after.
    ''' </summary>
    Public Event Selecao(ByVal Juiz As o77Juiz)
    ''' <summary>
    ''' Vara lookup form, declared WithEvents so its Selecao callback can fill the vara fields; it
    ''' is recreated when it has been unloaded or disposed.
    ''' </summary>
    Private WithEvents fCadVara As f77CadVara
    ''' <summary>
    ''' Each Carrega call rebuilds its Juizes collection: sCarregaGrade filters by vara, and
    ''' sCarregaObjeto filters by a single code.
    ''' </summary>
    Private oCadJuiz As New o77CadJuiz
    ''' <summary>
    ''' The current record, shared by the grid load, the detail load, save, delete and Selecao.
    ''' </summary>
    Private oJuiz As New o77Juiz

    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private oAudit As New CRAudit80.CRTrilhaAuditoria
    ''' <summary>
    ''' Privilege indicator set in Form_Load and checked before edit, include, delete and print.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code is filling the fields, so the Change handlers neither switch the toolbar nor
    ''' open the vara lookup.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses between Inclui and Edita in SALVA; CANCELA resets it to False.
    ''' </summary>
    Private fInclusao As Boolean
    ''' <summary>
    ''' One-shot flag: the first grid load with a positive iCodigo opens that record for editing and
    ''' then clears it.
    ''' </summary>
    Private fModoExibe As Boolean
    ''' <summary>
    ''' When set, a single click on a grid row selects that record and closes the form.
    ''' </summary>
    Private fModoSelecao As Boolean
    ''' <summary>
    ''' Code of the current record: -1 after clicking an empty cell, and the next code after INCLUI.
    ''' </summary>
    Private iCodigo As Short
    ''' <summary>
    ''' Passed as the vara filter to every grid load; only Exibe sets it.
    ''' </summary>
    Private iCodigoVara As Short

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

    ''' <summary>
    ''' Unloads any earlier lookup instance and opens a fresh one with code 0.
    ''' </summary>
    Private Sub cmdLetVara_Click() Handles cmdLetVara.Click
        Unload6(fCadVara)
        fCadVara = New f77CadVara
        fCadVara.Exibe(True, 0)
    End Sub

    ''' <summary>
    ''' Callback from the vara form that copies the chosen vara's code and denomination into the
    ''' edit tab.
    ''' </summary>
    Private Sub fCadVara_Selecao(ByVal Vara As o77Vara) Handles fCadVara.Selecao
        txtCodigoVara.Text = Vara.CodigoVara
        lblCodigoVara.Caption = Vara.Denominacao
    End Sub

    ''' <summary>
    ''' Dispatches by button key. Any error jumps to CRTBAR1Err, which shows a message and resumes
    ''' at CRTBAR1Fim, so the hourglass pointer is always reset.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo CRTBAR1Err
        Dim sSQL As String = ""

        Select Case Button.Key
            Case "SAI"
                'Sair
                Unload6(Me)
                Exit Sub

            Case "SELECT"
                ' Passes whatever oJuiz currently holds: the record loaded by sCarregaObjeto, or
                ' the last record listed by sCarregaGrade.
                RaiseEvent Selecao(oJuiz)

                Unload6(Me) 'Descarrega o Form
                Exit Sub

            Case "EDITA" 'Permite a Edicao dos Itens da Tabela
                ' Without the privilege the click is ignored.
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRPRIVEDICAO, 0) Then Exit Sub
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                ' Each toolbar state is a pattern string passed to CR_SetBarra; the same strings
                ' recur throughout the form.
                CRTBAR1.CR_SetBarra("2112111")

            Case "INCLUI" 'Prepara o Sistema para a Inclusão de Item na Tabela
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRPRIVEDICAO, 0) Then Exit Sub
                sLimpaTela()
                fInclusao = True 'esta incluindo
                ' Proximo proposes the next code, but the user can still change it because
                ' txCodigo is enabled.
                iCodigo = oCadJuiz.Proximo()
                txCodigo.Text = CStr(iCodigo)
                CRTBAR1.CR_SetBarra("2222121")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
                txCodigo.Enabled = True
                txCodigo.SetFocus()

            Case "EXCLUI" 'Exclui Item na Tabela
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRPRIVEXCLUSAO, 0) Then Exit Sub
                sSQL = "SELECT Numero FROM CPJ_PROCESSO"
                ' InvariantCulture keeps the number free of locale formatting, so a code of 12
                ' becomes "WHERE CodJuiz=12".
                sSQL = sSQL & " WHERE CodJuiz=" & Val(txCodigo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)

                ' A nonzero result means CPJ_PROCESSO still references this code, so the delete is
                ' cancelled; otherwise any answer other than Yes also cancels.
                If oModObj.CR_fNaoPodeExcluir(sSQL, "Cadastro de Processos") <> 0 Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBCANCELA)
                ElseIf oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBCANCELA)
                Else
                    'Atualiza
                    oJuiz.Codigo = CShort(txCodigo.Text)
                    ' After the delete, the Cancel click clears the fields and reloads the grid
                    ' without the removed row.
                    oCadJuiz.Exclui(oJuiz)
                    oAudit.CR_Registra("Cad. Juízes/Exclui/Código: " & CStr(iCodigo))
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBCANCELA)
                End If

            Case "SALVA" 'Atualiza o Item na Tabela
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRPRIVEDICAO, 0) Then Exit Sub

                'Checa se o código foi digitado
                If Not IsNumeric6(txCodigo.Text) Or Val(txCodigo.Text) <= 0 Then
                    ' Uses Or, so both tests always run. Text such as "abc" fails IsNumeric6,
                    ' while "0" or "-3" fail the second test.
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txCodigo.SetFocus()
                    Exit Sub
                End If

                ' CShort raises an error above 32767, which reaches CRTBAR1Err.
                iCodigo = CShort(txCodigo.Text)

                MousePointer = VBRUN.MousePointerConstants.vbHourglass

                With oJuiz
                    .Codigo = CShort(txCodigo.Text)
                    .Nome = txNome.Text
                    .Observacao = txObservacao.Text
                    ' An empty vara code gives Val 0, so the record is stored with CodigoVara 0.
                    .CodigoVara = CInt(Val(txtCodigoVara.Text))
                End With

                If fInclusao Then
                    oCadJuiz.Inclui(oJuiz)
                Else
                    oCadJuiz.Edita(oJuiz)
                End If

                ' The audit text records the operation and the code, for example "Cad.
                ' Juiz/Inclui/Código: 15".
                oAudit.CR_Registra("Cad. Juiz/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & CStr(iCodigo))

                ' Reusing CANCELA resets the screen and refreshes the grid so the saved row
                ' appears.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBCANCELA)

            ' Clears the fields, reloads the grid, returns to the list tab and disables tab 1.
            Case "CANCELA" 'Cancela
                sLimpaTela()
                sCarregaGrade()
                CRTBAR1.CR_SetBarra("1222221")
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False

            Case "IMPRIME" 'Imprime
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRPRIVIMPRESSAO, 0) Then Exit Sub
                ' The report logs on with the same data source and credentials as the application
                ' connection.
                Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
                Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
                Report1.ReportFileName = CR_f76MontaNomeExterno("cpjjuizes", False, 2)
                ' A non-empty code box limits the report to the iCodigo record; otherwise every
                ' record is printed.
                If txCodigo.Text <> "" Then
                    Report1.SelectionFormula = "{CPJ_JUIZ.Codigo} = " & CStr(iCodigo)
                Else
                    Report1.SelectionFormula = ""
                End If

                ' A False result from Action(1) shows the report manager's error code and message.
                If Report1.Action(1) = False Then
                    oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
        End Select
CRTBAR1Fim:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
CRTBAR1Err:
        ' Resume also clears the error before the pointer is reset.
        J_sExibeMsg(Err(), "Operação")

        Resume CRTBAR1Fim
    End Sub

    ''' <summary>
    ''' Runs inside Load6 when Exibe is called, before the toolbar and grid are configured.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        With oCadJuiz
            ' The connection must be set before any Carrega call.
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With

        ' Created up front so the vara code Change handler has an instance to show.
        fCadVara = New f77CadVara

        'Define o ícone para esta instância do formulário
        Me.Icon = CR77LibView.FMDI.Icon

        ' Called with 0 on load and with 1 on unload.
        J_SetLeftPos(Me, 0)

        CR_s77SetRPreviewDim(Report1, "Cadastro de Juízes")

        sUsrPrivInd = P_Priv.CadJuizes

        '17/02/06
        'Configura o Tab
        SSTab1.Tab = 0
        ' Tab 1 stays disabled until EDITA or INCLUI enables it.
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False

        sLimpaTela()
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets the unload finish even if a step fails.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        J_SetLeftPos(Me, 1)

        oCadJuiz = Nothing
        oJuiz = Nothing
    End Sub

    ''' <summary>
    ''' Reads column 0 of the clicked row. Blank filler rows give an empty text, which sets iCodigo
    ''' to -1 and resets the toolbar.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            If .Text = "" Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222221")
            Else
                ' The grid shows codes formatted as "000#", so 7 appears as "0007" and CShort
                ' turns it back into 7.
                iCodigo = CShort(.Text) 'Armazena o Código na variável durante o Click
                txCodigo.Text = CStr(iCodigo)
                sCarregaObjeto()

                '30/06/04
                'Permite seleção da Juiz por Click duplo
                '09/09/04 -  Mudei o fModoExibe para fModoSelecao para forçar a seleção
                If fModoSelecao Then
                    ' In selection mode a single click is enough to pick the record and close the
                    ' form.
                    RaiseEvent Selecao(oJuiz)
                    Unload6(Me)
                Else
                    CRTBAR1.CR_SetBarra("2112111")
                    ' Extends the highlight across every column of the row.
                    .ColSel = .Cols - 1
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Works like Click, but presses Edit to open the record in tab 1 and never selects and closes.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222221")
            Else
                iCodigo = CShort(.Text) 'Armazena o Código na variável durante o Click
                txCodigo.Text = CStr(iCodigo)
                sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRBTEDITA)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Leaving the edit tab discards pending changes by simulating Cancel.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBCANCELA)
        End If
    End Sub

    ''' <summary>
    ''' Only user typing, not code filling the field, switches the toolbar to its changed state.
    ''' </summary>
    Private Sub txNome_Change() Handles txNome.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221122")
        End If
    End Sub

    Private Sub txObservacao_Change() Handles txObservacao.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221122")
        End If
    End Sub

    ''' <summary>
    ''' Typing a vara code opens the vara form on that code, and clearing it blanks the caption. Val
    ''' stops at the first non-digit, so "12a" gives 12.
    ''' </summary>
    Private Sub txtCodigoVara_Change() Handles txtCodigoVara.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221122")
            If Trim(txtCodigoVara.Text) = "" Then
                lblCodigoVara.Caption = ""
            Else
                ' Recreates the lookup form if an earlier selection unloaded and disposed it.
                If fCadVara Is Nothing OrElse fCadVara.IsDisposed Then fCadVara = New f77CadVara
                fCadVara.Exibe(True, CShort(Val(txtCodigoVara.Text)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Public entry point. Passing a positive pCodigo with ModoSelecao True makes the first grid
    ''' load open that record; pCodigoVara filters the list.
    ''' </summary>
    Public Overloads Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short, Optional ByRef pCodigoVara As Short = 0)
        Load6(Me)
        'Configura a Toolbar
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        Me.fModoSelecao = ModoSelecao

        CRTBAR1.CR_SetBarra("1222221")
        ' Because fModoExibe copies ModoSelecao, the automatic highlight happens only in selection
        ' mode.
        fModoExibe = ModoSelecao
        iCodigo = pCodigo
        iCodigoVara = pCodigoVara
        With grGrid
            .Cols = 2
            .Row = 0
            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."
            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            ' Column 1 takes the remaining width: the grid width minus 950 for column 0 and a
            ' further 315.
            .ColWidth(1) = .Width - 1265
            .Text = "Denominação"
        End With
        sCarregaGrade()

        'cria a tela
        Show()
    End Sub
    ''' <summary>
    ''' Lets a caller change the toolbar title visibility after the form is open.
    ''' </summary>
    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        'Obs.: Necessário pois o Open é chamado de fora.
        '      O parâmetro é montado na função CR_MostraTituloTBar() da Empresa.
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    Private Sub sCarregaGrade()
        Dim iLinha As Short, iLinhaRealce As Short

        On Error GoTo sCarregaGradeErr

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        With grGrid
            ' Setting Rows to 1 drops the old rows, then blank rows fill the visible height at 230
            ' each; a height of 4600 gives 20 rows.
            .Rows = 1
            .Rows = CInt(.Height / 230)

            iLinha = 0
            With oCadJuiz
                .Carrega(0, iCodigoVara)
                ' The loop variable is the field oJuiz, so after the loop it refers to the last
                ' record listed.
                For Each oJuiz In .Juizes
                    iLinha = iLinha + 1
                    With grGrid
                        ' Adds rows one at a time once the records outnumber the pre-sized rows.
                        If iLinha > .Rows - 1 Then .Rows = iLinha + 1
                        .Row = CInt(iLinha)
                        .Col = 0
                        '07/05/06 - Falta de memória
                        .Text = Format6(oJuiz.Codigo, "000#", 0, 0)

                        If iCodigo = oJuiz.Codigo Then iLinhaRealce = iLinha 'Armazeno para dar o Realçar

                        .Col = 1
                        .Text = oJuiz.Nome
                    End With
                    ' Yields to the message loop between rows during long loads.
                    DoEvents6()
                Next
            End With
        End With

        '20/07/04
        If iLinha > 0 Then
            SSTab1.Enabled = True
            ' Loads the requested record, selects its row and presses Edit. If the code is not in
            ' the list, iLinhaRealce stays 0, which is the header row.
            If fModoExibe And iCodigo > 0 Then 'Dá Realçar
                sCarregaObjeto()
                grGrid.Row = iLinhaRealce
                grGrid.Col = 0
                grGrid.ColSel = grGrid.Cols - 1
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRBTEDITA)
                ' Clearing the flag stops later reloads, such as the one after Cancel, from
                ' repeating this.
                fModoExibe = False
            End If
        End If

sCarregaGradeFim:
        ' Reached both normally and through Resume, so fLoading is always cleared.
        fLoading = False
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
sCarregaGradeErr:
        J_sExibeMsg(Err(), "Carga da Tela")
        Resume sCarregaGradeFim
    End Sub

    Private Sub sCarregaObjeto()
        Dim oVara As o77Vara

        On Error GoTo sCarregaObjetoErr
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        With oCadJuiz
            ' Loads by code with no vara filter; the first item of the collection becomes the
            ' current record.
            .Carrega(iCodigo, 0)
            If Not .Juizes Is Nothing Then
                oJuiz = oCadJuiz(1)
                With oJuiz
                    txCodigo.Text = CStr(.Codigo)
                    txNome.Text = .Nome
                    txObservacao.Text = .Observacao
                    ' For a positive vara code, a separate o77CadVara is loaded to show the
                    ' denomination. Because fLoading is set, filling the code does not open the
                    ' lookup form.
                    If Val(.CodigoVara) > 0 Then
                        txtCodigoVara.Text = .CodigoVara
                        Dim oCVara As New o77CadVara
                        oCVara.BDConexao = CR77LibLogin.HSIS.BDConexao
                        oCVara.BDClasse = CR77LibLogin.HSIS.BDClasse
                        oCVara.Carrega(CInt(txtCodigoVara.Text))
                        oVara = New o77Vara
                        oVara = oCVara(1)
                        lblCodigoVara.Caption = oVara.Denominacao
                    Else
                        txtCodigoVara.Text = ""
                        lblCodigoVara.Caption = ""
                    End If
                End With
            End If
        End With
        ' Locks the code of an existing record; INCLUI enables it again.
        txCodigo.Enabled = False
sCarregaObjetoFim:
        oVara = Nothing

        fLoading = False
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
sCarregaObjetoErr:
        J_sExibeMsg(Err(), "Busca Dados")
        Resume sCarregaObjetoFim

    End Sub

    ''' <summary>
    ''' Clears the edit fields under fLoading so the Change handlers neither switch the toolbar nor
    ''' open the vara lookup.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo sLimpaTelaErr
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        txCodigo.Text = ""
        txNome.Text = ""
        txObservacao.Text = ""
        txtCodigoVara.Text = ""
        lblCodigoVara.Caption = ""

sLimpaTelaFim:
        fLoading = False
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
sLimpaTelaErr:
        J_sExibeMsg(Err(), "Limpeza da Tela")
        Resume sLimpaTelaFim

    End Sub
End Class
