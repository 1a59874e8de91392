' Maintains the bank freeze records of one process phase: each record has a freeze date, bank,
' account, amount, release date and a paid flag. A caller sets NumeroProcesso, DataFase and
' TipoCnjTst and then calls Exibe, which fills the header, builds the grid through sCarregaGrade
' and shows the form. Clicking a grid row loads that record through sCarregaObjeto into the edit
' tab. Toolbar keys then copy the fields into the shared oBB and pass it to oCadBB to include,
' edit or delete it. While code fills controls, fLoading stays set so the change handlers leave
' the toolbar state alone.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods

Partial Friend Class f77CadFaseBloqueioBanco
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Data access object: Carrega fills its Bloqueios collection for a key, its default indexer
    ''' returns one item, and Inclui/Edita/Exclui write a record; Form_Load gives it the database
    ''' class and connection.
    ''' </summary>
    Private oCadBB As New o77CadFaseBloqueioBanco

    ''' <summary>
    ''' Shared current record. sCarregaGrade uses it as its loop variable, sCarregaObjeto replaces
    ''' it with the loaded item, SALVA/EXCLUI overwrite its fields, and SELECT raises it to the
    ''' caller.
    ''' </summary>
    Private oBB As New o77FaseBloqueioBanco
    Private oAudit As New CRAudit80.CRTrilhaAuditoria
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' fLoading silences the change handlers during programmatic fills; fInclusao makes SALVA call
    ''' Inclui instead of Edita; fModoExibe keeps the ModoSelecao passed to Exibe.
    ''' </summary>
    Private fLoading, fInclusao, fModoExibe As Boolean
    Private mNumero As String = ""
    Private sDataFase As String = ""
    ''' <summary>
    ''' Date text of the last grid row clicked, or empty when a blank row was clicked.
    ''' </summary>
    Private sData As String = ""
    ''' <summary>
    ''' Chooses the display mask for the process number: 1 and 2 each pick a mask in Exibe, and any
    ''' other value shows the raw number.
    ''' </summary>
    Private mTipoCnjTst As Short

    ''' <summary>
    ''' Raised by the SELECT key with the current oBB just before the form unloads.
    ''' </summary>
    Public Event Selecao(ByVal BloqueioBanco As o77FaseBloqueioBanco)

    Public WriteOnly Property TipoCnjTst() As Short
        Set(ByVal Value As Short)
            mTipoCnjTst = Value
        End Set
    End Property

    Public WriteOnly Property DataFase() As String
        Set(ByVal Value As String)
            sDataFase = Value
        End Set
    End Property

    Public WriteOnly Property NumeroProcesso() As String
        Set(ByVal Value As String)
            mNumero = Value
        End Set
    End Property

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Must be called after the three write-only properties, because it reads mNumero, sDataFase
    ''' and mTipoCnjTst to fill the header and to load the grid.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pTipoFase As Short)

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222200")
        fModoExibe = ModoSelecao

        TxProcesso.Text = mNumero
        txDataFase.Text = sDataFase
        txCodFase.Text = CStr(pTipoFase)
        ' The phase code goes through the text box and back to Short, so the label always matches
        ' the code on screen.
        lblFase.Caption = J_CPJ.J_fNomeFase(CShort(txCodFase.Text))
        If mTipoCnjTst = 1 Then
            TxProcessoEd.Text = Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
        ElseIf mTipoCnjTst = 2 Then
            TxProcessoEd.Text = Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
        Else
            TxProcessoEd.Text = mNumero
        End If
        With grGrid
            ' Row 0 is the header row; the six captions fixed here match the columns that
            ' sCarregaGrade fills per record.
            .Cols = 6

            .Row = 0
            .Col = 0
            .ColAlignment(0) = 4
            .ColWidth(0) = 1215
            .Text = "Data"
            .Col = 1
            .ColAlignment(1) = 4
            .ColWidth(1) = 4000
            .Text = "Banco"
            .Col = 2
            .ColAlignment(2) = 4
            .ColWidth(2) = 1200
            .Text = "Conta"
            .Col = 3
            .ColAlignment(3) = 4
            .ColWidth(3) = 1300
            .Text = "Valor"
            .Col = 4
            .ColAlignment(4) = 4
            .ColWidth(4) = 1200
            .Text = "Desbloqueio"
            .Col = 5
            .ColAlignment(5) = 4
            .ColWidth(5) = 700
            .Text = "Pagto."

            sCarregaGrade()
        End With

        ' Shown modeless, so Exibe returns at once and results reach the caller only through the
        ' Selecao event.
        Me.Show(0, Nothing)
    End Sub

    Private Sub chkPagto_Click() Handles chkPagto.Click
        ' Only a user change to the checkbox switches the toolbar to its save/cancel state,
        ' because fills done by code set fLoading first.
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub

    ''' <summary>
    ''' Opens a single-choice pick list over the bank agency table; the choice comes back through
    ''' PL1_Change.
    ''' </summary>
    Private Sub cmdCodBanco_Click() Handles cmdCodBanco.Click
        With PL1
            .Tipo = CRPLst80.crEnumTipoPickList.plISimples
            .Titulo = "Bancos"
            .Campo1 = "bcoCodBancoAgencia"
            .Campo2 = "bcoNomeBanco"
            .Campo3 = "bcoNroAgenciaDigito"
            .Sql = "BANCO_AGENCIA" 'Nome da Tabela caso não tenha passado uma instrução SQL
            .SqlOrdCod = "bcoCodBancoAgencia"
            .SqlOrdAlfa = "bcoNomeBanco"
            .Ativa()
        End With
    End Sub

    ''' <summary>
    ''' Dispatches toolbar keys. Any runtime error jumps to Erro_Codigo, which shows the message and
    ''' resumes at SaiSub so the hourglass pointer is always reset.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal button As VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Erro_Codigo

        Select Case button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oBB)
                Unload6(Me)
                Exit Sub
            Case "EDITA"
                ' EDITA keeps the fields that the last grid click loaded and only opens the edit
                ' tab; the key fields stay locked by sCarregaObjeto.
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.plEdita, 0) Then Exit Sub
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2112100")
            Case "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.plEdita, 0) Then Exit Sub

                ' INCLUI starts from blank fields, unlocks the freeze date and bank picker that
                ' sCarregaObjeto disabled, and uses the phase date as the default freeze date.
                sLimpaTela()
                fInclusao = True
                CRTBAR1.CR_SetBarra("2222100")

                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
                txDataBloqueio.Enabled = True
                cmdCodBanco.Enabled = True
                txDataBloqueio.Text = txDataFase.Text
                txDataBloqueio.SetFocus()

            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.plExclui, 0) Then Exit Sub

                ' Any answer other than Yes requests Cancel and leaves the record untouched.
                If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancela)
                    Exit Select
                End If
                ' The delete uses the same five key values (process, phase, phase date, freeze
                ' date, bank) that sCarregaObjeto passes to Carrega.
                With oBB
                    .Processo = TxProcesso.Text
                    .CodFase = txCodFase.Text
                    .DataFase = txDataFase.FormattedText
                    .DataBloqueio = txDataBloqueio.FormattedText
                    .CodBanco = txCodBanco.Text
                End With
                oCadBB.Exclui(oBB)
                oAudit.CR_Registra("Cad. Processos/Exclui/Fases/Processo/Audiência/Proc.: " & TxProcesso.Text & " Data Fase: " & txDataFase.FormattedText & " Fase: " & txCodFase.Text & " Data Bloqueio: " & txDataBloqueio.FormattedText & " Banco: " & txCodBanco.Text)
                ' Requests the Cancel button; the CANCELA case below closes the edit tab and
                ' reloads the grid.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancela)

            Case "SALVA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.plEdita, 0) Then Exit Sub

                ' Checks run in this order: bank code, then a valid freeze date, then a numeric
                ' amount. The first failure shows a message and stops the save.
                If Trim(txCodBanco.Text) = "" Then
                    MsgBox6("Falta Código do Banco!", MsgBoxStyle.Critical, "Crítica")
                    Exit Sub
                End If

                If Not IsDate6(txDataBloqueio.FormattedText) Then
                    Call CR77Lib.oErr.CR_ExibeErros(22, "", 16, "Crítica", 1)
                    Exit Sub
                End If

                ' A blank amount becomes "0", so an empty field saves as 0.00 and does not fail
                ' IsNumeric6 or CDbl.
                If Trim(txValorBloqueado.Text) = "" Then txValorBloqueado.Text = "0"
                If Not IsNumeric6(txValorBloqueado.Text) Then
                    Call CR77Lib.oErr.CR_ExibeErros(24, "", 16, "Crítica", 1)
                    txValorBloqueado.SetFocus()
                    Exit Sub
                End If

                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                With oBB
                    .Processo = TxProcesso.Text
                    .CodFase = txCodFase.Text
                    .DataFase = txDataFase.FormattedText
                    .DataBloqueio = txDataBloqueio.FormattedText
                    .CodBanco = txCodBanco.Text
                    .NumeroConta = txNumeroConta.Text
                    .ValorBloqueado = CDbl(txValorBloqueado.Text)
                    ' A release date that is empty or not a valid date is stored as an empty
                    ' string rather than rejected.
                    If Not IsDate6(txDataDesBloqueio.FormattedText) Then
                        .DataDesBloqueio = ""
                    Else
                        .DataDesBloqueio = txDataDesBloqueio.FormattedText
                    End If
                    If chkPagto.Value = VBRUN.CheckBoxConstants.vbChecked Then
                        .Pagto = 1
                    Else
                        .Pagto = 0
                    End If
                End With

                If fInclusao Then
                    oCadBB.Inclui(oBB)
                Else
                    oCadBB.Edita(oBB)
                End If
                ' The logged date is the freeze date just saved, taken from txDataBloqueio.
                oAudit.CR_Registra("Proc/Fase/BloqBanco/" & If(fInclusao, "Inclui/", "Edita/") & "Processo: " & mNumero & "/" & txCodFase.Text & "/" & txDataBloqueio.FormattedText)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancela)

            Case "CANCELA"
                ' Restores the browse state from Exibe: toolbar string, list tab, disabled edit
                ' tab, not in inclusion. Reloading the grid then shows any change just saved or
                ' deleted.
                CRTBAR1.CR_SetBarra("1222200")
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False
                sCarregaGrade()

            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.plImprime, 0) Then Exit Sub
                ' Printing only checks the privilege and yields to pending events; nothing is
                ' printed here.
                DoEvents6()
        End Select
SaiSub:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_Codigo:
        Call J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume SaiSub
        Resume
    End Sub

    ''' <summary>
    ''' Loads one record by the key fields set by the grid click (freeze date, bank) plus the phase
    ''' date, and shows the first match. If Bloqueios is Nothing, the controls keep whatever the
    ''' click put in them.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo Erro_Codigo
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadBB
            Call .Carrega(mNumero, Val(txCodFase.Text), txDataBloqueio.FormattedText, txCodBanco.Text, txDataFase.FormattedText)
            If Not .Bloqueios Is Nothing Then
                oBB = oCadBB(1)
                With oBB
                    txDataBloqueio.Text = .DataBloqueio
                    txCodBanco.Text = .CodBanco
                    txNumeroConta.Text = .NumeroConta
                    txValorBloqueado.Text = Format6(.ValorBloqueado, "#,##0.00", 0, 0)
                    txNroBanco.Text = CR77Lib.oModObj.CR_f76GetNroBanco(txCodBanco.Text)
                    lblBanco.Caption = CR77Lib.oModObj.CR_fGetNomeBanco(txCodBanco.Text)
                    txDataDesBloqueio.Text = .DataDesBloqueio
                    If .Pagto = 1 Then
                        chkPagto.Value = VBRUN.CheckBoxConstants.vbChecked
                    Else
                        chkPagto.Value = VBRUN.CheckBoxConstants.vbUnchecked
                    End If
                End With
            End If
        End With

        ' Locks the key fields so an edit cannot change which record Edita targets.
        txDataBloqueio.Enabled = False
        cmdCodBanco.Enabled = False

SaiSub:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_Codigo:
        Call J_CPJ.J_sExibeMsg(Err, "Busca Dados")
        Resume SaiSub
    End Sub

    ''' <summary>
    ''' Reloads every freeze record for the process, phase and phase date; the empty freeze date and
    ''' bank arguments widen the search. Resetting Rows to 1 first clears old data below the header.
    ''' The grid is then sized to its visible height, e.g. Height 2300 gives 10 rows.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo Erro_Codigo
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With grGrid
            .Rows = 1
            .Rows = .Height / 230
            Dim mQtd As Short = 0
            With oCadBB
                Call .Carrega(mNumero, Val(txCodFase.Text), "", "", sDataFase)
                For Each oBB In .Bloqueios
                    mQtd = mQtd + 1
                    With grGrid
                        ' Grows the grid only when records exceed the pre-sized rows: with Rows =
                        ' 10, the 10th record (mQtd 10 > 9) sets Rows to 11.
                        If mQtd > .Rows - 1 Then .Rows = mQtd + 1
                        .Row = mQtd
                        .Col = 0
                        .ColAlignment(0) = 4
                        .Text = Format6(oBB.DataBloqueio, "dd/mm/yyyy", 0, 0)
                        .Col = 1
                        .ColAlignment(1) = 2
                        ' Writes each bank code into txCodBanco to look up its name, so after
                        ' loading the box holds the last listed record's bank code.
                        txCodBanco.Text = oBB.CodBanco
                        ' The bank cell is "code-name"; the grid click handlers recover the code
                        ' as the text before the first hyphen.
                        .Text = oBB.CodBanco & "-" & CR77Lib.oModObj.CR_fGetNomeBanco(txCodBanco.Text)
                        .Col = 2
                        .ColAlignment(2) = 2
                        .Text = oBB.NumeroConta
                        .Col = 3
                        .ColAlignment(3) = 7
                        .Text = Format6(oBB.ValorBloqueado, "#,##0.00", 0, 0)
                        .Col = 4
                        .ColAlignment(4) = 4
                        .Text = Format6(oBB.DataDesBloqueio, "dd/mm/yyyy", 0, 0)
                        .Col = 5
                        .ColAlignment(5) = 5
                        If oBB.Pagto = 1 Then
                            .Text = "Sim"
                        Else
                            .Text = "Não"
                        End If
                    End With
                    ' Yields after each row so the form stays responsive during long loads.
                    DoEvents6()
                Next
            End With
            ' Enables the tabs only when at least one record was listed; an empty result leaves
            ' their state unchanged.
            If mQtd > 0 Then SSTab1.Enabled = True
        End With
SaiSub:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_Codigo:
        Call J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
        Resume SaiSub
    End Sub

    ''' <summary>
    ''' Clears the editable inputs under fLoading, so the change handlers do not switch the toolbar;
    ''' the bank number and name labels keep their previous values.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo Erro_Codigo
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        txDataBloqueio.Text = ""
        txCodBanco.Text = ""
        txNumeroConta.Text = ""
        txValorBloqueado.Text = ""
        txDataDesBloqueio.Text = ""

        chkPagto.Value = VBRUN.CheckBoxConstants.vbUnchecked

SaiSub:

        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_Codigo:
        Call J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
        Resume SaiSub
    End Sub

    ''' <summary>
    ''' Gives the pick list and oCadBB the session's database class and connection, and disables the
    ''' edit tab until INCLUI or EDITA opens it.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        Call J_CPJ.J_SetLeftPos(Me, 0)
        With PL1
            .DBClasse = CR77LibLogin.HSIS.BDClasse
            .DBConexao = CR77LibLogin.HSIS.BDConexao
        End With

        With oCadBB
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With

        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False
    End Sub

    ''' <summary>
    ''' Errors are ignored so that unloading always completes and releases both objects.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Call J_CPJ.J_SetLeftPos(Me, 1)
        oCadBB = Nothing
        oBB = Nothing
    End Sub

    ''' <summary>
    ''' A blank date cell marks an unused padding row and resets the toolbar. Otherwise the date and
    ''' bank code become the key for sCarregaObjeto, e.g. "123-Nome" gives InStr 4 and Left 3,
    ''' "123". Then the whole row is selected.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            If .Text = "" Then
                sData = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                sData = .Text
                txDataBloqueio.Text = sData
                .Col = 1
                txCodBanco.Text = VB.Left(.Text, InStr(.Text, "-") - 1)
                Call sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112100")
                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same as a single click, but then goes straight into edit mode by requesting the Edita
    ''' button.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                sData = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                sData = .Text
                txDataBloqueio.Text = sData
                .Col = 1
                txCodBanco.Text = VB.Left(.Text, InStr(.Text, "-") - 1)
                sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbEdita)
                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Status is true only when a bank was chosen. Retorno1 and Retorno2 hold the two requested
    ''' fields, code and name, and the bank number is looked up from the code.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status Then
            txCodBanco.Text = PL1.Retorno1
            lblBanco.Caption = PL1.Retorno2
            txNroBanco.Text = CR77Lib.oModObj.CR_f76GetNroBanco(txCodBanco.Text)
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Shows pick-list errors through the common handler and restores the pointer that the pick
    ''' list may have left busy.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Leaving the edit tab by clicking another tab cancels the edit, just as the Cancel key does.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If PreviousTab = 1 Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancela)
    End Sub

    ''' <summary>
    ''' Like the other change handlers, this one marks the record dirty only for user typing, not
    ''' during loads.
    ''' </summary>
    Private Sub txDataDesBloqueio_Change() Handles txDataDesBloqueio.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub

    Private Sub txNumeroConta_Change() Handles txNumeroConta.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub

    Private Sub txValorBloqueado_Change() Handles txValorBloqueado.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221100")
    End Sub

    ''' <summary>
    ''' Enter is swallowed. A period (46) becomes a comma (44), so the decimal key always enters the
    ''' comma separator.
    ''' </summary>
    Private Sub txValorBloqueado_KeyPress(ByRef KeyAscii As Short) Handles txValorBloqueado.KeyPress
        If KeyAscii = System.Windows.Forms.Keys.Return Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

    ''' <summary>
    ''' Reformats the amount to two decimals with thousands grouping whenever the field loses focus.
    ''' </summary>
    Private Sub txValorBloqueado_LostFocus() Handles txValorBloqueado.LostFocus
        txValorBloqueado.Text = Format6(txValorBloqueado.Text, "#,##0.00", 0, 0)
    End Sub

End Class
