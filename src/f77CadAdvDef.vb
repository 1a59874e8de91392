''' <summary>
''' Maintains the list of defense lawyers linked to one case number and lets the user add, edit,
''' delete or pick one of them. The caller sets NumeroProcesso and TipoCnjTst, then calls Exibe,
''' which fills the grid through sCarregaGrade before showing the form. Clicking a row copies its
''' hidden key into txcodAdvDefesa and sCarregaObjeto fills the detail fields, which the toolbar
''' actions SALVA and EXCLUI then write back through oCadADVD. The fLoading flag keeps programmatic
''' field updates from marking the form as edited. On closing, the preponderant-lawyer counters
''' gathered by sCarregaGrade decide whether the form may close.
''' </summary>
Friend Class f77CadAdvDef
      Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Every database call on the defense lawyers of the case goes through this object; Form_Load
    ''' gives it its connection settings.
    ''' </summary>
    Dim oCadADVD As New o77CadProcAdvDef
    ''' <summary>
    ''' Shared current record: the grid loop, a row click and the SALVA and EXCLUI steps all
    ''' overwrite it, so SELECT hands out whichever record was set last.
    ''' </summary>
    Dim oADVD As New o77AdvDef
    Dim Advogado As o77Advogado
    ''' <summary>
    ''' Lawyer picker form; its Selecao event fills the detail fields, and grGrid_Click sets it to
    ''' Nothing, which detaches that handler until cmdAdvDef_Click creates a new one.
    ''' </summary>
    Dim WithEvents fCadAdv As f77CadAdvogado

    Public Event Selecao(ByVal oADVD As PrcJud.o77AdvDef)

    Dim oCadProc As New o77CadProcesso
    Dim oProc As New o77Processo
    Dim oAudit As New CRAudit80.CRTrilhaAuditoria
    Dim sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code fills or clears controls, so the Change and Click handlers don't switch the
    ''' toolbar to its edited layout.
    ''' </summary>
    Dim fLoading As Boolean
    ''' <summary>
    ''' Chooses between Inclui and Edita when SALVA runs; set by INCLUI and cleared by EDITA and
    ''' CANCELA.
    ''' </summary>
    Dim fInclusao As Boolean

    Dim fModoExibe As Boolean
    Dim lCodPessoa As Integer
    Dim mNumero As String = ""
    Dim sTipoPessoa As String = ""

    Dim fAdvDef As Boolean
    ''' <summary>
    ''' Counters and the last preponderant code, rebuilt on each grid load and checked by
    ''' Form_QueryUnload.
    ''' </summary>
    Dim iNroPrepond As Int16
    Dim iTotAdv As Int16
    Dim scodAdvDefesa As String = ""
    ''' <summary>
    ''' Picks the mask Exibe uses to display the case number; any value other than 1 or 2 shows it
    ''' unformatted.
    ''' </summary>
    Dim mTipoCnjTst As Short

    Public WriteOnly Property TipoCnjTst() As Short
        Set(ByVal pValor As Short)
            mTipoCnjTst = pValor
        End Set
    End Property

    Public WriteOnly Property NumeroProcesso() As String
        Set(ByVal pValor As String)
            mNumero = pValor
        End Set
    End Property

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' TipoCnjTst and NumeroProcesso must be set first, because this method formats the number and
    ''' loads the grid from them before showing the form.
    ''' </summary>
    Public Shadows Sub Exibe(ByVal ModoSelecao As Boolean)
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

        CRTBAR1.CR_ModeloNovo = True

        CRTBAR1.CR_PermiteSelecao = ModoSelecao

        CRTBAR1.CR_SetBarra("1222220")

        fModoExibe = ModoSelecao

        Me.TxProcesso.Text = mNumero

        ' With type 1, a 20-character number is shown as groups of 7, 2, 4, 1, 2 and 4 characters
        ' separated by dots; type 2 uses hyphen-separated groups of 5, 4, 3, 2, 2 and 1.
        If mTipoCnjTst = 1 Then
            Me.TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
        ElseIf mTipoCnjTst = 2 Then
            Me.TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
        Else
            Me.TxProcessoEd.Text = mNumero
        End If

        With grGrid
            .Cols = 5

            .Row = 0

            .Col = 0
            .ColAlignment(0) = 7
            .ColWidth(0) = 1150
            .Text = "OAB"

            .Col = 1
            .ColAlignment(1) = 2
            .ColWidth(1) = 5080
            .Text = "Nome"

            .Col = 2
            .ColAlignment(2) = 5
            .ColWidth(2) = 1150
            .Text = "Telefone"

            .Col = 3
            .ColAlignment(3) = 5
            .ColWidth(3) = 800
            .Text = "Prepond."


            ' Width 1 hides this column; it holds each row's lawyer code, which the click handlers
            ' read to find the record.
            .Col = 4
            .ColWidth(4) = 1

        End With

        sCarregaGrade()

        Me.Show(0, Nothing)
    End Sub

    ''' <summary>
    ''' Each toolbar action is dispatched by its key; runtime errors show a message, and the Sair
    ''' block restores the default mouse pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button)
        On Error GoTo Trata_Erro
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oADVD)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "EDITA"
                ' Without the update privilege the action stops here, before the mouse pointer has
                ' been changed.
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                fInclusao = False
                CRTBAR1.CR_SetBarra("2112100")
            Case "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                sLimpaTela()
                fInclusao = True
                txcodAdvDefesa.Enabled = True
                cmdAdvDef.Enabled = True
                CRTBAR1.CR_SetBarra("2222100")
                cmdAdvDef.SetFocus()
            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivDelete, 0) Then Exit Sub
                ' Any answer other than Yes presses the toolbar's cancel button and leaves the
                ' Select without deleting.
                If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
                    Exit Select
                End If
                oADVD.Processo = mNumero
                oADVD.codAdvDefesa = txcodAdvDefesa.Text
                oCadADVD.Exclui(oADVD)
                oAudit.CR_Registra("Cad. Processos/Exclui/Adv. Defesa/Processo: " & mNumero & " Advogado: " & txcodAdvDefesa.Text)
                ' Refreshes the preponderant lawyer shown on the case form after the delete.
                sCarregaAdvDefesa(mNumero)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "SALVA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivUpdate, 0) Then Exit Sub
                ' The lawyer code must be numeric; otherwise an error is shown and nothing is
                ' saved.
                If Not VBLibrary.VB6Methods.IsNumeric6(txcodAdvDefesa.Text) Then
                    CR77Lib.oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    Exit Sub
                End If
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oADVD
                    .Processo = mNumero
                    .codAdvDefesa = txcodAdvDefesa.Text
                    .Preponderante = chkPreponderante.Value
                End With
                ' fInclusao decides between insert and update, and the audit text below uses the
                ' same flag.
                If fInclusao Then oCadADVD.Inclui(oADVD) Else oCadADVD.Edita(oADVD)
                oAudit.CR_Registra("Cad. Processos/" & If(fInclusao, "Inclui", "Edita") & "/Adv. Defesa/Processo: " & mNumero & " Advogado: " & txcodAdvDefesa.Text)
                sCarregaAdvDefesa(mNumero)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222220")
                fInclusao = False
                sLimpaTela()
                sCarregaGrade()
        End Select
Sair:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata_Erro:
        J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume Sair
    End Sub

    ''' <summary>
    ''' A user change to the checkbox switches the toolbar to its edited layout, the same as the
    ''' text boxes do.
    ''' </summary>
    Private Sub chkPreponderante_Click() Handles chkPreponderante.Click

        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub

    ''' <summary>
    ''' Reloads a single record for the case and the code in txcodAdvDefesa, then fills the detail
    ''' fields from the first record and the lawyer data found for its code.
    ''' </summary>
    Private Sub sCarregaObjeto()
        Dim oADVDef As New o77CadAdvogado
        oADVDef.BDClasse = CR77LibLogin.HSIS.BDClasse
        oADVDef.BDConexao = CR77LibLogin.HSIS.BDConexao

        Advogado = New o77Advogado

        On Error GoTo Trata_Erro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        With oCadADVD

            .Carrega(mNumero, txcodAdvDefesa.Text)

            If Not (.AdvDefesa Is Nothing) Then

                ' Only the first returned record is used.
                oADVD = .Item(1)

                oADVDef.Carrega(oADVD.codAdvDefesa, 0)

                For Each Advogado In oADVDef.Advogados

                    With oADVD

                        txcodAdvDefesa.Text = .codAdvDefesa
                        txNumero.Text = Advogado.OAB
                        txTelefone.Text = Advogado.Telefone

                        lblAdvDefesa.Caption = Advogado.Nome

                        If .Preponderante Then
                            Me.chkPreponderante.Value = 1
                        Else
                            Me.chkPreponderante.Value = 0
                        End If

                    End With

                Next
            End If

        End With

        ' The key fields are locked after the load, so an edit cannot change which lawyer record
        ' it updates; INCLUI unlocks them again.
        txcodAdvDefesa.Enabled = False
        cmdAdvDef.Enabled = False

Sair:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        J_CPJ.J_sExibeMsg(Err, "Busca Dados")
        Resume Sair
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with one row per lawyer found for each defense record of the case, and
    ''' recounts how many rows are preponderant for the close check.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo Trata_Erro

        Dim i As Short
        Dim oADVDef As New o77CadAdvogado

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        With grGrid

            .Cols = 5
            .Rows = 1

            ' Pre-sizes the grid to fill its height at 230 units per row, so a height of 2300
            ' gives 10 rows, including the header.
            .Rows = CInt(.Height / 230)

        End With

        With oADVDef
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With

        i = 0
        iNroPrepond = 0

        Advogado = New o77Advogado
        iTotAdv = 0

        With oCadADVD

            .Carrega(mNumero, "")

            Advogado = New o77Advogado


            ' Reuses the shared oADVD field as the loop variable, so it holds the last record once
            ' the loop ends.
            For Each oADVD In .AdvDefesa

                oADVDef.Carrega(oADVD.codAdvDefesa, 0)

                For Each Advogado In oADVDef.Advogados

                    i = i + 1

                    With grGrid

                        ' The grid grows one row at a time once the records outnumber the rows
                        ' that were pre-sized.
                        If i > .Rows - 1 Then .Rows = i + 1

                        .Row = i

                        .Col = 0
                        .ColAlignment(0) = 2
                        .Text = Advogado.OAB

                        .Col = 1
                        .ColAlignment(1) = 2
                        .Text = Advogado.Nome

                        .Col = 2
                        .ColAlignment(2) = 5
                        .Text = Advogado.Telefone


                        .Col = 3
                        .ColAlignment(3) = 5

                        ' The code of each preponderant row is kept, so with several,
                        ' scodAdvDefesa ends up as the last one.
                        If oADVD.Preponderante = False Then
                            .Text = "Não"
                        Else
                            .Text = "Sim"
                            iNroPrepond += 1
                            scodAdvDefesa = oADVD.codAdvDefesa
                        End If

                        iTotAdv += 1

                        .Col = 4
                        .ColAlignment(3) = 5
                        .Text = oADVD.codAdvDefesa

                    End With

                    VBLibrary.VB6Methods.DoEvents6()

                Next

            Next

        End With

Sair:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
        Resume Sair
        Resume
    End Sub

    ''' <summary>
    ''' Blanks the detail fields with fLoading set, so clearing them does not count as a user edit.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo Trata_Erro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True


        With Me

            .txcodAdvDefesa.Text = ""
            .lblAdvDefesa.Caption = ""
            .txNumero.Text = ""
            .txTelefone.Text = ""
            .chkPreponderante.Value = 0

        End With

Sair:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
        Resume Sair
    End Sub

    ''' <summary>
    ''' Gives oCadADVD the session's database settings, which every later Carrega, Inclui, Edita and
    ''' Exclui call relies on.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)

        Me.Icon = FMDI.Icon

        J_CPJ.J_SetLeftPos(Me, 0)

        With oCadADVD
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With

        fCadAdv = New f77CadAdvogado
    End Sub

    ''' <summary>
    ''' Blocks closing when more than one row is preponderant, or when lawyers exist but none is;
    ''' for example, 3 lawyers with 2 marked cancels the close.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        If iNroPrepond > 1 Then
            VBLibrary.VB6Methods.MsgBox6("Há mais de um advogado preponderante assinalado. Somente um é admitido!", MsgBoxStyle.Critical, "Crítica")
            Cancel = True
        ElseIf iNroPrepond = 0 And iTotAdv >= 1 Then
            VBLibrary.VB6Methods.MsgBox6("Deve haver um Advogado preponderante assinalado!", MsgBoxStyle.Critical, "Crítica")
            Cancel = True
        ElseIf iTotAdv > 1 Then
            ' With several lawyers and exactly one marked, the stored code is passed to
            ' AtualizaPrep before the form closes.
            oCadADVD.AtualizaPrep(Me.TxProcesso.Text, scodAdvDefesa, 2)
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        J_CPJ.J_SetLeftPos(Me, 1)

        oCadADVD = Nothing
        oADVD = Nothing

    End Sub

    ''' <summary>
    ''' An empty hidden key means a blank row, so the code is cleared; otherwise the record is
    ''' loaded and the whole row is highlighted.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid

            .Col = 4

            If .Text = "" Then
                txcodAdvDefesa.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                txcodAdvDefesa.Text = .Text
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112100")
                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With

        ' Drops the picker reference; cmdAdvDef_Click always creates a new picker before showing
        ' it.
        fCadAdv = Nothing

    End Sub

    ''' <summary>
    ''' Same as a single click, except that a filled row also presses the toolbar's query button.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick

        With grGrid

            .Col = 4

            If .Text = "" Then
                txcodAdvDefesa.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                txcodAdvDefesa.Text = .Text
                sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_BConsulta)
                .ColSel = .Cols - 1
            End If
        End With

    End Sub

    ''' <summary>
    ''' Unloads any earlier picker and opens a fresh one, whose Selecao event fills the detail
    ''' fields.
    ''' </summary>
    Private Sub cmdAdvDef_Click() Handles cmdAdvDef.Click

        VBLibrary.VB6Methods.Unload6(fCadAdv)
        fCadAdv = New f77CadAdvogado

        fAdvDef = False
        fCadAdv.Exibe(True, 0, 1)


    End Sub

    ''' <summary>
    ''' fLoading is false here, so these assignments fire the Change handlers and the toolbar shows
    ''' the edited layout.
    ''' </summary>
    Private Sub fCadAdv_Selecao(ByVal Advogado As PrcJud.o77Advogado) Handles fCadAdv.Selecao

        txcodAdvDefesa.Text = CStr(Advogado.Codigo)
        lblAdvDefesa.Caption = Advogado.Nome
        txTelefone.Text = Advogado.Telefone
        txNumero.Text = Advogado.OAB

    End Sub
    ''' <summary>
    ''' Writes into the case form the code and name of the first defense lawyer that matches the
    ''' filter below, or leaves both blank when no row matches.
    ''' </summary>
    Private Sub sCarregaAdvDefesa(ByVal pNumeroProc As String)
        Dim sSQL As String
        Dim RdoAdvDefesa As ADODB.Recordset
        Dim Advogado As New o77RecmteColab
        sSQL = "SELECT codAdvDefesa FROM CPJ_PROCESSO_ADV_DEFESA"

        f77CadProcesso.txCodAdvDefesa.Text = ""
        f77CadProcesso.lblAdvDefesa.Caption = ""

        ' The $[...] and %1 placeholders are left for CR_Traduz, which produces the SQL that is
        ' actually run.
        sSQL = sSQL & " WHERE Processo =$[" & pNumeroProc & "]"
        sSQL = sSQL & " AND Preponderante >= %1"

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                RdoAdvDefesa = CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado, , 0)
            Else
                ' When translation fails, error 1019 is raised with the message and the generated
                ' SQL, and the caller's handler shows it.
                Err.Raise(1019, "sCarregaObjeto", .CR_MsgErro & vbCrLf & .CR_SQLGerado, "HUMANUS")
            End If
        End With
        ' Only the first row of the result is used.
        If Not RdoAdvDefesa.EOF Then
            f77CadProcesso.txCodAdvDefesa.Text = "" & RdoAdvDefesa.Fields("codAdvDefesa").Value
            f77CadProcesso.lblAdvDefesa.Caption = J_CPJ.J_fNomeAdvogado(RdoAdvDefesa.Fields("codAdvDefesa").Value)
        End If
    End Sub
    ''' <summary>
    ''' Typing in any detail field outside a load switches the toolbar to its edited layout.
    ''' </summary>
    Private Sub txCodAdvDefesa_Change() Handles txcodAdvDefesa.Change

        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub

    Private Sub txNumero_Change() Handles txNumero.Change

        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub

    Private Sub txTelefone_Change() Handles txTelefone.Change

        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub

End Class
