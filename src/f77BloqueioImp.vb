''' <summary>
''' Collects filters from the form and opens a report of blocked items on screen. The toolbar's
''' IMPRIME key calls sImprime. It validates the entry-date and closing-date ranges, builds a
''' selection formula and header formulas on the shared Report1, and picks one of two report files
''' from opBloq. The cmdPLst buttons open picklist PL1 for lawyers or processes. PL1_Change later
''' writes the chosen code back into the text fields that sImprime reads. Form_Load recreates
''' Report1 and enables the all-companies option only for restriction level 0.
''' </summary>
Friend Class f77BloqueioImp
    Inherits VBLibrary.VB6Form

    Dim sLotac As String = ""
    Dim sLotacFinal As String = ""

    Dim wgCodGrupo As Short

    ''' <summary>
    ''' Shared report manager used by sImprime; Form_Load replaces this instance with a new one when
    ''' the form loads.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    ''' <summary>
    ''' The order is reversed: opBloq(0) is opBloq_001 and opBloq(1) is opBloq_000, and sImprime
    ''' reads only opBloq(0).
    ''' </summary>
    Public opBloq As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opSitProc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_000, optAbrangencia_001})
        opBloq = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opBloq_001, opBloq_000})
        opSitProc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSitProc_000, opSitProc_001, opSitProc_002})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_003, cmdPLst_002})
        Me.ObjectIsInitializing = False
    End Sub
    '=================================================================================
    Private Sub sImprime()
        Dim sSelect As String = ""
        ' The bounds are Object so that an empty string can mark an unused range, while Year,
        ' Month and Day can still read the date text later.
        Dim Data_Ini As Object = Nothing
        Dim Data_Fim As Object = Nothing
        Dim Data_Ini1 As Object = Nothing
        Dim Data_Fim1 As Object = Nothing
        On Error GoTo Trata_Erro
        '
        'verifica datas de entrada
        If CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaI) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaF) <> "" Then
            If Not VBLibrary.VB6Methods.IsDate6(txDataEntradaI.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txDataEntradaI.SetFocus()
                Exit Sub
            ElseIf Not VBLibrary.VB6Methods.IsDate6(txDataEntradaF.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txDataEntradaF.SetFocus()
                Exit Sub
            ElseIf VBLibrary.VB6VariantMethods.DateDiff6("d", txDataEntradaI.FormattedText, txDataEntradaF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                CR77Lib.oErr.CR_Msg(238, 16, "Crítica")
                txDataEntradaI.SetFocus()
                Exit Sub
            End If
            '
            Data_Ini = txDataEntradaI.FormattedText
            '
            Data_Fim = txDataEntradaF.FormattedText
        Else
            ' The empty string later skips both the entry-date filter and its header formula.
            Data_Ini = ""
            '
            Data_Fim = ""
        End If
        '
        'verifica datas de encerramento
        If CRLib80.CRBiblioteca.GetTextBoxValue(txDataEncI) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(txDataEncF) <> "" Then
            If Not VBLibrary.VB6Methods.IsDate6(txDataEncI.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txDataEncI.SetFocus()
                Exit Sub
            ElseIf Not VBLibrary.VB6Methods.IsDate6(txDataEncF.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txDataEncF.SetFocus()
                Exit Sub
            ElseIf VBLibrary.VB6VariantMethods.DateDiff6("d", txDataEncI.FormattedText, txDataEncF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                CR77Lib.oErr.CR_Msg(238, 16, "Crítica")
                txDataEncI.SetFocus()
                Exit Sub
            End If
            '
            Data_Ini1 = txDataEncI.FormattedText
            '
            Data_Fim1 = txDataEncF.FormattedText
        Else
            Data_Ini1 = ""
            '
            Data_Fim1 = ""
        End If

        ' This is set only after validation, because the early Exit Sub calls above bypass the
        ' pointer reset at Sai_sImprime.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        Report1.SubreportToChange = ""
        'conecta com o banco de dados
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        sSelect = ""
        '
        'atribui formula de selecao
        If optAbrangencia(0).Value = False Then
            sSelect = "{CPJ_PROCESSO.CodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        Else
            sSelect = "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'')"
        End If
        '
        'trata datas de entrada
        If Data_Ini <> "" Then
            ' Each date is split into parts so the formula gets a Date(y,m,d) literal. Day 5 of
            ' month 3 of year Y becomes Date(Y,3,5).
            sSelect = sSelect & " AND {CPJ_PROCESSO.DataEntrada} in Date(" & Year(Data_Ini) & "," & Month(Data_Ini) & "," & Day(Data_Ini) & ") to  Date(" _
                              & Year(Data_Fim) & "," & Month(Data_Fim) & "," & Day(Data_Fim) & ")"
        End If
        '
        'trata datas de encerramento
        If Data_Ini1 <> "" Then
            sSelect = sSelect & " AND {CPJ_PROCESSO.DataEncerramento} in Date(" & Year(Data_Ini1) & "," & Month(Data_Ini1) & "," & Day(Data_Ini1) & ") to  Date(" _
                              & Year(Data_Fim1) & "," & Month(Data_Fim1) & "," & Day(Data_Fim1) & ")"
        End If
        '
        'trata Advogado
        If Me.txCodAdvRecte.Text <> "" Then
            ' The lawyer code is inserted without quotes, so it is compared as a number.
            sSelect = sSelect & " AND {CPJ_PROCESSO.CodAdvRecte} = " & Me.txCodAdvRecte.Text
        End If
        '
        'trata Processo
        If Me.txProcesso.Text <> "" Then
            ' The process number is compared as quoted text.
            sSelect = sSelect & " AND {CPJ_PROCESSO.Numero} = '" & Me.txProcesso.Text & "'"
        End If
        '
        If Me.opSitProc(0).Value = True Then
            sSelect = sSelect & " AND IsNull({CPJ_PROCESSO.DataEncerramento})"
        ElseIf Me.opSitProc(1).Value = True Then
            sSelect = sSelect & " AND Not IsNull({CPJ_PROCESSO.DataEncerramento})"
        End If

        'Formata Relat¢rio
        Report1.SelectionFormula = sSelect
        ' The second argument is the formula slot. Slots 2 to 4 are filled only when the matching
        ' filter is in use.
        Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)

        If Data_Ini <> "" Then
            Report1.SetFormula("PeriodoEntrada= '" & Data_Ini & " a " & Data_Fim & "'", 2)
        End If
        '
        If Data_Ini1 <> "" Then
            Report1.SetFormula("PeriodoEncerramento= '" & Data_Ini1 & " a " & Data_Fim1 & "'", 3)
        End If
        '
        If Me.txCodAdvRecte.Text <> "" Then
            ' Single quotes in the name are doubled so they cannot end the formula's string
            ' literal.
            Report1.SetFormula("Advogado= '" & Replace(Me.lblAdvRecte.Caption, "'", "''") & "'", 4)
        End If

        '
        If Me.opBloq(0).Value = True Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("cpjbloqbem", False, 0)
        Else
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("cpjbloqbanco", False, 0)
        End If

        'envia relat¢rio para a tela
        If Not Report1.Action(1) Then
            Call CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If
' Both the normal path and the error handler end here so the hourglass is always cleared.
Sai_sImprime:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata_Erro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume Sai_sImprime
    End Sub
    ''' <summary>
    ''' Index is stored in PL1 so PL1_Change knows which fields to fill. Index 2 is lawyers and 3 is
    ''' processes. The hourglass set here is cleared in PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With Me.PL1
            .DBClasse = CR77LibLogin.HSIS.BDClasse
            .DBConexao = CR77LibLogin.HSIS.BDConexao
            .Tipo = CRPLst80.crEnumTipoPickList.PL_Padrao

            .Indice = Index
            Select Case Index
                Case 2
                    .Titulo = "Advogados"
                    .Campo1 = "Codigo"
                    .Campo2 = "Nome"

                    .Sql = "CPJ_ADVOGADO"
                    .SqlOrdCod = "ORDER BY Codigo ASC"
                    .SqlOrdAlfa = "ORDER BY Nome ASC"

                Case 3
                    .Titulo = "Processos"
                    .Campo1 = "Numero"
                    .Campo2 = "NomeReclamante"

                    ' The join keeps only the preponderant claimant of each process, matching
                    ' Numero to Processo.
                    .Sql = "CPJ_PROCESSO, CPJ_PROCESSO_RECTE WHERE Numero = Processo AND Preponderante <> 0"
                    .SqlOrdCod = "ORDER BY Numero ASC"
                    .SqlOrdAlfa = "ORDER BY NomeReclamante ASC"
            End Select
            ' The picklist's result arrives later through PL1_Change, not as a return value.
            .Ativa()
        End With

    End Sub
    '=================================================================================
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Erro_CRTBAR1_Clicado

        Select Case button.Key
            ' Unloading exits at once, skipping the pointer reset below.
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "IMPRIME"
                Call sImprime()
        End Select

Sai_CRTBAR1_Clicado:

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_CRTBAR1_Clicado:

        ' Errors from sImprime are handled inside it, so this handler catches only failures
        ' outside it, such as in Unload6.
        Call J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume Sai_CRTBAR1_Clicado

    End Sub


    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        Me.Top = 50
        Me.Left = 50
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        Me.lblAdvRecte.Caption = ""
        'verifica nivel de restricao de acesso do usu rio
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then  'se nivel de restricao = 0 entao habilita opcao global
            Me.optAbrangencia(0).Enabled = True
        Else
            Me.optAbrangencia(0).Enabled = False
        End If
        '
    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub
    '=================================================================================
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' A cancelled pick clears the fields, so no stale lawyer or process filter remains.
        If Status = False Then
            If Indice = 2 Then 'advogado
                Me.txCodAdvRecte.Text = ""
                Me.lblAdvRecte.Caption = ""
            ElseIf Indice = 3 Then 'Processo
                Me.txProcesso.Text = ""
            End If
        Else
            If Indice = 2 Then 'advogado
                Me.txCodAdvRecte.Text = PL1.Retorno1
                ' The lawyer name shown here is what sImprime prints in the Advogado header
                ' formula.
                Me.lblAdvRecte.Caption = PL1.Retorno2
            ElseIf Indice = 3 Then 'Processo
                Me.txProcesso.Text = PL1.Retorno1
            End If
        End If

        ' Clears the hourglass set in cmdPLst_Click.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' Picklist failures are shown here and the pointer is reset, because PL1_Change will not
        ' run.
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

End Class
