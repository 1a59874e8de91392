' Maintains a register of prepostos on a form with a browse grid and a tab for including or
' editing one record. Toolbar clicks in CRTBAR1_Clicado drive the life cycle: INCLUI, EDITA,
' SALVA, EXCLUI and CANCELA, each followed by reloading the grid through sCarregaGrade. A record
' is either linked to an employee chosen in CRMATR1, with its data copied from the personnel
' object, or typed in by hand; lCodPessoa tells the two apart when saving. The flag fLoading is
' raised while code fills fields, so the many Change handlers only switch the toolbar to its
' edited pattern on user typing.
Imports VBLibrary

Imports CRCadPes80
Imports CRErro80
Imports CRSegMgr80

Partial Friend Class f77CadPreposto
    Inherits VB6Form

    ''' <summary>
    ''' Raised only from the SELECT toolbar button, carrying whatever preposto the form currently
    ''' holds, just before the form unloads.
    ''' </summary>
    Public Event Selecao(ByVal o77Preposto As PrcJud.o77Preposto)

    ''' <summary>
    ''' Passed with the title caption to CR_s77SetRPreviewDim in Form_Load.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    Dim oCRCadPes80 As CRCadastroDePessoal

    ''' <summary>
    ''' Holds the database settings assigned in Form_Load and is reused for every load, include,
    ''' edit, delete and next-code request.
    ''' </summary>
    Private o77CadPreposto As New o77CadPreposto
    ''' <summary>
    ''' Holds the record last loaded or built for saving; because sCarregaGrade uses it as its loop
    ''' variable, after a grid reload it refers to the last row listed.
    ''' </summary>
    Private o77Preposto As o77Preposto

    ''' <summary>
    ''' Current code: set by Exibe, by grid clicks (-1 when the header or an empty cell is clicked)
    ''' and by INCLUI from the next free code.
    ''' </summary>
    Dim lCodPreposto As Integer
    ''' <summary>
    ''' Person linked through CRMATR1; zero means the record is typed by hand, which is what SALVA
    ''' checks to decide whether the manual fields are stored.
    ''' </summary>
    Dim lCodPessoa As Integer

    ''' <summary>
    ''' Privilege key loaded in Form_Load and passed to every privilege check in the toolbar
    ''' handler.
    ''' </summary>
    Dim sUsrPrivInd As String = ""

    ''' <summary>
    ''' True while code fills or clears fields, so the Change handlers leave the toolbar alone.
    ''' </summary>
    Dim fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui or Edita on SALVA and the audit text; also keeps sCarregaObjeto from locking
    ''' CRMATR1 during an inclusion.
    ''' </summary>
    Dim fInclusao As Boolean
    ''' <summary>
    ''' One-shot request from Exibe to open the given code for editing once the grid first loads;
    ''' sCarregaGrade clears it after use.
    ''' </summary>
    Dim fModoExibe As Boolean

    ''' <summary>
    ''' Builds the four picklist buttons into one control array, so cmdPlist_Click receives index 0
    ''' to 3 and picks the list from it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlist = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPlist_000, cmdPlist_001, cmdPlist_002, cmdPlist_003})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Lets a caller show or hide the toolbar title after the form exists.
    ''' </summary>
    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)

        CRTBAR1.CR_MostraTitulo(Mostra)

    End Sub

    ''' <summary>
    ''' Entry point: loads the form, sets up toolbar and grid headings, fills the grid and shows the
    ''' form non-modally; ModoSelecao enables the SELECT button and, with a positive pCodigo, opens
    ''' that record for editing.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Integer)

        ' Loading first makes the controls exist before the toolbar and grid are configured below.
        VB6Methods.Load6(Me)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        ' The same pattern CANCELA and the grid header click apply, putting the toolbar in its
        ' browse state.
        CRTBAR1.CR_SetBarra("122222000")

        fModoExibe = ModoSelecao
        lCodPreposto = pCodigo

        ' Row 0 is the header; column 0 shows the code right-aligned and column 1 the name.
        With grGrid
            .Cols = 2
            .Row = 0
            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."
            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            ' The name column takes the rest of the width: with a grid 5000 wide it gets 3735,
            ' leaving 315 beyond the 950 code column.
            .ColWidth(1) = .Width - 1265
            .Text = "Denominação"
        End With

        ' The grid must be filled before showing, since sCarregaGrade also performs the
        ' open-for-edit requested by ModoSelecao.
        sCarregaGrade()

        Me.Show(0, Nothing)

    End Sub

    ''' <summary>
    ''' Switches between an employee-linked record and a hand-typed one, starting over each time
    ''' from a blank screen.
    ''' </summary>
    Private Sub chkUtilizaColaboradorCadastro_Click() Handles chkUtilizaColaboradorCadastro.Click

        sLimpaTela()

        ' sLimpaTela blanks the code box, so the current code is written back and any previous
        ' person link is dropped.
        txtCodPreposto.Text = lCodPreposto
        lCodPessoa = 0

        ' Checked: the data frame is locked and CRMATR1 unlocked, so a chosen employee supplies
        ' the data; unchecked: the frame opens for typing and the selector is locked and cleared.
        If chkUtilizaColaboradorCadastro.Value = VBRUN.CheckBoxConstants.vbChecked Then
            fraDados.Enabled = False
            CRMATR1.CR_iBloqueado = False
        Else
            fraDados.Enabled = True
            CRMATR1.CR_iBloqueado = True
            CRMATR1.CR_Reset()
        End If

    End Sub

    ''' <summary>
    ''' Opens the picklist for the button pressed; the index stored here comes back in PL1_Change,
    ''' where the same values 0 to 3 decide which field is filled.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)

        Dim oPL As CRPLst80.PL

        oPL = PL1

        oPL.DBClasse = HSIS.BDClasse
        oPL.DBConexao = HSIS.BDConexao

        oPL.Tipo = CRPLst80.crEnumTipoPickList.crTPlLista
        oPL.Indice = Index

        Select Case Index

            ' Buttons 0 and 3 share the state list; PL1_Change sends index 0 to the identity
            ' document state and 3 to the address state.
            Case 0, 3

                oPL.Titulo = "Unidades da Federação"
                oPL.Sql = "ESTADO"

            Case 1

                oPL.Sql = "ESTCIVIL"
                oPL.Titulo = "Estado Civil"

            Case 2

                oPL.Sql = "NACIONAL"
                oPL.Titulo = "Nacionalidades"

        End Select

        oPL.Ativa()

        oPL = Nothing

    End Sub

    ''' <summary>
    ''' Forwards errors from the employee selector to the common error display.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

        Dim iRetorno As Short

        iRetorno = oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)

    End Sub

    ''' <summary>
    ''' Runs when the employee selector answers; a failed or empty answer (Status false) unlinks the
    ''' person by zeroing lCodPessoa.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        Dim lMatricula As Integer

        Dim sCodEmpresa As String
        Dim sTpPessoaCodigo As String

        Dim iCandidato As Short

        Dim fPessoaFisica As Boolean

        sCodEmpresa = ""
        sTpPessoaCodigo = ""

        If Status Then

            With CRMATR1

                ' lCodPessoa is kept whatever the checkbox says, so SALVA will treat the record as
                ' linked whenever a person was chosen.
                lCodPessoa = .CR_oCodPessoa
                lMatricula = .CR_oMatricula

                ' Candidate flag and company are looked up by person code and handed to the
                ' personnel object, which needs them along with the registration number before its
                ' searches.
                iCandidato = oModObj.CR_f77GetmteCandidato(lCodPessoa)
                sCodEmpresa = oModObj.CR_fGetEmpresaPessoa(lCodPessoa)
                sTpPessoaCodigo = .CR_oTpPessoaCodigo

                fPessoaFisica = CBool(.CR_oTpPessoaFisica = CRSelMat80.crEnumTipoPessoa.crTPessoaFisica)

                ' Only in linked mode are the personnel data copied to the screen; these
                ' assignments run with fLoading false, so the Change handlers also switch the
                ' toolbar to its edited pattern.
                If chkUtilizaColaboradorCadastro.Value = VBRUN.CheckBoxConstants.vbChecked Then

                    With oCRCadPes80
                        .CR_EEMNroMatricula = lMatricula
                        .CR_EEMCandidato = iCandidato
                        .CR_EEMCodEmpresa = sCodEmpresa
                        .CR_PESTipoPessoa = sTpPessoaCodigo
                        .CR_iPessoaFisica = fPessoaFisica

                        .CR_EEMCodPessoa = lCodPessoa
                        ' The three searches run in this order after the keys above are set; the
                        ' properties read afterwards come from their results.
                        .CR_BuscaPessoa()
                        .CR_BuscaDadosFuncionais()
                        .CR_BuscaDadosPessoais()

                        txtNomeExtenso.Text = .CR_EEMNomeExtenso

                        txtDINumero.Text = .CR_PFIDINumero
                        mskDIDtEmissao.Text = .CR_PFIDIDataEmissao
                        txtDIOrgaoEmissor.Text = .CR_PFIDIOrgaoEmissor
                        txtDIEstado.Text = .CR_PFIDIEstado

                        mskCPFNumeroDigito.Text = .CR_PFICPFNumeroDigito

                        txtNacionalidade.Text = .CR_PFINacionalidade
                        ' The descriptions are fetched from the NACIONAL and ESTCIVIL lists, the
                        ' same ones the picklist buttons open.
                        lblDenNacionalidade.Caption = oModObj.CR_fGetDescrCarac("NACIONAL", VB6SpecialMethods.ByVal6(txtNacionalidade.Text))

                        txtEstadoCivil.Text = .CR_PFIEstadoCivil
                        lblDenEstadoCivil.Caption = oModObj.CR_fGetDescrCarac("ESTCIVIL", VB6SpecialMethods.ByVal6(txtEstadoCivil.Text))

                        txtEndRua.Text = .CR_PESEndRua
                        txtEndNumero.Text = .CR_PESEndNumero
                        txtEndComplem.Text = .CR_PESEndComplem
                        txtEndBairro.Text = .CR_PESEndBairro
                        txtEndCidade.Text = .CR_PESEndCidade
                        txtEndEstado.Text = .CR_PESEndEstado

                        mskEndCEP.Text = .CR_PESEndCEP

                    End With

                End If

            End With

        Else
            lCodPessoa = 0
        End If

    End Sub

    ''' <summary>
    ''' Dispatches toolbar buttons by key; every error goes to the handler at the end, which shows
    ''' it and resumes at the exit label to restore the mouse pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal button As VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo erro_CRTBAR1_Clicado

        Select Case button.Key

            Case "SAI"

                VB6Methods.Unload6(Me)

                Exit Sub

            Case "SELECT"

                ' Sends the held preposto to the listener, which can be Nothing if no record was
                ' loaded since the last save or delete.
                RaiseEvent Selecao(Me.o77Preposto)

                VB6Methods.Unload6(Me)

                Exit Sub

            Case "EDITA"

                ' Each action that changes or prints data first checks the matching privilege and
                ' quits silently when it is missing.
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPODEALTERAR, 0) Then
                    Exit Sub
                End If

                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True

                ' The same pattern a single grid click applies; EDITA keeps the fields already
                ' loaded by the grid click.
                CRTBAR1.CR_SetBarra("211211000")

                fInclusao = False

                ' The link mode of an existing record cannot be switched while editing.
                chkUtilizaColaboradorCadastro.Enabled = False

            Case "INCLUI"

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPODEALTERAR, 0) Then
                    Exit Sub
                End If

                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"

                CRTBAR1.CR_SetBarra("222212000")

                sLimpaTela()

                fInclusao = True

                ' The new code is requested before anything is saved, and shown in the code box.
                lCodPreposto = Me.o77CadPreposto.Proximo

                txtCodPreposto.Text = lCodPreposto

                chkUtilizaColaboradorCadastro.Enabled = True
                chkUtilizaColaboradorCadastro.Value = VBRUN.CheckBoxConstants.vbChecked
                ' Setting the value in code does not call the handler here, so it is called
                ' directly to apply linked mode on the cleared screen.
                chkUtilizaColaboradorCadastro_Click()

            Case "EXCLUI"

                Dim sCampos As String

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPODEEXCLUIR, 0) Then
                    Exit Sub
                End If

                ' Deletion is refused when any process refers to this code; Exit Select then jumps
                ' to the exit label, which resets the pointer.
                sCampos = "SELECT Numero FROM CPJ_PROCESSO "
                sCampos = sCampos & "WHERE CodPreposto = " & lCodPreposto

                If oModObj.CR_fNaoPodeExcluir(sCampos, "Cadastro de Processos") Then

                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRCRBtn_Desfazer)

                    Exit Select

                End If

                ' Deletes only after the user answers Yes; any other answer undoes like the
                ' blocked case.
                If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then

                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRCRBtn_Desfazer)

                    Exit Select

                End If

                Me.o77Preposto = New o77Preposto

                ' Only the code is needed to delete, and it is read from the code box rather than
                ' from lCodPreposto.
                Me.o77Preposto.CodPreposto = txtCodPreposto.Text
                Me.o77CadPreposto.Exclui(Me.o77Preposto)

                Me.o77Preposto = Nothing

                ' After the delete the undo button is clicked in code to return the form to its
                ' browse state.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRCRBtn_Desfazer)

            Case "SALVA"

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPODEALTERAR, 0) Then
                    Exit Sub
                End If

                ' An empty date is accepted; a partly typed or impossible date stops the save
                ' before the pointer changes, so no reset is needed.
                If Not VB6Methods.IsDate6(mskDIDtEmissao.FormattedText) And Trim(CRLib80.CRBiblioteca.GetTextBoxValue(mskDIDtEmissao)) <> "" Then
                    oErr.CR_Msg(22, 16, "Crítica")
                    mskDIDtEmissao.SetFocus()
                    Exit Sub
                End If

                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                Me.o77Preposto = New o77Preposto

                With Me.o77Preposto

                    .CodPreposto = txtCodPreposto.Text
                    .CodPessoa = lCodPessoa

                    ' A linked record stores only the two codes; name, documents and address are
                    ' copied only for hand-typed records.
                    If lCodPessoa = 0 Then

                        .NomeExtenso = txtNomeExtenso.Text
                        .DINumero = txtDINumero.Text
                        .DIDtEmissao = mskDIDtEmissao.FormattedText
                        .DIOrgaoEmissor = txtDIOrgaoEmissor.Text
                        .DIEstado = txtDIEstado.Text

                        ' The masked CPF and CEP are read through GetTextBoxValue, while the date
                        ' keeps its formatted text.
                        .CPFNumeroDigito = CRLib80.CRBiblioteca.GetTextBoxValue(mskCPFNumeroDigito)
                        .Nacionalidade = txtNacionalidade.Text
                        .EstadoCivil = txtEstadoCivil.Text

                        .EndRua = txtEndRua.Text
                        .EndNumero = txtEndNumero.Text
                        .EndComplem = txtEndComplem.Text
                        .EndBairro = txtEndBairro.Text
                        .EndCidade = txtEndCidade.Text
                        .EndEstado = txtEndEstado.Text
                        .EndCEP = CRLib80.CRBiblioteca.GetTextBoxValue(mskEndCEP)

                    End If

                End With

                If fInclusao Then
                    Me.o77CadPreposto.Inclui(Me.o77Preposto)
                Else
                    Me.o77CadPreposto.Edita(Me.o77Preposto)
                End If

                Me.o77Preposto = Nothing

                ' Audit entry, e.g. "o77CadPreposto/Inclui/Código: 12" after including code 12.
                oAudit.CR_Registra("o77CadPreposto/" + If(fInclusao, "Inclui/", "Edita/") + "Código: " + CStr(lCodPreposto))

                ' The undo button is clicked in code after saving to leave the edit tab.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRCRBtn_Desfazer)

            ' Leaves editing: clears fields, reloads the grid, restores the browse toolbar and
            ' disables the edit tab.
            Case "CANCELA"

                sLimpaTela()

                sCarregaGrade()

                CRTBAR1.CR_SetBarra("122222000")

                SSTab1.Tab = 0

                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False

                fInclusao = False

            Case "IMPRIME"

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPODEIMPRIMIR, 0) Then
                    Exit Sub
                End If

                ' Printing only passes the privilege check and lets pending events run.
                VB6Methods.DoEvents6()

        End Select

' Common exit for normal flow and for errors; resets the pointer set by SALVA.
Sai_CRTBAR1_Clicado:

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

erro_CRTBAR1_Clicado:

        J_sExibeMsg(Err(), "Operação")

        Resume Sai_CRTBAR1_Clicado

    End Sub

    ''' <summary>
    ''' Loads the record for lCodPreposto, taking the first item of the result, and puts it on
    ''' screen under fLoading so no field change marks the form as edited.
    ''' </summary>
    Private Sub sCarregaObjeto()

        Dim o77Prepostos As o77CadPreposto

        On Error GoTo erro_sCarregaObjeto

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        o77Prepostos = Me.o77CadPreposto

        o77Prepostos.Carrega(lCodPreposto)

        ' When nothing is found the screen keeps its previous contents.
        If Not o77Prepostos.Prepostos Is Nothing Then

            Me.o77Preposto = o77Prepostos.Item(1)

            With Me.o77Preposto

                txtCodPreposto.Text = .CodPreposto

                ' A positive person code means a linked record: the selector is pointed at the
                ' person and, outside an inclusion, locked against changes.
                If .CodPessoa > 0 Then

                    chkUtilizaColaboradorCadastro.Value = VBRUN.CheckBoxConstants.vbChecked

                    CRMATR1.CR_SetPessoa(.CodPessoa)

                    If Not fInclusao Then
                        CRMATR1.CR_iBloqueado = True
                    End If

                Else

                    ' A hand-typed record clears the selector and fills the fields from the stored
                    ' values, with descriptions looked up as in CRMATR1_Resposta.
                    chkUtilizaColaboradorCadastro.Value = VBRUN.CheckBoxConstants.vbUnchecked
                    CRMATR1.CR_Reset()

                    txtNomeExtenso.Text = .NomeExtenso

                    txtDINumero.Text = .DINumero
                    mskDIDtEmissao.Text = .DIDtEmissao
                    txtDIOrgaoEmissor.Text = .DIOrgaoEmissor
                    txtDIEstado.Text = .DIEstado

                    mskCPFNumeroDigito.Text = .CPFNumeroDigito

                    txtNacionalidade.Text = .Nacionalidade
                    lblDenNacionalidade.Caption = oModObj.CR_fGetDescrCarac("NACIONAL", VB6SpecialMethods.ByVal6(txtNacionalidade.Text))

                    txtEstadoCivil.Text = .EstadoCivil
                    lblDenEstadoCivil.Caption = oModObj.CR_fGetDescrCarac("ESTCIVIL", VB6SpecialMethods.ByVal6(txtEstadoCivil.Text))

                    txtEndRua.Text = .EndRua
                    txtEndNumero.Text = .EndNumero
                    txtEndComplem.Text = .EndComplem
                    txtEndBairro.Text = .EndBairro
                    txtEndCidade.Text = .EndCidade
                    txtEndEstado.Text = .EndEstado
                    mskEndCEP.Text = .EndCEP

                End If

            End With

        End If

        o77Prepostos = Nothing

' Reached on success and after errors, so fLoading is always lowered and the pointer restored.
Sai_sCarregaObjeto:

        fLoading = False

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

erro_sCarregaObjeto:

        J_sExibeMsg(Err(), "Busca Dados")

        Resume Sai_sCarregaObjeto

    End Sub

    ''' <summary>
    ''' Rebuilds the list of prepostos with code and name, then, when Exibe asked for it, opens the
    ''' requested code for editing.
    ''' </summary>
    Private Sub sCarregaGrade()

        On Error GoTo erro_sCarregaGrade

        Dim o77Prepostos As o77CadPreposto
        Dim oMatrExterna As oMatrExterna

        Dim iLinha As Short

        Dim iPos As Short

        Dim sNome As String

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        With grGrid

            .Cols = 2
            .Rows = 1
            ' Pre-sizes the grid to the rows that fit: a grid 2300 high gets 10 rows, the header
            ' plus 9 blank lines.
            .Rows = .Height / 230

            iLinha = 0

            o77Prepostos = Me.o77CadPreposto
            ' Loads with code 0 and lists whatever collection results; the same object is reused
            ' by sCarregaObjeto.
            o77Prepostos.Carrega(0)

            If Not o77Prepostos.Prepostos Is Nothing Then

                ' The form field is the loop variable, so each row's record is reachable through
                ' Me.o77Preposto inside the loop.
                For Each Me.o77Preposto In o77Prepostos.Prepostos

                    iLinha = iLinha + 1

                    ' Grows the grid one row at a time once the pre-sized rows are used; with 10
                    ' rows, the tenth preposto makes it 11.
                    If iLinha > .Rows - 1 Then
                        .Rows = iLinha + 1
                    End If

                    .Row = iLinha

                    .Col = 0
                    ' Pads codes to at least four digits: 7 shows as 0007, 12345 stays 12345; grid
                    ' clicks read this text back as the code.
                    .Text = VB6Methods.Format6(Me.o77Preposto.CodPreposto, "000#", 0, 0)

                    ' Remembers the row of the requested code for the selection below; if absent,
                    ' iPos stays 0, the header row.
                    If lCodPreposto = Me.o77Preposto.CodPreposto Then
                        iPos = iLinha
                    End If

                    sNome = Me.o77Preposto.NomeExtenso

                    ' Linked records show the current name of the person; the stored name is kept
                    ' when the lookup returns a nonzero Retorno.
                    If Me.o77Preposto.CodPessoa > 0 Then

                        oMatrExterna = New oMatrExterna

                        oMatrExterna.BD = HSIS.BDConexao
                        oMatrExterna.TipoBanco = HSIS.BDClasse

                        oMatrExterna.CodPessoa = Me.o77Preposto.CodPessoa

                        oMatrExterna.BuscaPessoa()

                        If oMatrExterna.Retorno = 0 Then
                            sNome = oMatrExterna.NomeExtenso
                        End If

                        oMatrExterna = Nothing

                    End If

                    .Col = 1
                    .Text = sNome

                    ' Lets the form repaint and stay responsive during long lists.
                    VB6Methods.DoEvents6()

                Next

            End If

            o77Prepostos = Nothing

            ' With no rows the tab control keeps its current enabled state and no record is
            ' opened.
            If iLinha > 0 Then

                SSTab1.Enabled = True

                ' Opens the code passed to Exibe, selects its whole row and presses Edit, then
                ' clears the request so later reloads do not repeat it.
                If fModoExibe And lCodPreposto > 0 Then

                    sCarregaObjeto()

                    grGrid.Row = iPos
                    grGrid.Col = 0
                    grGrid.ColSel = grGrid.Cols - 1

                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRCRBtn_Editar)

                    fModoExibe = False

                End If

            End If

        End With

Sai_sCarregaGrade:

        fLoading = False

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

erro_sCarregaGrade:

        J_sExibeMsg(Err(), "Carga da Tela")

        Resume Sai_sCarregaGrade

    End Sub

    ''' <summary>
    ''' Blanks every field and description under fLoading so clearing does not switch the toolbar to
    ''' its edited pattern.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo erro_sLimpaTela

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        txtCodPreposto.Text = ""

        CRMATR1.CR_Reset()

        txtNomeExtenso.Text = ""

        ' Each mask is dropped before blanking and set again afterwards, leaving the field empty
        ' with its mask in place.
        mskCPFNumeroDigito.Mask = ""
        mskCPFNumeroDigito.Text = ""
        mskCPFNumeroDigito.Mask = "999.999.999-99"

        txtDINumero.Text = ""

        mskDIDtEmissao.Mask = ""
        mskDIDtEmissao.Text = ""
        mskDIDtEmissao.Mask = "99/99/9999"

        txtDIOrgaoEmissor.Text = ""
        txtDIEstado.Text = ""

        txtNacionalidade.Text = ""
        lblDenNacionalidade.Caption = ""

        txtEstadoCivil.Text = ""
        lblDenEstadoCivil.Caption = ""

        txtEndRua.Text = ""
        txtEndNumero.Text = ""
        txtEndComplem.Text = ""
        txtEndBairro.Text = ""
        txtEndCidade.Text = ""
        txtEndEstado.Text = ""

        mskEndCEP.Mask = ""
        mskEndCEP.Text = ""
        mskEndCEP.Mask = "99999-999"

Sai_sLimpaTela:

        fLoading = False

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

erro_sLimpaTela:

        J_sExibeMsg(Err(), "Limpeza da Tela")

        Resume Sai_sLimpaTela

    End Sub

    ''' <summary>
    ''' Wires the data object and employee selector to the session connection, fixes the screen
    ''' layout and connects the personnel object.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Dim sParam As String = ""

        setaHelpContextID(Me)

        With Me.o77CadPreposto
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

        ' The selector is set to employees, natural persons, any situation, with selection
        ' allowed, before it is started.
        With MATRIC
            .Candidato = 0
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crCEmpregado
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crTPessoaFisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodos
            .PermiteSelecao = True
        End With

        CR_fStartMATRIC(CRMATR1)

        Me.Icon = FMDI.Icon

        J_SetLeftPos(Me, 0)

        CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

        SSTab1.Tab = 0

        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False

        ' Privilege key used by every toolbar check.
        sUsrPrivInd = J_CPJ.P_Priv.CadPreposto

        oCRCadPes80 = New CRCadastroDePessoal


        With oCRCadPes80
            .CR_iDBClasse = HSIS.BDClasse
            .CR_iDBConectStr = HSIS.BDCnxString

            ' If the personnel connection fails, loading stops here: CRMATR1 is not locked and the
            ' screen is not cleared.
            If .CR_Conecta Then

                oFAD.CR_fGetOpcaoModulo(4, 0, sParam)

                ' Module option read into sParam; exactly "1" after trimming turns admission
                ' approval on both in the personnel object and in the shared I_AprovAdmissao, any
                ' other value turns it off.
                If Trim(sParam) = "1" Then
                    .CR_iAprovAdmissao = 1
                    I_AprovAdmissao = 1
                Else
                    .CR_iAprovAdmissao = 0
                    I_AprovAdmissao = 0
                End If

            Else

                Exit Sub

            End If
        End With

        CRMATR1.CR_iBloqueado = True

        sLimpaTela()

    End Sub

    ''' <summary>
    ''' Errors are ignored so unloading always completes and releases the objects.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        J_SetLeftPos(Me, 1)

        oCRCadPes80 = Nothing

        Me.o77CadPreposto = Nothing
        Me.o77Preposto = Nothing

    End Sub

    ''' <summary>
    ''' A click on a data row loads that record and selects the row; a header or empty row clears
    ''' the selection with -1.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click

        With grGrid

            .Col = 0

            If .Text = "" Or .Row = 0 Then

                lCodPreposto = -1
                CRTBAR1.CR_SetBarra("122222000")

            Else
                ' The padded text is converted back to the code, so "0007" becomes 7.
                lCodPreposto = .Text
                txtCodPreposto.Text = lCodPreposto
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("211211000")
                .ColSel = .Cols - 1
            End If

        End With

    End Sub

    ''' <summary>
    ''' Like a single click, but presses Edit at once to open the record on the edit tab.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick

        With grGrid

            .Col = 0

            If .Text = "" Or .Row = 0 Then
                lCodPreposto = -1
                CRTBAR1.CR_SetBarra("122222000")
            Else
                lCodPreposto = .Text
                txtCodPreposto.Text = lCodPreposto
                sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRCRBtn_Editar)
                .ColSel = .Cols - 1
            End If

        End With
    End Sub

    ' Tratamento de Mudancas em Mascaras/Textos/Outros

    Private Sub mskCPFNumeroDigito_Change() Handles mskCPFNumeroDigito.Change
        ' Any user change to a field applies the edited toolbar pattern; during code-driven fills
        ' fLoading suppresses it.
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub mskDIDtEmissao_Change() Handles mskDIDtEmissao.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    ''' <summary>
    ''' Enter (key code 13) in the CEP looks up the street; on success street, neighborhood, city
    ''' and state are overwritten, on failure nothing changes.
    ''' </summary>
    Private Sub mskEndCEP_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short) Handles mskEndCEP.KeyDown

        If KeyCode = 13 Then
            If CR_f77BuscaLogradouro(txtEndRua.Text, CRLib80.CRBiblioteca.GetTextBoxValue(mskEndCEP), I_LogrCep) Then
                txtEndRua.Text = I_LogrCep.NoLogr
                txtEndBairro.Text = I_LogrCep.Bairro
                txtEndCidade.Text = I_LogrCep.Cidade
                txtEndEstado.Text = I_LogrCep.UnidFed
            End If
        End If

    End Sub

    ''' <summary>
    ''' Receives the picklist result for the button index stored in cmdPlist_Click; a positive
    ''' status fills code and description, otherwise the same fields are blanked.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status Then
            Select Case Indice
                Case 0
                    txtDIEstado.Text = PL1.Retorno1
                Case 1
                    txtEstadoCivil.Text = PL1.Retorno1
                    lblDenEstadoCivil.Caption = PL1.Retorno2
                Case 2
                    txtNacionalidade.Text = PL1.Retorno1
                    lblDenNacionalidade.Caption = PL1.Retorno2
                Case 3
                    txtEndEstado.Text = PL1.Retorno1
            End Select
        Else
            Select Case Indice
                Case 0
                    txtDIEstado.Text = ""
                Case 1
                    txtEstadoCivil.Text = ""
                    lblDenEstadoCivil.Caption = ""
                Case 2
                    txtNacionalidade.Text = ""
                    lblDenNacionalidade.Caption = ""
                Case 3
                    txtEndEstado.Text = ""
            End Select
        End If

        ' Restores the pointer whether or not a value was chosen.
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Picklist errors go to the common error handler and the pointer is restored.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Leaving the edit tab by clicking another tab presses undo, abandoning the inclusion or edit.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRCRBtn_Desfazer)
        End If

    End Sub

    Private Sub txtDIEstado_Change() Handles txtDIEstado.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtDINumero_Change() Handles txtDINumero.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtDIOrgaoEmissor_Change() Handles txtDIOrgaoEmissor.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtEndBairro_Change() Handles txtEndBairro.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtEndCidade_Change() Handles txtEndCidade.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtEndComplem_Change() Handles txtEndComplem.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtEndEstado_Change() Handles txtEndEstado.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtEndNumero_Change() Handles txtEndNumero.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtEndRua_Change() Handles txtEndRua.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtEstadoCivil_Change() Handles txtEstadoCivil.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtNacionalidade_Change() Handles txtNacionalidade.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

    Private Sub txtNomeExtenso_Change() Handles txtNomeExtenso.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("222112200")
    End Sub

End Class
