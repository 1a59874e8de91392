' Maintains the relevance-reason codes linked to one process number. A caller sets NumeroProcesso
' and TipoCnjTst, then calls Exibe, which formats the number, sets up the grid and fills it
' through the o77CadProcMotRelv loader. Picking a grid row loads that record into the code box,
' and the toolbar buttons then include, edit, delete or save it through the same loader, writing
' an audit entry for each change. The shared oMOTIVO field holds the current record and is what
' the Selecao event hands back in selection mode. fLoading is raised during programmatic fills so
' the text-change handler does not switch the toolbar into its changed-data pattern.
Imports VBLibrary
Imports VBLibrary.VB6Statements
Imports VBLibrary.VB6Constants
Imports VBLibrary.VB6SpecialMethods
Imports VBLibrary.VB6StandardModules
Imports VBLibrary.VBRUN
Imports CRAudit80
Imports CRToolBar80
Imports CRPLst80
Imports VBLibrary.MSFlexGridLib

Partial Class f77CadMotivoRelv
    Inherits  vb6form
	
    ''' <summary>
    ''' Loader used by every load, include, edit and delete; its database class and connection are
    ''' set in Form_Load.
    ''' </summary>
    Private oCadMOTIVO As New o77CadProcMotRelv
    ''' <summary>
    ''' Current record, overwritten by grid loads and row selection and sent out by the Selecao
    ''' event.
    ''' </summary>
    Private oMOTIVO As New o77MotRelv
    Private oAudit As New CRTrilhaAuditoria
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code fills controls, so change handlers ignore those edits.
    ''' </summary>
    Private fLoading  As Boolean
    ''' <summary>
    ''' Makes SALVA call Inclui instead of Edita; set by INCLUI and cleared by EDITA and CANCELA.
    ''' </summary>
    Private fInclusao  As Boolean
    Private fModoExibe  As Boolean
    Private lCodPessoa  As Integer
    Private mNumero As String = ""
    Private Index  As Short
    Private fAdvDef  As Boolean
    Private iNroPrepond  As Short
    Private iTotAdv  As Short
    Private scodMotivoRelv  As String = ""
    Private mTipoCnjTst  As Short
	Public Sub MostraTituloTBar(Mostra As Boolean)

        CRTBAR1.CR_MostraTitulo(Mostra)

	End Sub
	
    ''' <summary>
    ''' Must be set before Exibe: 1 and 2 select a display mask for the process number, and any
    ''' other value shows it unformatted.
    ''' </summary>
    Public WriteOnly Property TipoCnjTst() As Short
        Set(ByVal Valor As Short)
            mTipoCnjTst = Valor
        End Set
    End Property
	
    ''' <summary>
    ''' Must be set before Exibe, which shows it and uses it as the key for every load.
    ''' </summary>
    Public WriteOnly Property NumeroProcesso() As String
        Set(ByVal Valor As String)
            mNumero = Valor
        End Set
    End Property

    ''' <summary>
    ''' ModoSelecao enables the toolbar's selection button, so the caller can get a Selecao event
    ''' back.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean)
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222220")

        fModoExibe = ModoSelecao

        TxProcesso.Text = mNumero
        If mTipoCnjTst = 1 Then
            ' Each @ in the mask takes the next character of the number, so a 20-character number
            ' comes out with dots after the 7th, 9th, 13th, 14th and 16th characters.
            TxProcessoEd.Text = Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
        ElseIf mTipoCnjTst = 2 Then
            TxProcessoEd.Text = Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
        Else
            TxProcessoEd.Text = mNumero
        End If
        ' Only the row 0 headers are written here; sCarregaGrade later cuts the grid to two
        ' columns but keeps this header row.
        With grGrid
            .Cols = 5
            .Row = 0
            .Col = 0
            .set_ColAlignment(0, AlignmentSettings.flexAlignRightCenter)
            .set_ColWidth(0, 1200)
            .Text = "Código"
            .Col = 1
            .set_ColAlignment(1, AlignmentSettings.flexAlignLeftBottom)
            .set_ColWidth(1, 6750)
            .Text = "Motivo"
        End With
        Call sCarregaGrade()
        Show()
    End Sub

    Public Event Selecao(ByVal oMOTIVO As o77MotRelv)

    Private Sub CRTBAR1_Clicado(ByVal button As VB6Button) Handles CRTBAR1.Clicado

        ' Any error below jumps to ErrorHandler, which shows the message and then falls through to
        ' restoring the mouse pointer.
        On Error GoTo ErrorHandler

        Select Case button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "SELECT"
                RaiseEvent Selecao(oMOTIVO)
                Unload6(Me)
                Exit Sub
            Case "EDITA"
                ' Editing, including and saving all require the edit privilege; deleting checks
                ' the delete privilege instead.
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.CR_Edita, 0) Then Exit Sub
                fInclusao = False
                CRTBAR1.CR_SetBarra("2112100")
            Case "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.CR_Edita, 0) Then Exit Sub
                fInclusao = True
                sLimpaTela()
                CRTBAR1.CR_SetBarra("2222100")
                cmdPlist.Enabled = True
            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.CR_Exclui, 0) Then Exit Sub
                ' Only a reply of 6 deletes; any other reply just cancels. Both paths press
                ' Cancela, which resets the toolbar and reloads the grid when it comes back
                ' through the CANCELA case.
                If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") = 6 Then
                    oMOTIVO.Processo = TxProcesso.Text
                    oMOTIVO.codMotivoRelv = txcodMotivo.Text
                    oCadMOTIVO.Exclui(oMOTIVO)
                    oAudit.CR_Registra("Cad. Processos/Exclui/Reclamante/Processo/Identificação: " & TxProcesso.Text & "-" & txcodMotivo.Text)
                    CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CR_Cancela)
                Else
                    CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CR_Cancela)
                End If
            Case "SALVA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.CR_Edita, 0) Then Exit Sub
                'Validações
                If Trim(txcodMotivo.Text) = "" Then
                    MsgBox6("Falta a descrição do Motivo!", MsgBoxStyle.Critical, "Crítica")
                    txcodMotivo.SetFocus()
                    Exit Sub
                End If
                ' The code must be non-blank and numeric, e.g. "12" passes and "1a" fails; both
                ' checks exit before the hourglass is set.
                If IsNumeric6(Trim(txcodMotivo.Text)) = False Then
                    MsgBox6("A identificação do Motivo deve ser numérica!", MsgBoxStyle.Critical, "Crítica")
                    txcodMotivo.SetFocus()
                    Exit Sub
                End If

                MousePointer = MousePointerConstants.vbHourglass

                With oMOTIVO
                    .Processo = TxProcesso.Text
                    .codMotivoRelv = txcodMotivo.Text
                End With
                ' The same oMOTIVO, filled with the process number and code, is passed whichever
                ' operation runs.
                If fInclusao Then
                    oCadMOTIVO.Inclui(oMOTIVO)
                Else
                    oCadMOTIVO.Edita(oMOTIVO)
                End If
                oAudit.CR_Registra("Processo/Recmte/" & If(fInclusao, "Inclui/", "Edita/") & "Processo: " & mNumero & "/" & txcodMotivo.Text)

                ' Cancela reloads the grid so the saved code shows, and disabling the picklist
                ' returns the form to browsing.
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CR_Cancela)
                cmdPlist.Enabled = False
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222200")
                fInclusao = False
                ' Reloading from the loader discards any unsaved typing.
                Call sCarregaGrade()
                DoEvents6()
        End Select

        GoTo ExitHandler

ErrorHandler:
        J_sExibeMsg(Err, "Operação")
        Resume ExitHandler
        Resume
ExitHandler:
        MousePointer = MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Loads the single record whose code is in txcodMotivo for the current process and shows its
    ''' description; the code box must already hold a code, as both grid handlers ensure.
    ''' </summary>
    Private Sub sCarregaObjeto()
        
        On Error GoTo ErrorHandler
        
        MousePointer = MousePointerConstants.vbHourglass
            
        Dim oCOLMOTIVO As o77CadProcMotRelv: oCOLMOTIVO = oCadMOTIVO
        
        fLoading = True

        oCOLMOTIVO.Carrega(mNumero, txcodMotivo.Text)
        ' Item(1) takes the first record returned by the filtered load.
        oMOTIVO = oCOLMOTIVO.[Item](1)

        With oMOTIVO
            txcodMotivo.Text = .codMotivoRelv
            ' The description is looked up in the "MOTRELV" group by the record's code.
            lblMotivo.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("MOTRELV", ByVal6(oMOTIVO.codMotivoRelv))
        End With

        ' Once a stored record is shown the code box and picklist are locked; the picklist is
        ' re-enabled only by INCLUI.
        txcodMotivo.Enabled = False
        cmdPlist.Enabled = False

        GoTo ExitHandler

ErrorHandler:
        J_sExibeMsg(Err, "Busca Dados")
        Resume ExitHandler
ExitHandler:
        
        fLoading = False
        MousePointer = MousePointerConstants.vbDefault
        
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every reason stored for mNumero, one row per record with code and
    ''' description.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo ErrorHandler
        
        MousePointer = MousePointerConstants.vbHourglass
        
        fLoading = True

        'Zera o grid
        Dim I As Short
        With grGrid
            .Cols = 2
            .Rows = 1
            ' The row count comes from the control height: a grid 2300 units tall gets 10 rows,
            ' and the blank rows are treated as empty by the click handlers.
            .Rows = .Height / 230
        End With

        I = 0
        iNroPrepond = 0
        iTotAdv = 0

        Dim oCOLMOTIVO As o77CadProcMotRelv: oCOLMOTIVO = oCadMOTIVO
        oCOLMOTIVO.Carrega(mNumero, "")

        ' For Each reuses the form field, so after the loop oMOTIVO refers to the last record
        ' listed, or stays unchanged when there are none.
        For	Each oMOTIVO in oCOLMOTIVO.MotRelv
            I = I + 1

            oCadMOTIVO.Carrega(oMOTIVO.codMotivoRelv, 0)
            'Carrega a tela
            With grGrid
                ' Grows the grid when records outnumber rows: with 10 rows, the 10th record makes
                ' Rows 11.
                If I > .Rows - 1 Then .Rows = I + 1
                
                'Identificação
                .Row = I
                .Col = 0
                .set_ColAlignment(0, AlignmentSettings.flexAlignLeftBottom)
                .Text = oMOTIVO.codMotivoRelv

                .Col = 1
                .set_ColAlignment(1, AlignmentSettings.flexAlignLeftBottom)
                .Text = CR77Lib.oModObj.CR_fGetDescrCarac("MOTRELV", ByVal6(oMOTIVO.codMotivoRelv))
            End With
            
            DoEvents6()
        Next
        
        GoTo ExitHandler

ErrorHandler:
        J_sExibeMsg(Err, "Carga da Tela")
        Resume ExitHandler
        Resume
ExitHandler:
        fLoading = False
        MousePointer = MousePointerConstants.vbDefault
        
    End Sub
        
    ''' <summary>
    ''' Clears the code and description before an inclusion; fLoading keeps the change handler from
    ''' altering the toolbar meanwhile.
    ''' </summary>
    Private Sub sLimpaTela()
        
        On Error GoTo ErrorHandler
        
        MousePointer = MousePointerConstants.vbHourglass
        
        fLoading = True
        
        txcodMotivo.Text = ""
        lblMotivo.Caption = ""

        GoTo ExitHandler

ErrorHandler:
        J_sExibeMsg(Err, "Limpeza da Tela")
        Resume ExitHandler
        
ExitHandler:
        fLoading = False
        MousePointer = MousePointerConstants.vbDefault
        
    End Sub

    ''' <summary>
    ''' Gives the loader its database class and connection from the login session; every Carrega,
    ''' Inclui, Edita and Exclui through oCadMOTIVO relies on these.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Icon = FMDI.Icon
        Call J_SetLeftPos(Me, 0)
        With oCadMOTIVO
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
        End With
    End Sub

    ''' <summary>
    ''' Errors are ignored so closing always completes.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        
        On Error Resume Next
        
        Call J_SetLeftPos(Me, 1)

        oCadMOTIVO = Nothing
        oMOTIVO = Nothing

    End Sub

    ''' <summary>
    ''' Reads column 0 of the selected row; an empty cell means a filler row, so the code is cleared
    ''' and the toolbar returns to browsing.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            .Row = .RowSel
            If .Text = "" Then
                txcodMotivo.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                txcodMotivo.Text = .Text
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112100")
                ' Extends the selection to the last column so the whole row is highlighted.
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Works like a click but goes straight into edit mode by pressing Edita; it reads the current
    ''' row rather than RowSel.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                txcodMotivo.Text = ""
                CRTBAR1.CR_SetBarra("1222200")
            Else
                txcodMotivo.Text = .Text
                sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CR_Edita)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Any user edit of the code switches the toolbar to its changed-data pattern, except during
    ''' programmatic fills.
    ''' </summary>
    Private Sub txCodMotivo_Change() Handles txcodMotivo.Change
        If fLoading = True Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
    End Sub

    Private Sub txNumero_Change()
        If fLoading = True Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
    End Sub

    Private Sub txTelefone_Change()
        If fLoading = True Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
    End Sub

    ''' <summary>
    ''' Status False means the picklist closed without a choice and clears both fields; otherwise
    ''' its two return values become code and description.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status <> True Then
            txcodMotivo.Text = ""
            lblMotivo.Caption = ""
        Else
            txcodMotivo.Text = PL1.Retorno1
            lblMotivo.Caption = PL1.Retorno2
        End If
        
        ' Restores the pointer set to hourglass in cmdPlist_Click.
        MousePointer = MousePointerConstants.vbDefault
        
    End Sub

    ''' <summary>
    ''' Picklist errors go to the shared error handler and also restore the pointer.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = MousePointerConstants.vbDefault
    End Sub

    Private Sub cmdPlist_Click() Handles cmdPlist.Click
        MousePointer = MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        PL1.DBConexao = CR77LibLogin.HSIS.BDConexao

        With PL1
            .Tipo = crEnumTipoPickList.CR_PickListPadrao
            ' Index is never assigned in this form, so it stays 0 and the Case 0 settings replace
            ' the default type with a database list over "MOTRELV".
            .Indice = Index
            Select Case Index
                Case 0
                    .Tipo = crEnumTipoPickList.CR_PickDb
                    .Titulo = "Motivo Relevância"
                    .Campo1 = "cadCodDetAssunto"
                    .Sql = "MOTRELV"
            End Select
            .Ativa()
        End With
    End Sub
End Class
