' Validates optional date ranges (process entry, publication, due and protocol dates), a phase
' type and a process number, then turns them into a selection formula and runs the "cpjprazos"
' report through the shared Report1 manager. sImprime does all checking, filtering and printing,
' and the toolbar handler calls it. The PL1 picklist is set up in cmdPLst_Click and writes its
' choice back to the phase-type or process fields in PL1_Change. Form_Load builds a fresh Report1
' and decides whether the company-scope option may be used. The mouse pointer is set to hourglass
' before printing or opening a picklist and put back by the print exit path, PL1_Change or
' PL1_TrapError.
Partial Friend Class f77ProcPrazosImp
    Inherits VBLibrary.VB6Form

    Dim sLotac As String = ""
    Dim sLotacFinal As String = "" 'soh pra lotacao variavel
    Dim wgCodGrupo As Short
    ''' <summary>
    ''' Report manager shared by Form_Load, which swaps in a new instance and sets its preview size,
    ''' and by sImprime, which sets its logon, formulas and file name and runs it.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Checks each date range, builds the selection formula and the title formula, then runs the
    ''' report. Any validation failure shows a message, moves focus to the bad field and leaves
    ''' without touching the report.
    ''' </summary>
    Private Sub sImprime()
        Dim sSelFormula As String = ""
        ' Each pair holds the formatted start and end text of one range. A pair is empty when its
        ' start field is blank or not 8 characters long, and then it adds no filter.
        Dim sPubIni = Nothing
        Dim sPubFin = Nothing
        Dim sVencIni = Nothing
        Dim sVencFin = Nothing
        Dim sProtIni = Nothing
        Dim sProtFin = Nothing
        Dim sDtIni = Nothing
        Dim sDtFin = Nothing

        ' Runtime errors, including a failing CDate below, jump to TrataErro. It shows the error
        ' and resumes at FimImprime so the pointer is restored.
        On Error GoTo TrataErro
        ' A range counts only when the raw start value has exactly 8 characters. If the end value
        ' is not also 8 characters, the pair is never assigned and the later "<> ''" tests skip
        ' it.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtEntradaI) <> "" And VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtEntradaI)) = 8 Then
            If Not VBLibrary.VB6Methods.IsDate6(txeDtEntradaI.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txeDtEntradaI.SetFocus()
                Exit Sub
            End If
            If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtEntradaF)) = 8 Then
                If Not VBLibrary.VB6Methods.IsDate6(txeDtEntradaF.FormattedText) Then
                    oErr.CR_Msg(22, 64, "Crítica")
                    txeDtEntradaF.SetFocus()
                    Exit Sub
                End If
                ' A negative day difference means the end date is before the start date. This
                ' rejects the range with message 238 and focuses the start field. Equal dates give
                ' 0 and are accepted.
                If VBLibrary.VB6VariantMethods.DateDiff6("d", txeDtEntradaI.FormattedText, txeDtEntradaF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                    oErr.CR_Msg(238, 16, "Crítica")
                    txeDtEntradaI.SetFocus()
                    Exit Sub
                End If
                sDtIni = txeDtEntradaI.FormattedText
                sDtFin = txeDtEntradaF.FormattedText
            End If
        Else
            sDtIni = ""
            sDtFin = ""
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtPublicacaoI) <> "" And VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtPublicacaoI)) = 8 Then
            If Not VBLibrary.VB6Methods.IsDate6(txeDtPublicacaoI.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txeDtPublicacaoI.SetFocus()
                Exit Sub
            End If
            If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtPublicacaoF)) = 8 Then
                If Not VBLibrary.VB6Methods.IsDate6(txeDtPublicacaoF.FormattedText) Then
                    oErr.CR_Msg(22, 64, "Crítica")
                    txeDtPublicacaoF.SetFocus()
                    Exit Sub
                End If
                If VBLibrary.VB6VariantMethods.DateDiff6("d", txeDtPublicacaoI.FormattedText, txeDtPublicacaoF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                    oErr.CR_Msg(238, 16, "Crítica")
                    txeDtPublicacaoI.SetFocus()
                    Exit Sub
                End If
                sPubIni = txeDtPublicacaoI.FormattedText
                sPubFin = txeDtPublicacaoF.FormattedText
            End If
        Else
            sPubIni = ""
            sPubFin = ""
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtVencimentoI) <> "" And VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtVencimentoI)) = 8 Then
            If Not VBLibrary.VB6Methods.IsDate6(txeDtVencimentoI.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txeDtVencimentoI.SetFocus()
                Exit Sub
            End If
            If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtVencimentoF)) = 8 Then
                If Not VBLibrary.VB6Methods.IsDate6(txeDtVencimentoF.FormattedText) Then
                    oErr.CR_Msg(22, 64, "Crítica")
                    txeDtVencimentoF.SetFocus()
                    Exit Sub
                End If
                If VBLibrary.VB6VariantMethods.DateDiff6("d", txeDtVencimentoI.FormattedText, txeDtVencimentoF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                    oErr.CR_Msg(238, 16, "Crítica")
                    txeDtVencimentoI.SetFocus()
                    Exit Sub
                End If
                sVencIni = txeDtVencimentoI.FormattedText
                sVencFin = txeDtVencimentoF.FormattedText
            End If
        Else
            sVencIni = ""
            sVencFin = ""
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtProtocoloI) <> "" And VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtProtocoloI)) = 8 Then
            If Not VBLibrary.VB6Methods.IsDate6(txeDtProtocoloI.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txeDtProtocoloI.SetFocus()
                Exit Sub
            End If
            If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtProtocoloF)) = 8 Then
                If Not VBLibrary.VB6Methods.IsDate6(txeDtProtocoloF.FormattedText) Then
                    oErr.CR_Msg(22, 64, "Crítica")
                    txeDtProtocoloF.SetFocus()
                    Exit Sub
                End If
                If VBLibrary.VB6VariantMethods.DateDiff6("d", txeDtProtocoloI.FormattedText, txeDtProtocoloF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                    oErr.CR_Msg(238, 16, "Crítica")
                    txeDtProtocoloI.SetFocus()
                    Exit Sub
                End If
                sProtIni = txeDtProtocoloI.FormattedText
                sProtFin = txeDtProtocoloF.FormattedText
            End If
        Else
            sProtIni = ""
            sProtFin = ""
        End If

        ' The hourglass is set only after all validation, so the early Exit Sub paths never leave
        ' it showing.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        CR_s77SetRPreviewDim(Report1, Caption)
        Report1.SubreportToChange = ""
        ' Logs the report on with the stored connection's data source and credentials before any
        ' formula is set.
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' Monta o cabecalho do Report
        sSelFormula = ""

        ' With option 0 unselected, only the current company's processes are printed. Otherwise
        ' the condition takes any row whose company code is non-null or non-blank. Form_Load
        ' disables option 0 when a restriction applies.
        If optAbrangencia(0).Value = False Then
            sSelFormula$ = sSelFormula$ & "{CPJ_PROCESSO.CodEmpresa} = '" & HSIS.CodEmpresa & "'"
        Else
            sSelFormula$ = sSelFormula$ & "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'')"
        End If
        ' ARMAZENA DATA DE ABERTURA DO PROCESSO -----------------------------------------------------
        If sDtIni <> "" Then
            ' Each date is parsed with CDate and split into Year, Month and Day. This gives an
            ' inclusive range "Date(y,m,d) to Date(y,m,d)" that does not depend on how the text
            ' was formatted.
            sSelFormula = sSelFormula & " AND {CPJ_PROCESSO.DataEntrada} in Date(" & Year(CDate(sDtIni)) & "," & Month(CDate(sDtIni)) & "," & Day(CDate(sDtIni)) & ") to  Date(" & Year(CDate(sDtFin)) & "," & Month(CDate(sDtFin)) & "," & Day(CDate(sDtFin)) & ")"
        End If
        ' ARMAZENA DATA DE Publicação ---------------------------------------------------------------
        If sPubIni <> "" Then
            sSelFormula = sSelFormula & " AND {CPJ_PROCESSO_PRAZO.DataPublicacao} in Date(" & Year(CDate(sPubIni)) & "," & Month(CDate(sPubIni)) & "," & Day(CDate(sPubIni)) & ") to  Date(" & Year(CDate(sPubFin)) & "," & Month(CDate(sPubFin)) & "," & Day(CDate(sPubFin)) & ")"
        End If
        ' ARMAZENA DATA DE VENCIMENTO DO PRAZO ----------------------------------------------------------------
        If sVencIni <> "" Then
            sSelFormula = sSelFormula & " AND {CPJ_PROCESSO_PRAZO.DataVencimento} in Date(" & Year(CDate(sVencIni)) & "," & Month(CDate(sVencIni)) & "," & Day(CDate(sVencIni)) & ") to  Date(" & Year(CDate(sVencFin)) & "," & Month(CDate(sVencFin)) & "," & Day(CDate(sVencFin)) & ")"
        End If
        'ARMAZENA DATA DE PROTOCOLO ---------------------------------------------------------------------------
        If sProtIni <> "" Then
            sSelFormula = sSelFormula & " AND {CPJ_PROCESSO_PRAZO.DataProtocolo} in Date(" & Year(CDate(sProtIni)) & "," & Month(CDate(sProtIni)) & "," & Day(CDate(sProtIni)) & ") to  Date(" & Year(CDate(sProtFin)) & "," & Month(CDate(sProtFin)) & "," & Day(CDate(sProtFin)) & ")"
        End If
        ' ARMAZENA TIPO DE FASE --------------------------------------------------------------------------------
        If Trim(txTipoFase.Text) <> "" Then
            ' The phase type is appended without quotes, so the field is compared as a number with
            ' whatever the text box holds.
            sSelFormula = sSelFormula & " AND {CPJ_PROCESSO_PRAZO.TipoFase} = " & txTipoFase.Text
        End If
        ' ARMAZENA PROCESSO ------------------------------------------------------------------------------------
        If Trim(txProcesso.Text) <> "" Then
            ' Single quotes are doubled so an apostrophe in the process number cannot end the
            ' string literal early.
            sSelFormula = sSelFormula & " AND {CPJ_PROCESSO.Numero} = '" & Replace(txProcesso.Text, "'", "''") & "'"
        End If

        'Somente RECLAMANTES PREPONDERANTES
        sSelFormula = sSelFormula & " AND (isNull({CPJ_PROCESSO_RECTE.PREPONDERANTE}) = False AND {CPJ_PROCESSO_RECTE.PREPONDERANTE} <> 0) "

        ' Runs every time, so only rows whose claimant is marked preponderant (non-null and
        ' non-zero) are printed. The process picklist uses the same rule.
        Report1.SelectionFormula = sSelFormula

        ' Formula 0 carries the company name to the report, with quotes doubled for the same
        ' reason as the process number.
        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)

        Dim iQtos As Short
        ' Counts the active ranges. For example, entry and due ranges filled give 2, so the title
        ' is the generic "several intervals" text. Only a publication range gives 1, so the title
        ' names publication dates. With 0, no TipoIntervalo formula is set.
        iQtos = ((If(Trim(sDtIni) = "", 0, 1) +
                  If(Trim(sPubIni) = "", 0, 1) +
                  If(Trim(sVencIni) = "", 0, 1) +
                  If(Trim(sProtIni) = "", 0, 1)))
        ' Monta o TITULO do relatorio (de acordo com o intervalo informado
        If iQtos > 1 Then
            Report1.SetFormula("TipoIntervalo= 'Diversos Intervalos de Filtros'", 1)
        Else
            If sDtIni <> "" Then
                Report1.SetFormula("TipoIntervalo= 'Intervalo via Data de Abertura do Processo: " & sDtIni & " a " & sDtFin & "'", 1)
            ElseIf sPubIni <> "" Then
                Report1.SetFormula("TipoIntervalo= 'Intervalo via Data de Publicação: " & sPubIni & " a " & sPubFin & "'", 1)
            ElseIf sVencIni <> "" Then
                Report1.SetFormula("TipoIntervalo= 'Intervalo via Data de Vencimento do Prazo: " & sVencIni & " a " & sVencFin & "'", 1)
            ElseIf sProtIni <> "" Then
                Report1.SetFormula("TipoIntervalo= 'Intervalo via Data de Protocolo: " & sProtIni & " a " & sProtFin & "'", 1)
            End If
        End If
        ' The report file path is built from the base name "cpjprazos" before the report is run.
        Report1.ReportFileName = CR_f76MontaNomeExterno("cpjprazos", False, 0)
        ' A False result from Action(1) is shown using the manager's own error code and message,
        ' not a runtime error.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

FimImprime:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume FimImprime
    End Sub

    ''' <summary>
    ''' Clears every filter field and the phase description label. The scope option is left as it
    ''' is.
    ''' </summary>
    Private Sub cmdInicializa_Click() Handles cmdInicializa.Click
        txeDtEntradaI.Text = ""
        txeDtEntradaF.Text = ""
        txeDtPublicacaoI.Text = ""
        txeDtPublicacaoF.Text = ""
        txeDtProtocoloI.Text = ""
        txeDtProtocoloF.Text = ""
        txeDtVencimentoI.Text = ""
        txeDtVencimentoF.Text = ""
        txTipoFase.Text = ""
        lblTipoFase.Caption = ""
        txProcesso.Text = ""
    End Sub

    ''' <summary>
    ''' Sets up the PL1 picklist for the clicked button. Index 2 lists phase types and Index 3 lists
    ''' processes joined to their preponderant claimants. The index is stored in PL1.Indice and
    ''' comes back in PL1_Change, so any other index keeps the previous query settings.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = HSIS.BDClasse
        PL1.DBConexao = HSIS.BDConexao
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crP_SIMPLES
        PL1.Indice = Index
        Select Case Index
            Case 2
                PL1.Titulo = "Tipo de Fase"
                PL1.Campo1 = "Codigo"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CPJ_TIPO_FASE"
                PL1.SqlOrdCod = "ORDER BY Codigo ASC"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
            Case 3
                PL1.Titulo = "Processos"
                PL1.Campo1 = "Numero"
                PL1.Campo2 = "NomeReclamante"
                PL1.Sql = "CPJ_PROCESSO, CPJ_PROCESSO_RECTE WHERE Numero = Processo AND Preponderante <> 0"
                PL1.SqlOrdCod = "ORDER BY Numero ASC"
                PL1.SqlOrdAlfa = "ORDER BY NomeReclamante ASC"
        End Select

        PL1.Ativa()
    End Sub

    ''' <summary>
    ''' Runs the toolbar action matched by the button key. "SAI" unloads the form and leaves at
    ''' once, and "IMPRIME" prints. Errors are shown as operation messages and then the pointer is
    ''' reset.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro

        ' executa funcao conforme botao clicado
        Select Case button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "IMPRIME"
                sImprime()
        End Select

FimCRTBAR1_MouseDown:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        J_sExibeMsg(Err, "Operação")
        Resume FimCRTBAR1_MouseDown
    End Sub

    ''' <summary>
    ''' Sets help context, icon and position. It then rebuilds Report1 and fixes its preview size
    ''' for this window's caption, and configures the toolbar.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = FMDI.Icon

        Me.Top = 50
        Me.Left = 50
        ' seta no Relatorio os Dimensionamentos da Janela de Preview -----------------------------
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, Caption)

        ' Mostra ou nao o titulo nas Toolbars de acordo com parametro do HSIS.INI ----------------
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)

        CRTBAR1.CR_SetBarra("0000001")
        'Label sendo usada para alocacao do titulo da pesquisa ----------------------------------
        lblTipoFase.Caption = ""


        ' A non-zero restriction from the security manager disables option 0, which blocks the
        ' company-wide selection.
        If oSegMgr.CR_Restricao = 0 Then
            'Pode fazer a selecao por empresa OFF LINE
            optAbrangencia(0).Enabled = True
        Else
            'Soh pode fazer a selecao por Lotacao OFF LINE
            optAbrangencia(0).Enabled = False

        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    ''' <summary>
    ''' Status False means nothing was chosen, so the matching field (and the phase label) is
    ''' cleared. True copies Retorno1 into the field and, for phase types, Retorno2 into the label.
    ''' The pointer set in cmdPLst_Click is reset afterwards.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status = False Then
            Select Case Indice

                Case 2
                    txTipoFase.Text = ""
                    lblTipoFase.Caption = ""

                Case 3
                    txProcesso.Text = ""

            End Select
        Else
            Select Case Indice

                Case 2
                    txTipoFase.Text = PL1.Retorno1
                    lblTipoFase.Caption = PL1.Retorno2

                Case 3
                    txProcesso.Text = PL1.Retorno1

            End Select

        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Shows picklist errors and resets the hourglass set before the picklist opened.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

End Class
