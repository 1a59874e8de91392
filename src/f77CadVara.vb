Option Strict Off
Option Explicit On

''' <summary>
''' Maintenance form for varas. A grid on the first tab lists them and the second tab edits or
''' inserts one. Each action arrives through CRTBAR1_Clicado, and CR_SetBarra switches the toolbar
''' layout at each step. In selection mode the chosen vara goes back to the caller through Selecao
''' and the form closes.
''' </summary>
Friend Class f77CadVara
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Carries whatever vara oVara holds at the moment it is raised, so that field must be loaded
    ''' first.
    ''' </summary>
    Public Event Selecao(ByVal Vara As o77Vara)

    Private oCadVara As New o77CadVara
    ''' <summary>
    ''' Shared current vara: fBuscaVara replaces it, and sCarregaGrade uses this same field as its
    ''' For Each variable, so after a grid reload it holds the last listed vara.
    ''' </summary>
    Private oVara As New o77Vara
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private oAudit As New CRAudit80.CRTrilhaAuditoria
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' Code of the selected vara, or -1 after a click on the header or an empty grid row.
    ''' </summary>
    Private iCodigo As Short
    ''' <summary>
    ''' fLoading is True while code fills the text boxes, so txDenominacao_Change ignores those
    ''' fills; fInclusao makes SALVA call Inclui instead of Edita; fModoSelecao makes a grid click
    ''' select and close.
    ''' </summary>
    Private fLoading As Boolean, fInclusao As Boolean, fModoSelecao As Boolean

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
    ''' Load6 runs Form_Load before the toolbar and grid are set up here; the header row is written
    ''' before sCarregaGrade fills rows from 1 down.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
        ' Em modo seleção, um código existente é devolvido direto pelo evento Selecao, sem abrir a tela;
        ' um código inexistente abre a lista para a escolha.
        If ModoSelecao And pCodigo > 0 Then
            If fBuscaVara(pCodigo) Then RaiseEvent Selecao(oVara) : Exit Sub
        End If
        VBLibrary.VB6Methods.Load6(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        fModoSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222221")
        With grGrid
            .Cols = 2 : .Row = 0 : .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950 : .Text = "Cód."
            .Col = 1 : .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            ' Column 1 takes the grid width minus 1265; for a width of 5000 it gets 3735.
            .ColWidth(1) = .Width - 1265 : .Text = "Denominação"
        End With
        sCarregaGrade()
        Me.Show(0, Nothing)
    End Sub

    ''' <summary>
    ''' Sets the connection on each call, loads by code and takes the first loaded item; returns
    ''' False, leaving oVara unchanged, when Varas is Nothing.
    ''' </summary>
    Private Function fBuscaVara(ByVal pCodigo As Short) As Boolean
        With oCadVara
            .BDClasse = HSIS.BDClasse : .BDConexao = HSIS.BDConexao
            .Carrega(pCodigo)
            If Not .Varas Is Nothing Then oVara = oCadVara(1) : fBuscaVara = True
        End With
    End Function

    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        Select Case button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oVara)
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
                ' Proximo proposes the next code, but txCodigo stays enabled, and SALVA saves
                ' whatever code the box holds at that moment.
                iCodigo = oCadVara.Proximo
                txCodigo.Text = iCodigo
                CRTBAR1.CR_SetBarra("2222121")
                Me.SSTab1.Enabled = True
                SSTab1.Tab = 1 : SSTab1.set_TabEnabled(1, True) : SSTab1.set_TabCaption(1, "Inclusão")
                txCodigo.Enabled = True : txCodigo.SetFocus()
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeExcluir, 0) Then Exit Sub
                ' Vara em uso por juízes ou processos não pode ser excluída.
                If oModObj.CR_fNaoPodeExcluir("SELECT Codigo FROM CPJ_JUIZ WHERE CodigoVara = ?", "Cadastro de Juízes", CInt(Val(txCodigo.Text))) _
                    OrElse oModObj.CR_fNaoPodeExcluir("SELECT Numero FROM CPJ_PROCESSO WHERE CodigoVara = ?", "Cadastro de Processos", CInt(Val(txCodigo.Text))) Then
                    ' Clicking Cancela re-enters this handler through the CANCELA case, which
                    ' returns to the list and reloads the grid; saves and deletes end the same
                    ' way.
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela) : Exit Select
                End If
                If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela) : Exit Select
                oVara.CodigoVara = CShort(txCodigo.Text)
                oCadVara.Exclui(oVara)
                ' The audit text uses iCodigo, the code set by the last grid click.
                oAudit.CR_Registra("Cad. Varas/Exclui/Código: " & CStr(iCodigo))
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeEditar, 0) Then Exit Sub
                ' Or evaluates both checks: 'abc' fails IsNumeric, '0' gives Val 0 and fails, '12'
                ' sets iCodigo to 12; a number too large for a Short makes CShort raise and lands
                ' in TrataErro.
                If Not VBLibrary.VB6Methods.IsNumeric6(txCodigo.Text) Or Val(txCodigo.Text) <= 0 Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1) : txCodigo.SetFocus() : Exit Sub
                Else
                    iCodigo = CShort(txCodigo.Text)
                End If
                ' This hourglass is reset at MsgSai once the Select ends or an error is handled.
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oVara
                    .CodigoVara = iCodigo
                    .Denominacao = txDenominacao.Text
                End With
                If fInclusao Then oCadVara.Inclui(oVara) Else oCadVara.Edita(oVara)
                oAudit.CR_Registra("Cad. Varas/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & CStr(iCodigo))
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222221")
                SSTab1.Tab = 0 : SSTab1.set_TabCaption(1, "...") : SSTab1.set_TabEnabled(1, False)
                sLimpaTela() : fInclusao = False : sCarregaGrade()
            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeImprimir, 0) Then Exit Sub
                Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
                Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
                Report1.ReportFileName = CR_f76MontaNomeExterno("cpjvaras", False, 2)
                If txCodigo.Text <> "" Then
                    ' With txCodigo '7' the filter reads {CPJ_VARA.CodigoVara} = 7; an empty box
                    ' leaves the report unfiltered.
                    Report1.SelectionFormula = "{CPJ_VARA.CodigoVara} = " & CStr(Val(txCodigo.Text))
                Else
                    Report1.SelectionFormula = ""
                End If
                If Not Report1.Action(1) Then oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                VBLibrary.VB6Methods.DoEvents6()
        End Select
MsgSai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' A runtime error anywhere in the handler shows a message and resumes at MsgSai, so the pointer is
' still restored.
TrataErro:
        J_sExibeMsg(Err, "Operação")
        Resume MsgSai
    End Sub

    ''' <summary>
    ''' Fills the edit fields for iCodigo with fLoading set; if the code is not found, txDenominacao
    ''' keeps its old text. txCodigo is locked so an existing vara's code cannot be changed.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        If fBuscaVara(iCodigo) Then txDenominacao.Text = oVara.Denominacao
        txCodigo.Enabled = False
MsgSai:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        J_sExibeMsg(Err, "Busca Dados")
        Resume MsgSai
    End Sub

    Private Sub sCarregaGrade()
        Dim iLn As Short
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With grGrid
            ' Setting Rows to 1 clears old data; height divided by 230 then pads the view with
            ' blank rows (height 4600 gives 20), and the loop adds rows when varas exceed that.
            .Rows = 1 : .Rows = .Height / 230
        End With
        iLn = 0
        With oCadVara
            .Carrega(0)
            If Not .Varas Is Nothing Then
                For Each oVara In .Varas
                    iLn = iLn + 1
                    With grGrid
                        If iLn > .Rows - 1 Then .Rows = iLn + 1
                        ' The code is padded to four digits, so 7 shows as 0007; the grid click
                        ' handlers convert it back to 7.
                        .Row = iLn : .Col = 0 : .Text = VBLibrary.VB6Methods.Format6(oVara.CodigoVara, "000#", 0, 0)
                        .Col = 1 : .Text = oVara.Denominacao
                    End With
                    VBLibrary.VB6Methods.DoEvents6()
                Next
            End If
        End With
        ' The tabs are enabled only when at least one vara was listed.
        If iLn > 0 Then Me.SSTab1.Enabled = True
MsgSai:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        J_sExibeMsg(Err, "Carga da Tela")
        Resume MsgSai
    End Sub

    Private Sub sLimpaTela()
        fLoading = True
        txCodigo.Text = "" : txDenominacao.Text = ""
        fLoading = False
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Varas")
        With oCadVara
            .BDClasse = HSIS.BDClasse : .BDConexao = HSIS.BDConexao
        End With
        Me.Icon = FMDI.Icon
        J_SetLeftPos(Me, 0)
        ' Every CR_f76ChecaUsrPriv call in the toolbar handler checks against this privilege key.
        sUsrPrivInd = P_Priv.CadVaras
        SSTab1.Tab = 0 : SSTab1.set_TabCaption(1, "...") : SSTab1.set_TabEnabled(1, False)
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        J_SetLeftPos(Me, 1)
    End Sub

    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            ' Column 0 is read to get the code; the header row or an empty row clears the
            ' selection.
            If .Text = "" Or .Row = 0 Then
                iCodigo = -1 : CRTBAR1.CR_SetBarra("1222221")
            Else
                iCodigo = .Text
                txCodigo.Text = iCodigo
                sCarregaObjeto()
                ' In selection mode a single click ends the form, raising Selecao with the vara
                ' just loaded.
                If fModoSelecao Then RaiseEvent Selecao(oVara) : VBLibrary.VB6Methods.Unload6(Me) : Exit Sub
                CRTBAR1.CR_SetBarra("2112111")
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Or .Row = 0 Then
                iCodigo = -1 : CRTBAR1.CR_SetBarra("1222221")
            Else
                iCodigo = .Text
                txCodigo.Text = iCodigo
                ' A double click goes through the toolbar's Edita button, so the edit privilege
                ' check still applies.
                sCarregaObjeto() : CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        ' Leaving the edit tab cancels, discarding unsaved changes and reloading the grid.
        If PreviousTab = 1 Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
    End Sub

    Private Sub txDenominacao_Change() Handles txDenominacao.Change
        ' Only user edits reach the toolbar switch, because programmatic fills set fLoading first.
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221122")
    End Sub
End Class
