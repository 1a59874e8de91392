''' <summary>
''' A report-filter form that checks the user's choices, turns them into a record selection formula
''' plus display formulas, and opens a preview of the "cpjdepjudic" report. The toolbar's IMPRIME
''' button calls sImprime, which reads the date fields, the phase list, the branch/lotação options
''' and the lawyer and process fields. The pick list PL1 is opened by cmdPLst_Click and returns its
''' result through PL1_Change. That handler fills sLotac, sLotacFinal and the lawyer and process
''' fields, which sImprime reads later. optOpc_Click and PL1_Change also enable or disable the
''' grouping options so they match the chosen scope.
''' </summary>
Friend Class f77ProcDepJud
#Region "Vb2Xml"
    Inherits VBLibrary.VB6Form
#End Region
    ''' <summary>
    ''' One slot is added for each selected phase, starting at index 1; sImprime rebuilds it on each
    ''' print and reads slots 1 to the selected count.
    ''' </summary>
    Private vtTpFases() As Object ' Usado para guardar as fases selecionadas
    ''' <summary>
    ''' Lotação code returned by pick list index 0. It is the lower bound of the lotação range and
    ''' is emptied when that pick is cleared.
    ''' </summary>
    Dim sLotac As String = "" 'Alterado conforme enhancement de código das lotações
    ''' <summary>
    ''' Upper bound of the lotação range, from pick list index 1. When empty, sImprime uses sLotac
    ''' in its place.
    ''' </summary>
    Dim sLotacFinal As String = ""
    Dim wgCodGrupo As Short
    ''' <summary>
    ''' Form_Load replaces this instance with a new one.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
        opSitProc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSitProc_000, opSitProc_001, opSitProc_002})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_003, cmdPLst_002, cmdPLst_001, cmdPLst_000})
        opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRes_002, opRes_001, opRes_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    'Funções acessórias
    Private Sub sImprime()
        ' Validates the filters, builds the selection formula by appending " AND ..." clauses to a
        ' base company clause, sets the numbered display formulas and opens the preview.
        ' Validation exits return before the hourglass is set.
        Dim iIndice As Short
        Dim iTpFases As Short
        Dim sTpFases As String = ""
        Dim iCodFase As Short
        Dim tmpString As String = ""

        ' Declared as Object so each can hold either the formatted date text or "", the marker for
        ' an unused filter.
        Dim DataIni, DataFin, DataInc, DataAto As Object
        DataIni = Nothing
        DataFin = Nothing
        DataInc = Nothing
        DataAto = Nothing

        On Error GoTo TrataErro
        ' A date range is checked only if either of its fields is filled, and then both must be
        ' valid dates.
        If (CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaI) <> "") Or (CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaF) <> "") Then
            If Not VBLibrary.VB6Methods.IsDate6(txDataEntradaI.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, vbInformation, "Crítica")
                txDataEntradaI.SetFocus()
                Exit Sub
            End If

            If Not VBLibrary.VB6Methods.IsDate6(txDataEntradaF.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, vbInformation, "Crítica")
                txDataEntradaF.SetFocus()
                Exit Sub
            End If

            ' Rejects a start date after the end date. For example, 10/05 to 01/05 gives DateDiff
            ' -9 and message 238; the same day on both sides gives 0 and is accepted.
            If VBLibrary.VB6VariantMethods.DateDiff6("d", txDataEntradaI.FormattedText, txDataEntradaF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                CR77Lib.oErr.CR_Msg(238, vbCritical, "Crítica")
                txDataEntradaI.SetFocus()
                Exit Sub
            End If

            DataIni = txDataEntradaI.FormattedText
            DataFin = txDataEntradaF.FormattedText
        Else
            ' The empty strings are tested later so that no date clause and no period formula are
            ' added.
            DataIni = ""
            DataFin = ""
        End If

        If (CRLib80.CRBiblioteca.GetTextBoxValue(txDataEncI) <> "") Or (CRLib80.CRBiblioteca.GetTextBoxValue(txDataEncF) <> "") Then
            If Not VBLibrary.VB6Methods.IsDate6(txDataEncI.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, vbInformation, "Crítica")
                txDataEncI.SetFocus()
                Exit Sub
            End If

            If Not VBLibrary.VB6Methods.IsDate6(txDataEncF.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, vbInformation, "Crítica")
                txDataEncF.SetFocus()
                Exit Sub
            End If

            If VBLibrary.VB6VariantMethods.DateDiff6("d", txDataEncI.FormattedText, txDataEncF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                CR77Lib.oErr.CR_Msg(238, vbCritical, "Crítica")
                txDataEncI.SetFocus()
                Exit Sub
            End If

            DataInc = txDataEncI.FormattedText
            DataAto = txDataEncF.FormattedText
        Else
            DataInc = ""
            DataAto = ""
        End If

        'Avalia Fases Selecionadas
        iTpFases = 0
        ' Each selected item is turned into a number from its characters 1-2 and 4-5. For example,
        ' "01-03 ..." becomes "0103", and Val gives 103.
        For iIndice = 0 To lstTpFases.ListCount - 1
            If lstTpFases.Selected(iIndice) Then
                sTpFases = lstTpFases.List(iIndice)
                sTpFases = Strings.Left(sTpFases, 2) & Mid(sTpFases, 4, 2)
                iTpFases = iTpFases + 1
                ' Grows the array by one for each selected item, so with three selections the
                ' upper bound is 3.
                ReDim Preserve vtTpFases(iTpFases)
                vtTpFases(iTpFases) = Val(sTpFases)
            End If
        Next iIndice

        ' Se nenhuma fase foi selecionada
        If iTpFases = 0 Then
            VBLibrary.VB6Methods.MsgBox6("Nenhuma fase selecionada!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If
        ' With every phase selected, iCodFase stays 0 and no phase clause is added. A partial
        ' selection sets -1, which enables the OR filter further down.
        If iTpFases = lstTpFases.ListCount Then ' Se todas foram selecionadas
            iCodFase = 0
        Else
            iCodFase = -1
        End If


        'Executa Relatório
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        Report1.SubreportToChange = ""
        ' Clears subreport state left by an earlier run before logging on with the stored
        ' connection credentials.
        Report1.ClearSubRelatorios()
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        'Geração de RecordSelectionFormula
        tmpString = ""
        ' Index 0 of this array is the control optAbrangencia_001, because of the order set in
        ' InitializeComponents. When it is not checked, the report is limited to the logged-in
        ' company.
        If Not optAbrangencia(0).Value Then
            tmpString = "{CPJ_PROCESSO.CodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        Else
            tmpString = "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'')"
        End If

        'Geração de Critérios
        If optOpc(1).Value Then
            ' Option 1 filters on the selected branch's ItemData. Option 2 adds the lotação range
            ' to the same branch filter.
            tmpString = tmpString & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
        ElseIf optOpc(2).Value Then
            tmpString = tmpString & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
            ' Example: sLotac "A1" with an empty final lotação gives >= 'A1' and <= 'A1', so the
            ' report covers a single lotação.
            tmpString = tmpString & " AND {CPJ_PROCESSO_RECTE.CodLotacao} >= '" & sLotac & "'"
            ' An empty final lotação narrows the range to the initial one, for this print only.
            Dim sLotacFim As String = sLotacFinal
            If sLotacFim = "" Then
                sLotacFim = sLotac
            End If
            tmpString = tmpString & " AND {CPJ_PROCESSO_RECTE.CodLotacao} <= '" & sLotacFim & "'"
        End If

        If DataIni <> "" Then
            ' Both bounds are rebuilt as Date(y,m,d) from CDate of the entered text, giving an
            ' inclusive range.
            tmpString = tmpString & " AND {CPJ_PROCESSO.DataEntrada} in Date(" & Year(CDate(DataIni)) & "," & Month(CDate(DataIni)) & "," & Day(CDate(DataIni)) & ")" & " to  Date(" & Year(CDate(DataFin)) & "," & Month(CDate(DataFin)) & "," & Day(CDate(DataFin)) & ")"
        End If

        If DataInc <> "" Then
            tmpString = tmpString & " AND {CPJ_PROCESSO.DataEncerramento} in Date(" & Year(CDate(DataInc)) & "," & Month(CDate(DataInc)) & "," & Day(CDate(DataInc)) & ")" & " to  Date(" & Year(CDate(DataAto)) & "," & Month(CDate(DataAto)) & "," & Day(CDate(DataAto)) & ")"
        End If

        'Filtragem das fases
        If iCodFase = -1 Then
            ' With phases 103 and 205 this appends " AND ({...TipoFase} = 103 OR {...TipoFase} =
            ' 205)". The parentheses keep the ORs apart from the other AND clauses.
            For iIndice = 1 To iTpFases
                If iIndice = 1 Then
                    tmpString &= " AND ({CPJ_PROCESSO_FASE.TipoFase} = " & vtTpFases(iIndice)
                Else
                    tmpString &= " OR {CPJ_PROCESSO_FASE.TipoFase} = " & vtTpFases(iIndice)
                End If
            Next iIndice
            tmpString = tmpString & ")"
        End If

        If txCodAdvRecte.Text <> "" Then
            ' The lawyer code is added without quotes, as a number; the process number below is
            ' quoted as text.
            tmpString = tmpString & " AND {CPJ_PROCESSO.CodAdvRecte} = " & txCodAdvRecte.Text
        End If

        If txProcesso.Text <> "" Then
            tmpString = tmpString & " AND {CPJ_PROCESSO.Numero} = '" & txProcesso.Text & "'"
        End If

        ' Index 0 keeps open processes (no closing date), index 1 keeps closed ones, and index 2
        ' adds no clause.
        If opSitProc(0).Value Then ' Processos Abertos
            tmpString = tmpString & " AND IsNull({CPJ_PROCESSO.DataEncerramento})"
        ElseIf opSitProc(1).Value Then
            tmpString = tmpString & " AND Not IsNull({CPJ_PROCESSO.DataEncerramento})"
        End If

        Report1.SelectionFormula = tmpString
        ' The second argument of SetFormula is the formula slot, from 0 to 4. Slots 2 to 4 are set
        ' only when their filter is in use.
        Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)

        'TipoRel
        If opRes(0).Value Then
            ' opRes(0) is the control opRes_002, following the array order.
            Report1.SetFormula("TpRes= 1", 1) ' Empresa
        ElseIf opRes(1).Value Then
            Report1.SetFormula("TpRes= 2", 1) ' Filial
        Else
            Report1.SetFormula("TpRes= 3", 1) ' Lotação
        End If

        If DataIni <> "" Then
            Report1.SetFormula("PeriodoEntrada= '" & DataIni & " a " & DataFin & "'", 2) ' Data de Entrada
        End If

        If DataInc <> "" Then
            Report1.SetFormula("PeriodoEncerramento= '" & DataInc & " a " & DataAto & "'", 3) ' Data de Encerramento
        End If

        'Adv Reclamante
        If txCodAdvRecte.Text <> "" Then
            ' Single quotes in the name are doubled so it fits inside the quoted formula text.
            Report1.SetFormula("Advogado= '" & Replace(lblAdvRecte.Caption, "'", "''") & "'", 4)
        End If


        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("cpjdepjudic", False, 0)
        ' Action 1 is the preview. When it returns False, the error code and message come from the
        ' report object.
        If Not Report1.Action(1) Then ' Action 1 - Preview
            CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

SaiRotina:
        ' Shared exit for normal completion and for errors, so the hourglass is always reset from
        ' here on.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        ' Any runtime error is shown and then control resumes at SaiRotina.
        Resume SaiRotina
    End Sub

    'Eventos do form
    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        Dim iIndice As Short
        For iIndice = 0 To lstTpFases.ListCount - 1
            lstTpFases.Selected(iIndice) = False
        Next
    End Sub

    ''' <summary>
    ''' PL1.Indice is set to the button index so that PL1_Change can route the result. Index 0 maps
    ''' to the control cmdPLst_003. Indexes 0 and 1 both look up lotações of the company in
    ''' P_EmpLotac.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        PL1.DBConexao = CR77LibLogin.HSIS.BDConexao
        PL1.Tipo = CRPLst80.crEnumTipoPickList.CRPL_Geral
        PL1.Indice = Index
        Select Case Index
            Case 0, 1
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & CR77Lib.P_EmpLotac & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
            Case 2
                PL1.Titulo = "Advogados"
                PL1.Campo1 = "Codigo"
                PL1.Campo2 = "Nome"
                PL1.Sql = "CPJ_ADVOGADO"
                PL1.SqlOrdCod = "ORDER BY Codigo ASC"
                PL1.SqlOrdAlfa = "ORDER BY Nome ASC"
            Case 3
                PL1.Titulo = "Processos"
                PL1.Campo1 = "Numero"
                PL1.Campo2 = "NomeReclamante"
                PL1.Sql = "CPJ_PROCESSO, CPJ_PROCESSO_RECTE WHERE Numero = Processo AND Preponderante <> 0"
                PL1.SqlOrdCod = "ORDER BY Numero ASC"
                PL1.SqlOrdAlfa = "ORDER BY NomeReclamante ASC"
        End Select
        ' Opens the pick list. The hourglass set above is reset in PL1_Change or PL1_TrapError.
        PL1.Ativa()
    End Sub

    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim iIndice As Short
        For iIndice = 0 To lstTpFases.ListCount - 1
            lstTpFases.Selected(iIndice) = True
        Next
    End Sub

    'Evento de click da ToolBar
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Processa_Erro
        ' SAI unloads the form, IMPRIME prints, and any other key is ignored.
        Select Case button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "IMPRIME"
                sImprime()
            Case Else
        End Select
Processa_Fim:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Processa_Erro:
        ' Errors raised here, including ones from sImprime that it does not catch itself, end at
        ' Processa_Fim.
        J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume Processa_Fim
    End Sub

    'Eventos do form
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        Me.Top = 50
        Me.Left = 50

        'Carrega o objeto CR_Relatorios
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        lblAdvRecte.Caption = ""
        ' Loads the branch combo and the phase list. sImprime depends on the text layout of the
        ' phase items when it reads their codes.
        CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)
        CR77Lib.oModObj.CR_sCarregaFasesProcTtrab(lstTpFases)

        '27/12/2007 - Tratamento de restrição
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            ''Usuario sem restricao
            optAbrangencia(0).Enabled = True
        Else
            ' Users with a restriction cannot pick optAbrangencia(0), the option that removes the
            ' company filter in sImprime.
            optAbrangencia(0).Enabled = False
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    ''' <summary>
    ''' Keeps the grouping choice valid for the scope. A specific branch disables company grouping
    ''' and moves a selection away from it. A specific lotação allows only lotação grouping.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        'Filial
        If Index = 0 Then
            opRes(0).Enabled = True
            opRes(1).Enabled = True
            opRes(2).Enabled = True
        End If

        'Filial Específica
        If Index = 1 Then
            opRes(0).Enabled = False
            opRes(1).Enabled = True
            opRes(2).Enabled = True
            If opRes(0).Value Then
                opRes(1).Value = True
            End If
        End If
        'Lotação Específica
        If Index = 2 Then
            opRes(0).Enabled = False
            opRes(1).Enabled = False
            opRes(2).Enabled = True
            opRes(2).Value = True
        End If
    End Sub

    'Eventos do PickList
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' When Status is False, the field tied to the index is cleared. Clearing the initial
        ' lotação switches the scope to branch and disables option 2, because the lotação range
        ' needs sLotac.
        If Status = False Then
            If Indice = 0 Then
                sLotac = ""
                txNomeLotacao.Text = ""
                optOpc(1).Value = True
                optOpc(2).Enabled = False
            ElseIf Indice = 1 Then
                sLotacFinal = ""
                txNomeLotacaoFinal.Text = ""
            ElseIf Indice = 2 Then
                txCodAdvRecte.Text = ""
                lblAdvRecte.Caption = ""
            ElseIf Indice = 3 Then
                txProcesso.Text = ""
            End If
        Else
            If Indice = 0 Then
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2
                ' A chosen initial lotação enables and selects the lotação scope, which fires
                ' optOpc_Click and forces lotação grouping.
                optOpc(2).Enabled = True
                optOpc(2).Value = True
            ElseIf Indice = 1 Then
                sLotacFinal = PL1.Retorno1
                txNomeLotacaoFinal.Text = PL1.Retorno2
            ElseIf Indice = 2 Then
                txCodAdvRecte.Text = PL1.Retorno1
                lblAdvRecte.Caption = PL1.Retorno2
            ElseIf Indice = 3 Then
                txProcesso.Text = PL1.Retorno1
            End If
        End If

        ' Resets the hourglass set in cmdPLst_Click.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' Pick-list errors are shown with code 16, and the pointer is reset because PL1_Change may
        ' not run.
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
End Class
