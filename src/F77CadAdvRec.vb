' Maintains the lawyers linked to the claimant side of one case number. It lists them in a grid,
' loads a clicked row into the detail fields, and adds, edits or deletes links through oCadADVR.
' New lawyers are picked through an f77CadAdvogado lookup form. The caller sets NumeroProcesso and
' TipoCnjTst and then calls Exibe. Every grid reload recounts the preponderant lawyers, and
' QueryUnload keeps the form open unless exactly one is flagged whenever any exist. After each
' save or delete, the preponderant lawyer is copied into f77CadProcesso's claimant-lawyer fields.
Imports VBLibrary

Friend Class F77CadAdvRec
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Gets its database class and connection in Form_Load, so Carrega, Inclui, Edita and Exclui
    ''' work only after the form has loaded.
    ''' </summary>
    Private oCadADVR As o77CadProcAdvRec = New o77CadProcAdvRec
    ''' <summary>
    ''' Current link record, sent with the Selecao event; the For Each loops in sCarregaGrade and
    ''' sCarregaObjeto overwrite it, so after a grid reload it holds the last row.
    ''' </summary>
    Private oADVR As o77AdvRec = New o77AdvRec
    Private oCadProc As o77CadProcesso = New o77CadProcesso
    Private oProc As o77Processo = New o77Processo
    Private Advogado As o77Advogado
    Private WithEvents fCadAdv As f77CadAdvogado
    Public Event Selecao(ByVal oADVR As o77AdvRec)
    Private oAudit As CRAudit80.CRTrilhaAuditoria = New CRAudit80.CRTrilhaAuditoria
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' Set while fields are filled by code so the Change and Click handlers don't switch the
    ''' toolbar into edit state.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui versus Edita on SALVA; only the INCLUI button sets it, and EDITA and CANCELA
    ''' clear it.
    ''' </summary>
    Private fInclusao As Boolean
    Private fModoExibe As Boolean
    Private lCodPessoa As Integer
    Private mNumero As String = ""
    Private sTipoPessoa As String = ""
    ''' <summary>
    ''' Set only when the lookup is opened from cmdAdvDef, and it gates whether the lookup's
    ''' selection is copied into the fields.
    ''' </summary>
    Private fAdvRec As Boolean
    ''' <summary>
    ''' This counter and iTotAdv are rebuilt on each sCarregaGrade and read by QueryUnload to
    ''' validate the flag before closing.
    ''' </summary>
    Private iNroPrepond As Short
    Private iTotAdv As Short
    ''' <summary>
    ''' Code of the last preponderant lawyer met in grid order, passed to AtualizaPrep on unload.
    ''' </summary>
    Private scodAdvReclam As String = ""
    Private mTipoCnjTst As Short

    ''' <summary>
    ''' Must be set before Exibe, which copies it into both case-number boxes and loads the grid
    ''' from it.
    ''' </summary>
    Public WriteOnly Property NumeroProcesso() As String
        Set(ByVal sNumProc As String)
            mNumero = sNumProc
        End Set
    End Property
    ''' <summary>
    ''' Value 1 or 2 picks a display mask in Exibe; any other value shows the number unformatted.
    ''' </summary>
    Public WriteOnly Property TipoCnjTst() As Short
        Set(ByVal sTipoCnjTst As Short)
            mTipoCnjTst = sTipoCnjTst
        End Set
    End Property

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    Public Sub Exibe(ByVal ModoSelecao As Boolean)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222220")
        fModoExibe = ModoSelecao
        TxProcesso.Text = mNumero
        If mTipoCnjTst = 1 Then
            ' Mask of 20 placeholders, so "00012345620235010001" shows as
            ' "0001234.56.2023.5.01.0001".
            TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
        ElseIf mTipoCnjTst = 2 Then
            TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
        Else
            TxProcessoEd.Text = mNumero
        End If

        ' Header row only; column 4 has zero width and holds the lawyer code that the click
        ' handlers read back.
        With grGrid
            .Cols = 5
            .Row = 0
            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 1150
            .Text = "OAB"
            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(1) = 5080
            .Text = "Nome"
            .Col = 2
            .ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
            .ColWidth(2) = 1150
            .Text = "Telefone"
            .Col = 3
            .ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
            .ColWidth(3) = 800
            .Text = "Prepond."
            .Col = 4
            .ColWidth(4) = 0
        End With

        Call sCarregaGrade()
        Me.Show(0, Nothing)
    End Sub

    ''' <summary>
    ''' Errors in any branch jump to L1, which reports them and resumes at L0 to restore the mouse
    ''' pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button)
        On Error GoTo L1
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oADVR)
                Unload6(Me)
                Exit Sub
            Case "EDITA"
                ' A missing privilege leaves the form and toolbar unchanged.
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                fInclusao = False
                CRTBAR1.CR_SetBarra("2112100")
            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                sLimpaTela()
                fInclusao = True
                txcodAdvReclam.Enabled = True
                cmdAdvDef.Enabled = True
                CRTBAR1.CR_SetBarra("2222100")
                cmdAdvDef.SetFocus()
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivDelete, 0) Then Exit Sub
                ' Any answer other than Yes triggers the Cancel button, which resets the fields
                ' and reloads the grid.
                If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
                    Exit Select
                End If
                ' Deletes the link for the code in the text box, which a grid click has loaded.
                oADVR.Processo = mNumero
                oADVR.codAdvReclam = txcodAdvReclam.Text
                oCadADVR.Exclui(oADVR)
                oAudit.CR_Registra("Cad. Processos/Exclui/Adv. Reclamante/Processo: " & mNumero & " Advogado: " & txcodAdvReclam.Text)
                sCarregaAdvReclamante(mNumero)
                ' Triggering Cancel runs the CANCELA branch, whose grid reload recomputes the
                ' preponderant counters after the change.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                ' Rejected early because grid loading later converts the code with CShort.
                If Not VB6Methods.IsNumeric6(txcodAdvReclam.Text) Then
                    oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    Exit Sub
                End If
                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                With oADVR
                    .Processo = mNumero
                    .codAdvReclam = txcodAdvReclam.Text
                    .Preponderante = chkPreponderante.Value
                End With
                ' Either call is followed by a refresh of the main form's claimant-lawyer fields.
                If fInclusao Then oCadADVR.Inclui(oADVR) Else oCadADVR.Edita(oADVR)
                oAudit.CR_Registra("Cad. Processos/" & If(fInclusao, "Inclui", "Edita") & "/Adv. Reclamante/Processo: " & mNumero & " Advogado: " & txcodAdvReclam.Text)
                sCarregaAdvReclamante(mNumero)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222220")
                fInclusao = False
                sLimpaTela()
                sCarregaGrade()
        End Select
L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        J_sExibeMsg(Err, "Operação")
        Resume L0
    End Sub

    Private Sub chkPreponderante_Click() Handles chkPreponderante.Click
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
    End Sub

    ''' <summary>
    ''' Loads the link for the code in the text box and fills the detail fields, then disables the
    ''' code box and lookup button so an edit cannot change the key.
    ''' </summary>
    Private Sub sCarregaObjeto()
        Dim oAdv As New o77CadAdvogado
        oAdv.BDClasse = HSIS.BDClasse
        oAdv.BDConexao = HSIS.BDConexao
        Advogado = New o77Advogado
        On Error GoTo L1
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadADVR
            .Carrega(mNumero, txcodAdvReclam.Text)
            If Not .AdvRecl Is Nothing Then
                ' Only the first item of the loaded collection is used.
                oADVR = .Item(1)
                ' A code above the Short range raises an error here, which the handler reports.
                oAdv.Carrega(CShort(oADVR.codAdvReclam), 0)
                ' Each matching lawyer overwrites the same fields, so the last one wins.
                For Each Advogado In oAdv.Advogados
                    With oADVR
                        txcodAdvReclam.Text = .codAdvReclam
                        txNumero.Text = Advogado.OAB
                        txTelefone.Text = Advogado.Telefone
                        lblAdvDefesa.Caption = Advogado.Nome
                        If .Preponderante Then
                            chkPreponderante.Value = VBRUN.CheckBoxConstants.vbChecked
                        Else
                            chkPreponderante.Value = VBRUN.CheckBoxConstants.vbUnchecked
                        End If
                    End With
                Next Advogado
            End If
        End With
        txcodAdvReclam.Enabled = False
        cmdAdvDef.Enabled = False
L0:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        J_sExibeMsg(Err, "Busca Dados")
        Resume L0
    End Sub

    Private Sub sCarregaGrade()
        On Error GoTo L1
        Dim li As Short
        Dim oAdv As New o77CadAdvogado
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With Me.grGrid
            .Cols = 5
            ' Dropping to one row clears old data, then pre-sizes blank rows to fill the control;
            ' a height of 2300 gives 10 rows.
            .Rows = 1
            .Rows = CInt(grGrid.Height / 230)
        End With

        With oAdv
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

        li = 0
        iNroPrepond = 0
        iTotAdv = 0
        Advogado = New o77Advogado
        With oCadADVR
            .Carrega(mNumero, "")
            Advogado = New o77Advogado
            For Each oADVR In .AdvRecl
                li = li + 1
                oAdv.Carrega(CShort(oADVR.codAdvReclam), 0)
                For Each Advogado In oAdv.Advogados
                    With grGrid
                        ' Grows the grid past the pre-sized rows when there are more links.
                        If li > .Rows - 1 Then .Rows = li + 1
                        .Row = li
                        .Col = 0
                        .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        .Text = Advogado.OAB
                        .Col = 1
                        .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        .Text = Advogado.Nome
                        .Col = 2
                        .ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        .Text = Advogado.Telefone
                        .Col = 3
                        .ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        ' Zero shows "Não"; any nonzero value counts as preponderant.
                        If oADVR.Preponderante = 0 Then
                            .Text = "Não"
                        Else
                            .Text = "Sim"
                            iNroPrepond += 1
                            scodAdvReclam = oADVR.codAdvReclam
                        End If
                        ' Counts one per lawyer returned, not one per link.
                        iTotAdv += 1
                        .Col = 4
                        .Text = oADVR.codAdvReclam
                    End With
                    ' Lets the UI repaint during long loads.
                    VBLibrary.VB6Methods.DoEvents6()
                Next Advogado
            Next
        End With
L0:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        J_sExibeMsg(Err, "Carga da Tela")
        Resume L0
        Resume
    End Sub

    Private Sub sLimpaTela()
        On Error GoTo L1
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        txcodAdvReclam.Text = ""
        lblAdvDefesa.Caption = ""
        txNumero.Text = ""
        txTelefone.Text = ""
        chkPreponderante.Value = VBRUN.CheckBoxConstants.vbUnchecked
L0:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        J_sExibeMsg(Err, "Limpeza da Tela")
        Resume L0
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        J_SetLeftPos(Me, 0)
        With oCadADVR
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With
        fCadAdv = New f77CadAdvogado
    End Sub

    ''' <summary>
    ''' Cancel = -1 keeps the form open; for example, two lawyers with none flagged hit the second
    ''' message.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        If iNroPrepond > 1 Then
            VBLibrary.VB6Methods.MsgBox6("Há mais de um advogado preponderante assinalado. Somente um é admitido!", MsgBoxStyle.Critical, "Crítica")
            Cancel = -1
            Exit Sub
        End If
        If iNroPrepond = 0 And iTotAdv >= 1 Then
            VBLibrary.VB6Methods.MsgBox6("Deve haver um Advogado preponderante assinalado!", MsgBoxStyle.Critical, "Crítica")
            Cancel = -1
            Exit Sub
        End If
        If iTotAdv > 1 Then
            ' Runs only with more than one lawyer, passing the code of the flagged one.
            oCadADVR.AtualizaPrep(TxProcesso.Text, scodAdvReclam, 2)
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        J_SetLeftPos(Me, 1)
        oCadADVR = Nothing
        oADVR = Nothing
    End Sub

    ''' <summary>
    ''' Reads the hidden code column of the clicked row; an empty row clears the code instead of
    ''' loading.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 4
            If .Text = "" Then
                txcodAdvReclam.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                txcodAdvReclam.Text = CStr(.Text)
                Call sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112100")
                ' Widens the selection to the whole row.
                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
        fCadAdv = Nothing
    End Sub

    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 4
            If .Text = "" Then
                txcodAdvReclam.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                txcodAdvReclam.Text = CStr(.Text)
                Call sCarregaObjeto()
                ' Same as a single click but also presses Alterar to enter edit mode at once.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBAlterar)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    Private Sub cmdAdvDef_Click() Handles cmdAdvDef.Click
        ' Each click opens a fresh lookup form.
        Unload6(fCadAdv)
        fCadAdv = New f77CadAdvogado
        fAdvRec = True
        fCadAdv.Exibe(True, 0, 2)
    End Sub

    ''' <summary>
    ''' Filling the code box outside fLoading fires its Change handler, which switches the toolbar
    ''' to edit state.
    ''' </summary>
    Private Sub fCadAdv_Selecao(ByVal Advogado As o77Advogado) Handles fCadAdv.Selecao
        If fAdvRec Then
            txcodAdvReclam.Text = CStr(Advogado.Codigo)
            lblAdvDefesa.Caption = Advogado.Nome
            txTelefone.Text = Advogado.Telefone
            txNumero.Text = Advogado.OAB
        End If
    End Sub

    Private Sub txcodAdvReclam_Change() Handles txcodAdvReclam.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")

    End Sub

    Private Sub txNumero_Change() Handles txNumero.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")

    End Sub

    Private Sub txTelefone_Change() Handles txTelefone.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")

    End Sub

    ''' <summary>
    ''' Finds the claimant lawyer flagged by the threshold and shows its code and name on
    ''' f77CadProcesso.
    ''' </summary>
    Private Sub sCarregaAdvReclamante(ByVal pNumeroProc As String)

        Dim tRst As ADODB.Recordset

        Dim tSQL As String = "SELECT codAdvReclam FROM CPJ_PROCESSO_ADV_RECLAMANTE"
        Dim oAdvReclam As o77RecmteColab = New o77RecmteColab

        f77CadProcesso.txCodAdvRecte.Text = ""
        f77CadProcesso.lblAdvRecte.Caption = ""

        ' Brackets and apostrophes are removed from the number before it is embedded, so a number
        ' containing them is matched without them.
        tSQL += " WHERE Processo =$[" & Replace(Replace(pNumeroProc, "]", ""), "'", "") & "]"
        tSQL += " AND Preponderante >= %1"

        With oSQL
            ' The $[...] and %1 tokens are turned into real SQL by oSQL.CR_Traduz; on failure
            ' error 1019 is raised with its message and the generated SQL.
            If .CR_Traduz(tSQL, False) Then
                tRst = HSIS.BDConexao.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, "sCarregaObjeto", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With

        ' Only the first row is used; with no rows, the main form fields stay blank as cleared
        ' above.
        If Not tRst.EOF Then
            f77CadProcesso.txCodAdvRecte.Text = "" & tRst.Fields("codAdvReclam").Value
            f77CadProcesso.lblAdvRecte.Caption = J_fNomeAdvogado(tRst.Fields("codAdvReclam").Value)
        End If
        tRst.Close()

    End Sub

End Class
