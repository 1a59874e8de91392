' Lists the records held by o77CadOutorgante in a two-column grid, loads the chosen one into an
' edit tab, and saves, inserts or deletes it through that same object. Exibe sets up the grid
' headers and calls sCarregaGrade. Grid clicks call sCarregaObjeto for the chosen code, and
' toolbar buttons drive the edit, insert, delete, save, cancel and select flows. lCodOutorgante,
' fInclusao and fLoading are shared by all these handlers. In selection mode the Selecao event
' hands the current record to the caller just before the form unloads.
Imports VBLibrary
Imports VBLibrary.VBRUN
Imports CRLib80
Imports CRToolBar80
Imports CRPLst80

Partial Friend Class f77CadOutorgante

  Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

  Private o77CadOutorgante As New o77CadOutorgante
  ''' <summary>
  ''' Current record. sCarregaGrade also uses it as its For Each variable, so after a grid reload it
  ''' holds the last listed item until sCarregaObjeto replaces it.
  ''' </summary>
  Private o77Outorgante As o77Outorgante

  ''' <summary>
  ''' Code of the record in focus. It is -1 after a click on the header or an empty row, and comes
  ''' from Proximo on insert. The delete query and the audit text both read it.
  ''' </summary>
  Private lCodOutorgante As Integer

  Private sUsrPrivInd As String = ""

  ''' <summary>
  ''' Set while the form's own routines fill controls, so the Change handlers skip CR_SetBarra
  ''' during that time.
  ''' </summary>
  Private fLoading As Boolean
  Private fInclusao As Boolean
  ''' <summary>
  ''' Copy of ModoSelecao from Exibe. sCarregaGrade reads it once to preselect pCodigo and then
  ''' clears it.
  ''' </summary>
  Private fModoExibe As Boolean

  ''' <summary>
  ''' Raised by the SELECT button with o77Outorgante, which is the record last loaded by
  ''' sCarregaObjeto.
  ''' </summary>
  Public Event Selecao(ByVal o77Outorgante As o77Outorgante)

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    InitializeComponents()
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub InitializeComponents()
    MyBase.ObjectIsInitializing = True
    InitializeComponent()
    cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_000, cmdPlist_001})
    MyBase.ObjectIsInitializing = False
  End Sub

  ''' <summary>
  ''' Sets up the shared picklist for the button pressed. Each case starts as PL_Tabela, and index 0
  ''' switches to PL_SqlEspec. The chosen value comes back through PL1_Change with the same Indice.
  ''' </summary>
  Private Sub cmdPlist_Click(ByRef Index As Short)

    With PL1
      .DBClasse = HSIS.BDClasse
      .DBConexao = HSIS.BDConexao
      .Tipo = crEnumTipoPickList.PL_Tabela
      .Indice = Index
      Select Case Index
        Case 0
          .Tipo = crEnumTipoPickList.PL_SqlEspec
          .Titulo = "Filiais"
          .Campo1 = "filNroFilial"
          .Campo2 = "filNomeFilial"
          ' Branches are limited to the current company and to rows whose filHabilitado is not 1.
          .Sql = "FILIAL WHERE filCodEmpresa = '" & HSIS.CodEmpresa & "'" & " AND filHabilitado <> 1"
          .SqlOrdCod = "ORDER BY filNroFilial ASC"
          .SqlOrdAlfa = "ORDER BY filNomeFilial ASC"
        Case 1
          .Titulo = "Unidades da Federação"
          .Sql = "ESTADO"
      End Select
      .Ativa()
    End With
  End Sub

  ''' <summary>
  ''' Any runtime error jumps to Erro_CRTBAR1_Click, which shows the message and resumes at
  ''' Sai_CRTBAR1_Click, so the mouse pointer is always restored on that path.
  ''' </summary>
  Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

    On Error GoTo Erro_CRTBAR1_Click

    Dim sSql As String = ""

    Select Case button.Key

      Case "SAI"
        VB6Methods.Unload6(Me)
        Exit Sub

      Case "SELECT"
        RaiseEvent Selecao(o77Outorgante)
        VB6Methods.Unload6(Me)
        Exit Sub

      Case "EDITA"
        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PodeEditar, 0) Then
          Exit Sub
        End If
        ' fInclusao is False here, so a later SALVA calls Edita instead of Inclui.
        SSTab1.Tab = 1
        SSTab1.TabCaption(1) = "Edição"
        SSTab1.TabEnabled(1) = True
        CRTBAR1.CR_SetBarra("211211000")
        fInclusao = False

      Case "INCLUI"
        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PodeEditar, 0) Then
          Exit Sub
        End If
        SSTab1.Enabled = True
        SSTab1.Tab = 1
        SSTab1.TabEnabled(1) = True
        SSTab1.TabCaption(1) = "Inclusão"
        CRTBAR1.CR_SetBarra("222212000")
        ' The screen is cleared before the next code is fetched and shown. Clearing it afterwards
        ' would blank txtCodOutorgante.
        sLimpaTela()
        fInclusao = True
        lCodOutorgante = o77CadOutorgante.Proximo()
        txtCodOutorgante.Text = lCodOutorgante

      Case "EXCLUI"

        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PodeExcluir, 0) Then
          Exit Sub
        End If

        ' Deletion is refused while any CPJ_PROCESSO row still points to this code. Both refusal
        ' paths press restore and leave the Select, then fall through to the exit label.
        sSql = "SELECT Numero FROM CPJ_PROCESSO WHERE CodOutorgante = " & lCodOutorgante

        If oModObj.CR_fNaoPodeExcluir(sSql, "Cadastro de Processos") Then
          CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.tbRESTAURA)
          Exit Select
        End If

        If oErr.CR_Msg(12, 292, "Confirmação") <> vbYes Then
          CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.tbRESTAURA)
          Exit Select
        End If

        ' A fresh object with only its code set is enough for Exclui.
        o77Outorgante = New o77Outorgante
        o77Outorgante.CodOutorgante = txtCodOutorgante.Text
        o77CadOutorgante.Exclui(o77Outorgante)
        o77Outorgante = Nothing

        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.tbRESTAURA)

      Case "SALVA"
        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PodeEditar, 0) Then
          Exit Sub
        End If
        ' Val of an empty text is 0, so a missing branch and branch 0 are both rejected, and focus
        ' moves to the branch picklist button.
        If Val(txtNroFilial.Text) = 0 Then
          oErr.CR_Msg(134, 16, "Crítica")
          cmdPlist(0).SetFocus()
          Exit Sub
        End If
        ' An empty date is accepted. Only non-blank text that is not a valid date is rejected.
        If Not VB6Methods.IsDate6(mskDIDtEmissao.FormattedText) And Trim(CRBiblioteca.GetTextBoxValue(mskDIDtEmissao)) <> "" Then
          oErr.CR_Msg(22, 16, "Crítica")
          mskDIDtEmissao.SetFocus()
          Exit Sub
        End If
        ' The hourglass set here is reset at Sai_CRTBAR1_Click, which is reached after End Select
        ' or after an error.
        Me.MousePointer = MousePointerConstants.vbHourglass
        o77Outorgante = New o77Outorgante
        With o77Outorgante
          .CodOutorgante = txtCodOutorgante.Text
          .CodEmpresa = HSIS.CodEmpresa
          .NroFilial = txtNroFilial.Text
          .NomeExtenso = txtNomeExtenso.Text
          .DINumero = txtDINumero.Text
          .DIDtEmissao = mskDIDtEmissao.FormattedText
          .DIOrgaoEmissor = txtDIOrgaoEmissor.Text
          .DIEstado = txtDIEstado.Text
          .CPFNumeroDigito = mskCPFNumeroDigito.Text
          .ProfisNomeConselho = txtProfisNomeConselho.Text
          .ProfisSiglaConselho = txtProfisSiglaConselho.Text
          .ProfisRegiaoConselho = txtProfisRegiaoConselho.Text
          .NroRegProfis = txtNroRegProfis.Text
          .DenCargo = txtDenCargo.Text
        End With
        If fInclusao Then
          o77CadOutorgante.Inclui(o77Outorgante)
        Else
          o77CadOutorgante.Edita(o77Outorgante)
        End If
        o77Outorgante = Nothing
        ' The audit text uses lCodOutorgante rather than the text box. For example, inserting code
        ' 12 logs "o77CadOutorgante/Inclui/Código: 12".
        oAudit.CR_Registra("o77CadOutorgante/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & lCodOutorgante)

        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.tbRESTAURA)

      Case "CANCELA"
        ' Cancel discards edits, reloads the grid, returns to tab 0 and disables tab 1 again.
        sLimpaTela()
        sCarregaGrade()
        CRTBAR1.CR_SetBarra("122222000")
        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False
        fInclusao = False

      Case "IMPRIME"
        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PodeImprimir, 0) Then
          Exit Sub
        End If
        VB6Methods.DoEvents6()

    End Select

Sai_CRTBAR1_Click:

    Me.MousePointer = MousePointerConstants.vbDefault

    Exit Sub

Erro_CRTBAR1_Click:

    J_sExibeMsg(Err, "Operação")
    Resume Sai_CRTBAR1_Click

  End Sub


  ''' <summary>
  ''' Connects o77CadOutorgante to the HSIS database before any Carrega call. It keeps tab 1
  ''' disabled until EDITA or INCLUI and stores the privilege key that every privilege check uses.
  ''' </summary>
  Private Sub Form_Load() Handles MyBase.Load

    setaHelpContextID(Me)

    With o77CadOutorgante
      .BDClasse = HSIS.BDClasse
      .BDConexao = HSIS.BDConexao
    End With

    Me.Icon = FMDI.Icon

    J_SetLeftPos(Me, 0)

    CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

    ' Configura Tab do Folder
    SSTab1.Tab = 0
    SSTab1.TabCaption(1) = "..."
    SSTab1.TabEnabled(1) = False

    sUsrPrivInd = P_Priv.CadOutorgante

  End Sub

  Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    ' Errors are ignored so that cleanup never blocks the form from closing.
    On Error Resume Next

    J_SetLeftPos(Me, 1)
    o77CadOutorgante = Nothing
    o77Outorgante = Nothing

  End Sub

  ''' <summary>
  ''' Column 0 holds the zero-padded code, so CInt turns "0012" into 12. The header row or an empty
  ''' cell sets the code to -1 instead.
  ''' </summary>
  Private Sub grGrid_Click() Handles grGrid.Click

    With grGrid
      .Col = 0
      If .Text = "" Or .Row = 0 Then
        lCodOutorgante = -1
        CRTBAR1.CR_SetBarra("122222000")
      Else
        lCodOutorgante = CInt(.Text)
        txtCodOutorgante.Text = lCodOutorgante
        sCarregaObjeto()
        CRTBAR1.CR_SetBarra("211211000")
        ' Extending ColSel to the last column highlights the whole row.
        .ColSel = .Cols - 1
      End If
    End With
  End Sub

  ''' <summary>
  ''' Same as a single click, except it presses SELECT, which raises Selecao and unloads the form.
  ''' </summary>
  Private Sub grGrid_DblClick() Handles grGrid.DblClick
    With grGrid
      .Col = 0
      If .Text = "" Or .Row = 0 Then
        lCodOutorgante = -1
        CRTBAR1.CR_SetBarra("122222000")
      Else
        lCodOutorgante = CInt(.Text)
        txtCodOutorgante.Text = lCodOutorgante
        sCarregaObjeto()
        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.tbSELECT)
        .ColSel = .Cols - 1
      End If
    End With
  End Sub

  ''' <summary>
  ''' Any user edit in these controls switches the toolbar to the same pattern. fLoading suppresses
  ''' this while the code fills the fields.
  ''' </summary>
  Private Sub mskCPFNumeroDigito_Change() Handles mskCPFNumeroDigito.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

  Private Sub mskDIDtEmissao_Change() Handles mskDIDtEmissao.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

  ''' <summary>
  ''' When Status is False, the field for that picklist index is cleared. When it is True, Retorno1
  ''' goes into the field and, for branches, Retorno2 into the name label.
  ''' </summary>
  Private Sub PL1_Change(Indice As Short, Status As Boolean) Handles PL1.Change

    If Not Status Then
      Select Case Indice
        Case 0
          txtNroFilial.Text = ""
          lblNroFilial.Caption = ""
        Case 1
          txtDIEstado.Text = ""
      End Select
    Else
      Select Case Indice
        Case 0
          txtNroFilial.Text = PL1.Retorno1
          lblNroFilial.Caption = PL1.Retorno2
        Case 1
          txtDIEstado.Text = PL1.Retorno1
      End Select
    End If

    Me.MousePointer = MousePointerConstants.vbDefault

  End Sub

  ''' <summary>
  ''' Picklist errors go to the shared error handler, and the pointer is reset because the picklist
  ''' may have left it busy.
  ''' </summary>
  Private Sub PL1_TrapError(Tipo As Short, CodErro As Integer, Descricao As String, OndeOcorreu As String) Handles PL1.TrapError

    oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

    Me.MousePointer = MousePointerConstants.vbDefault

  End Sub

  ''' <summary>
  ''' Leaving the edit tab presses restore, the same step used after save and delete.
  ''' </summary>
  Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
    If PreviousTab = 1 Then
      CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.tbRESTAURA)
    End If
  End Sub


  Private Sub txtDIEstado_Change() Handles txtDIEstado.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

  Private Sub txtDINumero_Change() Handles txtDINumero.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

  Private Sub txtDIOrgaoEmissor_Change() Handles txtDIOrgaoEmissor.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

  Private Sub txtNomeExtenso_Change() Handles txtNomeExtenso.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub


  Private Sub txtNroFilial_Change() Handles txtNroFilial.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

  Private Sub txtNroRegProfis_Change() Handles txtNroRegProfis.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

  Private Sub txtProfisNomeConselho_Change() Handles txtProfisNomeConselho.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

  Private Sub txtProfisRegiaoConselho_Change() Handles txtProfisRegiaoConselho.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

  Private Sub txtProfisSiglaConselho_Change() Handles txtProfisSiglaConselho.Change
    If Not fLoading Then
      CRTBAR1.CR_SetBarra("222112200")
    End If
  End Sub

#Region "Rotinas Publicas"

  ''' <summary>
  ''' Load6 must run before the toolbar and grid are configured. The header row is written into row
  ''' 0, and column 1 takes the grid width left after 1265 units. The grid is filled before Show.
  ''' </summary>
  Public Sub Exibe(ModoSelecao As Boolean, pCodigo As Integer)

    VB6Methods.Load6(Me)

    CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
    CRTBAR1.CR_PermiteSelecao = ModoSelecao
    CRTBAR1.CR_SetBarra("122222000")

    fModoExibe = ModoSelecao
    lCodOutorgante = pCodigo

    With grGrid
      .Cols = 2
      .Row = 0
      .Col = 0
      .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
      .ColWidth(0) = 950
      .Text = "Cód."
      .Col = 1
      .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
      .ColWidth(1) = .Width - 1265
      .Text = "Denominação"
    End With

    sCarregaGrade()

    Me.Show(0, Nothing)

  End Sub

  Public Sub MostraTituloTBar(Mostra As Boolean)
    CRTBAR1.CR_MostraTitulo(Mostra)
  End Sub

#End Region

#Region "Rotinas Privadas"

  ''' <summary>
  ''' Rows is reset to 1 and then set to Height / 230 so blank rows fill the visible area. For
  ''' example, a Height of 2300 gives 10 rows, and 12 records then grow Rows to 13.
  ''' </summary>
  Private Sub sCarregaGrade()

    Dim nRegAtual As Short

    On Error GoTo Erro_Sub

    Me.MousePointer = MousePointerConstants.vbHourglass
    fLoading = True

    With grGrid
      .Cols = 2
      .Rows = 1
      .Rows = .Height / 230
      Dim nContador As Short = 0

      With o77CadOutorgante
        ' The grid is filled from Outorgantes after Carrega(0). A Nothing collection leaves only
        ' blank rows.
        .Carrega(0)
        If Not .Outorgantes Is Nothing Then
          For Each o77Outorgante In .Outorgantes
            nContador += 1
            With grGrid
              If nContador > .Rows - 1 Then
                .Rows = nContador + 1
              End If
              .Row = nContador
              .Col = 0
              ' The "000#" format pads codes to four digits, so 7 is shown as "0007".
              .Text = VB6Methods.Format6(o77Outorgante.CodOutorgante, "000#", 0, 0)
              ' Remembers which grid row holds the requested code, for the preselection below.
              If lCodOutorgante = o77Outorgante.CodOutorgante Then
                nRegAtual = nContador
              End If
              .Col = 1
              .Text = o77Outorgante.NomeExtenso
            End With
            VB6Methods.DoEvents6()
          Next
        End If
      End With

      If nContador > 0 Then
        SSTab1.Enabled = True
        ' Preselection happens only in selection mode with a positive code. Pressing SELECT here
        ' raises Selecao and unloads the form at once. The flag is cleared so later reloads, such
        ' as CANCELA, do not auto-select.
        If fModoExibe And lCodOutorgante > 0 Then
          ' If the code is not in the list, nRegAtual stays 0 and nothing is selected.
          If nRegAtual > 0 Then
            sCarregaObjeto()
            grGrid.Row = nRegAtual
            grGrid.Col = 0
            grGrid.ColSel = grGrid.Cols - 1
            CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.tbSELECT)
          End If
          fModoExibe = False
        End If
      End If
    End With

Sai_Sub:

    fLoading = False
    Me.MousePointer = MousePointerConstants.vbDefault

    Exit Sub

Erro_Sub:

    J_sExibeMsg(Err, "Carga da Tela")
    Resume Sai_Sub

  End Sub

  ''' <summary>
  ''' Reloads o77CadOutorgante with lCodOutorgante and copies item 1 of that collection into the
  ''' fields. Carrega replaces the collection the grid was built from.
  ''' </summary>
  Private Sub sCarregaObjeto()

    On Error GoTo Erro_Sub

    Me.MousePointer = MousePointerConstants.vbHourglass
    fLoading = True

    With o77CadOutorgante
      .Carrega(lCodOutorgante)
      If Not .Outorgantes Is Nothing Then
        o77Outorgante = Me.o77CadOutorgante(1)
        With o77Outorgante
          txtCodOutorgante.Text = .CodOutorgante
          txtNroFilial.Text = .NroFilial
          ' The branch name is looked up from the code just placed in the text box.
          lblNroFilial.Caption = oModObj.CR_fGetNomeFilial(txtNroFilial.Text)
          txtNomeExtenso.Text = .NomeExtenso
          txtDINumero.Text = .DINumero
          mskDIDtEmissao.Text = .DIDtEmissao
          txtDIOrgaoEmissor.Text = .DIOrgaoEmissor
          txtDIEstado.Text = .DIEstado
          mskCPFNumeroDigito.Text = .CPFNumeroDigito
          txtProfisNomeConselho.Text = .ProfisNomeConselho
          txtProfisSiglaConselho.Text = .ProfisSiglaConselho
          txtProfisRegiaoConselho.Text = .ProfisRegiaoConselho
          txtNroRegProfis.Text = .NroRegProfis
          txtDenCargo.Text = .DenCargo
        End With
        ' A branch of 0 is shown as blank, so SALVA's branch check catches it.
        If Val(txtNroFilial.Text) = 0 Then
          txtNroFilial.Text = ""
        End If
      End If
    End With

Sai_Sub:

    fLoading = False
    Me.MousePointer = MousePointerConstants.vbDefault

    Exit Sub

Erro_Sub:

    J_sExibeMsg(Err, "Busca Dados")
    Resume Sai_Sub

  End Sub

  Private Sub sLimpaTela()

    On Error GoTo Erro_Sub

    Me.MousePointer = MousePointerConstants.vbHourglass
    fLoading = True

    txtCodOutorgante.Text = ""
    txtNroFilial.Text = ""
    lblNroFilial.Caption = ""
    txtNomeExtenso.Text = ""
    ' Each mask is removed before the text is emptied and set back afterwards, so the field comes
    ' back empty with its CPF or date mask in place.
    mskCPFNumeroDigito.Mask = ""
    mskCPFNumeroDigito.Text = ""
    mskCPFNumeroDigito.Mask = "999.999.999-99"
    txtDINumero.Text = ""
    mskDIDtEmissao.Mask = ""
    mskDIDtEmissao.Text = ""
    mskDIDtEmissao.Mask = "99/99/9999"
    txtDIOrgaoEmissor.Text = ""
    txtDIEstado.Text = ""
    txtProfisNomeConselho.Text = ""
    txtProfisSiglaConselho.Text = ""
    txtProfisRegiaoConselho.Text = ""
    txtNroRegProfis.Text = ""
    txtDenCargo.Text = ""

Sai_Sub:

    fLoading = False
    Me.MousePointer = MousePointerConstants.vbDefault

    Exit Sub

Erro_Sub:

    J_sExibeMsg(Err, "Limpeza da Tela")
    Resume Sai_Sub

  End Sub

#End Region

End Class
