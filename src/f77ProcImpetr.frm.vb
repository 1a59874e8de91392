#Region "Imports..."
Imports CR77Lib.CR77Lib
Imports CR77Lib.CR77LibFuncoes
Imports CR77Lib.CR77LibDB
Imports CR77Lib.CR77LibView
Imports CR77Lib.CR77LibConfig
Imports CR77Lib.CR77LibLogin
Imports CR77Lib.CR77LibRelats
Imports VBLibrary
Imports VBLibrary.VBInterfaces.VB6FormExtensions
Imports VBLibrary.VB6Help
#End Region

''' <summary>
''' Report filter form. It prints the report through Report1 or writes the semicolon text export.
''' </summary>
Class f77ProcImpetrImp
    Inherits VB6Form

#Region "Variaveis..."
    'variáveis locais
    Dim vtTpFases() As Integer                 'Guarda os tipos de fases selecionados
    Dim sLotac As String = ""                  'Guarda a seleção da Lotação Inicial
    Dim sLotacFinal As String = ""             'Guarda a seleção da Lotação Final
    Dim wgCodGrupo As Short                    'Armazenao Código do Grupo de Segurança
    ''' <summary>
    ''' Count of selected phases, and also the upper index used in vtTpFases.
    ''' </summary>
    Dim vtn As Short                           'Guarda o número de itens selecionados
    ''' <summary>
    ''' Holds True (-1) or False as a Short.
    ''' </summary>
    Dim parcial As Short                       'Indica se mais de um item foi selecionado
    ''' <summary>
    ''' The date fields are untyped. An empty string means no filter.
    ''' </summary>
    Dim dtEntI                                 'Data de Entrada Inicial
    Dim dtEntF                                 'Data de Entrada Final
    Dim dtEncI                                 'Data de Encerramento Inicial
    Dim dtEncF                                 'Data de Encerramento Final
    ''' <summary>
    ''' File number taken from FreeFile6.
    ''' </summary>
    Dim Arquivo As Short                       'Guarda o número do arquivo a ser gerado 
    Dim ArqAberto As Short                     'Indica que existe arquivo aberto
    'objetos da classe de neg de processo e provisionamento
    Dim oCadProcImpetr As New o77CadProcImpetr
    Dim oProcImpetr As New o77ProcImpetr
    'objeto de geração de relatórios
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
#End Region

#Region "Inicialização..."
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optAbrangencia = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
        opSitProc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opSitProc_000, opSitProc_001, opSitProc_002})
        opRes = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opRes_002, opRes_001, opRes_000})
        cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_002, cmdPLst_001, cmdPLst_000})
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002})
        Me.ObjectIsInitializing = False
    End Sub
#End Region

#Region "Geração do Arquivo Texto..."
    ' -----------------------------------------------------------------------------
    ' Função: sGeraArqTexto
    ' Data  : 24/02/09
    ' Esta rotina é chamada por: sImprime, 
    '
    ' -----------------------------------------------------------------------------
    Private Sub sGeraArqTexto()
        On Error GoTo Erro_Ocorrido

        Dim Lin As String = ""
        Dim Lin2 As String = ""
        Dim Lin3 As String = ""
        Dim iInic As Integer
        Dim Incr As Double
        Dim TpRes As Short
        Dim j As Integer = 0
        Dim sCodCargo As String = ""
        Dim TotalProc As Double
        Dim sProcCorrente As String = ""
        Dim TotVlrLiquid As Double = 0
        Dim TotVlrDemais As Double = 0

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        'MontaPrincipal? filial especifica? periodo? tipo de fase? advogado? 
        oCadProcImpetr.CodEmpresa = HSIS.CodEmpresa
        ' 1 = company, 2 = branch, 3 = department, chosen from the emission option.
        TpRes = 1
        If optOpc(1).Value Then
            TpRes = 2
            oCadProcImpetr.NroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        ElseIf optOpc(2).Value Then
            TpRes = 3
            oCadProcImpetr.NroFilial = cbFilial.ItemData(cbFilial.ListIndex)
            'Seta a Lotação inicial 
            oCadProcImpetr.CodLotacaoInicial = sLotac
            'verifica se a lotação final foi selecionada
            If sLotacFinal = "" Then
                ' Uses the initial code as the final bound for this run only, leaving the form
                ' field empty.
                oCadProcImpetr.CodLotacaoFinal = sLotac
            Else
                'Seta a Lotação final 
                oCadProcImpetr.CodLotacaoFinal = sLotacFinal
            End If
        End If
        'Seleção por Data de Entrada 
        If dtEntI <> "" Then
            ' sImprime sets both dates of a pair or neither, so testing the start date alone is
            ' enough.
            oCadProcImpetr.DataEntradaInicial = dtEntI
            oCadProcImpetr.DataEntradaFinal = dtEntF
        Else
            oCadProcImpetr.DataEntradaInicial = ""
            oCadProcImpetr.DataEntradaFinal = ""
        End If

        'Seleção por Data de Encerramento  
        If dtEncI <> "" Then
            oCadProcImpetr.DataEncerramentoInicial = dtEncI
            oCadProcImpetr.DataEncerramentoFinal = dtEncF
        Else
            oCadProcImpetr.DataEncerramentoInicial = ""
            oCadProcImpetr.DataEncerramentoFinal = ""
        End If
        'Advogado específico
        If txCodAdvRecte.Text <> "" Then
            oCadProcImpetr.CodAdvRecte = txCodAdvRecte.Text
        Else
            oCadProcImpetr.CodAdvRecte = 0
        End If

        'atribui o tipo de situação conforme a opção selecionada
        Dim iTp As Short
        ' 1 = open, 2 = closed, 3 = all.
        If opSitProc(0).Value Then
            iTp = 1
        ElseIf opSitProc(1).Value Then
            iTp = 2
        Else
            iTp = 3
        End If

        oCadProcImpetr.Carrega(TpRes, vtTpFases, vtn, parcial, iTp)
        ' When nothing is found, the routine shows message 714 and leaves before the dialog, so no
        ' file is created.
        If oCadProcImpetr.Contador > 0 Then
            iInic = oCadProcImpetr.Contador
        Else
            oErr.CR_Msg(714, 64, "Crítica")
            Exit Sub
        End If
        With CmdDialog_old
            .DialogTitle = "Gravar Arquivo Em"
            .CancelError = True
            .Filter = "(*.txt)|*.txt"
            .FileName = "PrcImpet.Txt"
            .InitDir = HSIS.DiretorioTemp
            ' Action 2 shows the Save dialog. A cancel jumps straight to Erro_Ocorrido, so the two
            ' lines below run only when a name was chosen.
            .Action = 2
            Arquivo = VB6FileMethods.FreeFile6(0)
            ' Opening for Output replaces any existing file with the same name.
            VB6FileMethods.FileOpen6(Arquivo, .FileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        End With

        ' Trata_Erro closes the file only when this flag is set, which happens after the open
        ' succeeds.
        ArqAberto = True

        CR_fSetProgresso("Geração Processos Impetrados...", 2, "Inicializando... ", "", 0)

        ' iInic is above zero at this point, so there is no division by zero. Example: 250 records
        ' give a step of 0.4 per record.
        Incr = 100 / iInic
        'Monta Cabeçalho  
        Lin = HSIS.CodEmpresa & "-" & HSIS.NomeEmpresa
        VB6FileMethods.FilePrintLine6(Arquivo, Lin)

        'Monta Período 
        If dtEntI <> "" Then
            Lin = "Periodo Entrada: " & dtEntI & " a " & dtEntF
            VB6FileMethods.FilePrintLine6(Arquivo, Lin)
        End If

        If dtEncI <> "" Then
            Lin = "Periodo Encerramento: " & dtEncI & " a " & dtEncF
            VB6FileMethods.FilePrintLine6(Arquivo, Lin)
        End If

        If txCodAdvRecte.Text <> "" Then
            Lin = "Advogado: " & lblAdvRecte.Caption
            VB6FileMethods.FilePrintLine6(Arquivo, Lin)
        End If

        VB6FileMethods.FilePrintLine6(Arquivo, "")
        ' Column order must match the output line: the 14 fields of Lin, then the two totals of
        ' Lin3 (Debito gets the sum of Valor where Pago = 1, Crédito the rest), then the five
        ' values of Lin2. Every field ends in a semicolon, so each line has a trailing separator.
        Lin = "Empresa;" & _
              "DataAbertura;" & _
              "Processo;" & _
              "Fiial;" & _
              "CodLotação;" & _
              "Lotação;" & _
              "Matricula;" & _
              "ReclPreponderante;" & _
              "CodCargo;" & _
              "Cargo;" & _
              "AdvogadoReclamante;" & _
              "Ativo;" & _
              "Liquidado;" & _
              "DataEncerramento;" & _
              "Debito;" & _
              "Crédito;" & _
              "Liquidado;" & _
              "INSS;" & _
              "FGTS;" & _
              "Custas;" & _
              "Total;"

        VB6FileMethods.FilePrintLine6(Arquivo, Lin)

        sProcCorrente = ""

        TotVlrLiquid = 0
        TotVlrDemais = 0

        ' Control-break loop. Rows of one process must come out of Carrega next to each other,
        ' because a process whose rows are split apart gets one output line per run of rows.
        ' Example: rows A (Pago 1, 100), A (Pago 0, 30), B (Pago 1, 50) give a line for A ending
        ' "100.00;30.00;..." and a line for B ending "50.00;0.00;...".
        For Each oProcImpetr In oCadProcImpetr.ProcImpetr
            If oProcImpetr.Numero <> sProcCorrente Then
                'Processo novo... escreve o último                            
                If sProcCorrente = "" Then
                    'Primeiro registro..
                    'Escreve dados
                    MontaRegistro(Lin, Lin2, sCodCargo, TotalProc, _
                                  oProcImpetr)
                    ' Nothing is written for the first row. A line is emitted only when the next
                    ' process starts, or after the loop ends.
                    sProcCorrente = oProcImpetr.Numero

                    If oProcImpetr.Pago = 1 Then
                        TotVlrLiquid += oProcImpetr.Valor
                    Else
                        TotVlrDemais += oProcImpetr.Valor
                    End If
                Else
                    'Não é o primeiro registro... escreve o registro anterior
                    Lin3 = VB6Methods.Format6(TotVlrLiquid, "##########0.00", 0, 0) & ";"
                    Lin3 = Lin3 & VB6Methods.Format6(TotVlrDemais, "##########0.00", 0, 0) & ";"
                    ' Lin and Lin2 still hold the previous process here, because MontaRegistro is
                    ' called only after this write. Swapping these two steps would print the new
                    ' process with the old totals.
                    VB6FileMethods.FilePrintLine6(Arquivo, Lin & Lin3 & Lin2)

                    'Escreve dados do novo processo
                    MontaRegistro(Lin, Lin2, sCodCargo, TotalProc, _
                                  oProcImpetr)
                    sProcCorrente = oProcImpetr.Numero
                    TotVlrLiquid = 0
                    TotVlrDemais = 0

                    If oProcImpetr.Pago = 1 Then
                        TotVlrLiquid += oProcImpetr.Valor
                    Else
                        TotVlrDemais += oProcImpetr.Valor
                    End If
                End If

            Else
                If oProcImpetr.Pago = 1 Then
                    TotVlrLiquid += oProcImpetr.Valor
                Else
                    TotVlrDemais += oProcImpetr.Valor
                End If
            End If

            VB6Methods.DoEvents6()
            j += 1
            oProgresso.CR_SetProgresso("", j * Incr)
        Next

        'Escreve último registro!
        Lin3 = VB6Methods.Format6(TotVlrLiquid, "##########0.00", 0, 0) & ";"
        Lin3 = Lin3 & VB6Methods.Format6(TotVlrDemais, "##########0.00", 0, 0) & ";"
        VB6FileMethods.FilePrintLine6(Arquivo, Lin & Lin3 & Lin2)

' Normal completion also passes through here, so the file is closed and the progress window ended
' on both paths.
Trata_Erro:
        If ArqAberto = True Then
            VB6FileMethods.FileClose6(Arquivo)
        End If

        MousePointer = VBRUN.MousePointerConstants.vbDefault
        oProgresso.CR_Termina()
        Exit Sub

Erro_Ocorrido:
        ' 32755 is the cancel error that the dialog raises because CancelError is True. The file
        ' is opened only after the dialog returns, so nothing needs closing here. The hourglass is
        ' reset by sImprime when this routine returns.
        If Err.Number = 32755 Then
            Exit Sub
        Else
            J_sExibeMsg(Err, "Geração Arquivo texto")
            ' Resume clears the error and runs the cleanup above.
            Resume Trata_Erro
        End If
        Resume
    End Sub

    ' -----------------------------------------------------------------------------
    ' Função: MontaRegistro
    ' Data  : 30/03/04
    ' Esta rotina é chamada por: sGeraArqTexto, 
    ' -----------------------------------------------------------------------------
    Private Sub MontaRegistro(ByRef Lin As String, _
                              ByRef Lin2 As String, _
                              ByRef sCodCargo As String, _
                              ByRef TotalProc As Double, _
                              ByVal oProcImpetr As o77ProcImpetr)
        Lin = oProcImpetr.CodEmpresa & ";"
        Lin = Lin & oProcImpetr.DataEntrada & ";"
        Lin = Lin & oProcImpetr.Numero & ";"
        Lin = Lin & oProcImpetr.NroFilial & ";"
        Lin = Lin & oProcImpetr.CodLotacao & ";"
        Lin = Lin & oModObj.CR_fGetNomeLotacao(P_EmpLotac, oProcImpetr.CodLotacao) & ";"
        Lin = Lin & oProcImpetr.Matricula & ";"
        Lin = Lin & oProcImpetr.NomeReclamante & ";"
        ' sCodCargo and TotalProc are ByRef, so the caller receives them back.
        sCodCargo = oModObj.CR_f76GetCodCargo(oProcImpetr.CodPessoa)
        Lin = Lin & sCodCargo & ";"
        Lin = Lin & oModObj.CR_f76GetNomeCargo(P_EmpCargo, sCodCargo) & ";"
        Lin = Lin & J_fNomeAdvogado(oProcImpetr.CodAdvRecte) & ";"
        ' With CodPessoa 0 the Ativo column reads "Terceiro". Otherwise it reads "Sim" unless the
        ' trimmed UltSituacao is "3".
        If oProcImpetr.CodPessoa = 0 Then
            Lin = Lin & "Terceiro;"
        ElseIf Trim(oProcImpetr.UltSituacao) <> "3" Then
            Lin = Lin & "Sim;"
        Else
            Lin = Lin & "Não;"
        End If

        ' A missing or invalid closing date still writes an empty field, so the column count stays
        ' the same.
        If VB6Methods.IsDate6(oProcImpetr.DataEncerramento) Then
            Lin = Lin & "Sim;"
            Lin = Lin & oProcImpetr.DataEncerramento & ";"
        Else
            Lin = Lin & "Não;"
            Lin = Lin & ";"
        End If

        ' The mask gives at least one integer digit and two decimals, with no thousands separator.
        ' Example: 1234.5 becomes "1234.50" and 0 becomes "0.00". The decimal separator follows
        ' the current culture.
        Lin2 = VB6Methods.Format6(oProcImpetr.ValorLiquidado, "##########0.00", 0, 0) & ";"
        Lin2 = Lin2 & VB6Methods.Format6(oProcImpetr.ValorINSS, "##########0.00", 0, 0) & ";"
        Lin2 = Lin2 & VB6Methods.Format6(oProcImpetr.ValorFGTS, "##########0.00", 0, 0) & ";"
        Lin2 = Lin2 & VB6Methods.Format6(oProcImpetr.ValorCustas, "##########0.00", 0, 0) & ";"
        ' Example: 1000 + 80 + 50 + 20 gives a total of 1150.00.
        TotalProc = oProcImpetr.ValorLiquidado + _
                    oProcImpetr.ValorINSS + _
                    oProcImpetr.ValorFGTS + _
                    oProcImpetr.ValorCustas
        Lin2 = Lin2 & VB6Methods.Format6(TotalProc, "##########0.00", 0, 0) & ";"
    End Sub

#End Region
#Region "Sub-rotina: cmdDesmTodos_Click..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: cmdDesmTodos_Click
    ' Data     : 29/07/98 
    ' Objetivo : Limpa a ListBox
    '
    ' Chamado por : Opções de botões - Eventos de clique
    ' -----------------------------------------------------------------------------
    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        Dim i As Short

        For i = 0 To Me.lstTpFases.ListCount - 1
            lstTpFases.Selected(i) = False
        Next
    End Sub
#End Region
#Region "Sub-rotina: sImprime..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: sImprime
    ' Data     : 06/03/09
    ' Objetivo : Emite o relatório ou gera o arquivo texto...
    '
    ' - É chamado por : CRTBAR1_Clicado - Botão Imprime
    '
    ' -----------------------------------------------------------------------------
    Private Sub sImprime()

        On Error GoTo Erro_Ocorrido

        Dim I As Short
        Dim wgTpFase As String = ""
        Dim sSelFormula As String = ""

        'Trata Seleção por data de entrada
        If CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaI) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(txDataEntradaF) <> "" Then
            If Not VB6Methods.IsDate6(txDataEntradaI.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txDataEntradaI.SetFocus()
                Exit Sub
            End If
            If Not VB6Methods.IsDate6(txDataEntradaF.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txDataEntradaF.SetFocus()
                Exit Sub
            End If

            ' A negative difference means the end date is before the start date. The same day on
            ' both ends gives 0 and is accepted.
            If VB6VariantMethods.DateDiff6("d", txDataEntradaI.FormattedText, txDataEntradaF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                oErr.CR_Msg(238, 16, "Crítica")
                txDataEntradaI.SetFocus()
                Exit Sub
            Else
                ' FormattedText includes the slashes from the mask.
                dtEntI = txDataEntradaI.FormattedText
                dtEntF = txDataEntradaF.FormattedText
            End If
        Else
            ' An empty string means no date filter, both for the export and for the formula.
            dtEntI = ""
            dtEntF = ""
        End If

        'Trata Seleção por data de encerramento
        If CRLib80.CRBiblioteca.GetTextBoxValue(txDataEncI) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(txDataEncF) <> "" Then
            If Not VB6Methods.IsDate6(txDataEncI.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txDataEncI.SetFocus()
                Exit Sub
            End If
            If Not VB6Methods.IsDate6(txDataEncF.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txDataEncF.SetFocus()
                Exit Sub
            End If

            If VB6VariantMethods.DateDiff6("d", txDataEncI.FormattedText, txDataEncF.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                oErr.CR_Msg(238, 16, "Crítica")
                txDataEncI.SetFocus()
                Exit Sub
            Else
                dtEncI = txDataEncI.FormattedText
                dtEncF = txDataEncF.FormattedText
            End If
        Else
            dtEncI = ""
            dtEncF = ""
        End If

        'Trata Fases
        vtn = 0
        For I = 0 To Me.lstTpFases.ListCount - 1
            If Me.lstTpFases.Selected(I) = True Then
                wgTpFase = Me.lstTpFases.List(I)
                ' Keeps characters 1-2 and 4-5 of the list text and drops the third. Example: an
                ' item starting "12-34" becomes "1234", and Val gives 1234.
                wgTpFase = Strings.Left(wgTpFase, 2) & Mid(wgTpFase, 4, 2)
                vtn += 1
                ' The array is 1-based. Slot 0 is never filled, and only entries 1 to vtn are read
                ' by Carrega and the formula loop.
                ReDim Preserve vtTpFases(vtn)
                vtTpFases(vtn) = Val(wgTpFase)
            End If
        Next

        ' Exits before the hourglass is set, so the pointer does not need resetting.
        If vtn = 0 Then
            VB6Methods.MsgBox6("Nenhuma fase selecionada!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Crítica")
            Exit Sub
        End If

        ' When every phase is selected, no phase filter is added to the report formula.
        If vtn <> Me.lstTpFases.ListCount Then
            parcial = True
        Else
            parcial = False
        End If

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        If chkGeraArquivo.Value = 1 Then
            ' After the export returns, execution falls through to Trata_Erro, which restores the
            ' pointer. This covers the cancel path in sGeraArqTexto.
            sGeraArqTexto()
        Else
            'Relatorio Padrão
            'Inicializa o Cristal e a classe de relatórios
            CR_s77SetRPreviewDim(Report1, Me.Caption)
            Report1.LogOnServer(CR_oRegConexao.FonteDados, _
                                CR_oRegConexao.UserID, _
                                CR_oRegConexao.UserPWD)
            sSelFormula = ""
            If Not optAbrangencia(0).Value Then
                sSelFormula = "{CPJ_PROCESSO.CodEmpresa} = '" & HSIS.CodEmpresa & "'"
            Else
                sSelFormula = "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'')"
            End If

            'Trata a seleção e as opções
            If optOpc(1).Value Then
                ' The branch number comes from ItemData and goes into the formula unquoted, as a
                ' number.
                sSelFormula = sSelFormula & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
            ElseIf optOpc(2).Value Then
                sSelFormula = sSelFormula & " AND {CPJ_PROCESSO_RECTE.NroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                ' Department codes are quoted and compared as text, so the range is lexical. For
                ' example, "10" sorts before "9".
                sSelFormula = sSelFormula & " AND {CPJ_PROCESSO_RECTE.CodLotacao} >= '" & sLotac & "'"

                ' Without a final department the range ends at the initial one, for this print only.
                Dim sLotacFim As String = sLotacFinal
                If sLotacFim = "" Then
                    sLotacFim = sLotac
                End If
                sSelFormula = sSelFormula & " AND {CPJ_PROCESSO_RECTE.CodLotacao} <= '" & sLotacFim & "'"
            End If

            'Trata período 
            If dtEntI <> "" Then
                ' The Crystal Date(y,m,d) is built from CDate parts, so the formula does not
                ' depend on the text format. CDate parses the text using the current culture. The
                ' "in ... to ..." range includes both ends.
                sSelFormula = sSelFormula & " AND {CPJ_PROCESSO.DataEntrada} in Date(" & _
                                Year(CDate(dtEntI)) & "," & _
                                Month(CDate(dtEntI)) & "," & _
                                Day(CDate(dtEntI)) & _
                                ") to  Date(" & _
                                Year(CDate(dtEntF)) & "," & _
                                Month(CDate(dtEntF)) & ","
                sSelFormula = sSelFormula & Day(CDate(dtEntF)) & _
                                ")"
            End If
            If dtEncI <> "" Then
                sSelFormula = sSelFormula & " AND {CPJ_PROCESSO.DataEncerramento} in Date(" & _
                                Year(CDate(dtEncI)) & "," & _
                                Month(CDate(dtEncI)) & "," & _
                                Day(CDate(dtEncI)) & _
                                ") to  Date(" & _
                                Year(CDate(dtEncF)) & "," & _
                                Month(CDate(dtEncF)) & ","
                sSelFormula = sSelFormula & Day(CDate(dtEncF)) & _
                                ")"
            End If

            'Trata fase
            If parcial = True Then
                For I = 1 To vtn
                    If I = 1 Then
                        sSelFormula = sSelFormula & " AND ({CPJ_PROCESSO_FASE.TipoFase} = " & vtTpFases(I)
                    Else
                        sSelFormula = sSelFormula & " OR {CPJ_PROCESSO_FASE.TipoFase} = " & vtTpFases(I)
                    End If
                Next
                sSelFormula = sSelFormula & ")"
            End If

            'Trata Advogado
            If txCodAdvRecte.Text <> "" Then
                sSelFormula = sSelFormula & " AND {CPJ_PROCESSO.CodAdvRecte} = " & txCodAdvRecte.Text
            End If

            'Trata a seleção de processos .... situação
            If opSitProc(0).Value Then 'ABERTO
                ' An open process is one with no closing date.
                sSelFormula = sSelFormula & " AND IsNull({CPJ_PROCESSO.DataEncerramento})"
            ElseIf opSitProc(1).Value Then 'ENCERRADO
                sSelFormula = sSelFormula & " AND Not IsNull({CPJ_PROCESSO.DataEncerramento})"
            Else 'TODOS

            End If

            Report1.SelectionFormula = sSelFormula

            'Depois indica os valores de cada fórmula
            'Nome da Empresa
            Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
            'Indica o tipo de impressão
            If opRes(0).Value Then
                Report1.SetFormula("TpRes= 1", 1)
            ElseIf opRes(1).Value Then
                Report1.SetFormula("TpRes= 2", 1)
            Else
                Report1.SetFormula("TpRes= 3", 1)
            End If
            'Indica o período de entrada
            If dtEntI <> "" Then
                Report1.SetFormula("PeriodoEntrada= '" & dtEntI & " a " & dtEntF & "'", 2)
            End If
            'Indica o período de encerramento
            If dtEncI <> "" Then
                Report1.SetFormula("PeriodoEncerramento= '" & dtEncI & " a " & dtEncF & "'", 3)
            End If
            'Indica o advogado
            If txCodAdvRecte.Text <> "" Then
                Report1.SetFormula("Advogado= '" & Replace(lblAdvRecte.Caption, "'", "''") & "'", 4)
            End If

            Report1.ReportFileName = CR_f76MontaNomeExterno("cpjprocimpetr", False, 0)
            ' Action(1) returns False on failure, and the error code and message are read back
            ' from Report1.
            If Not Report1.Action(1) Then
                oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        End If

Trata_Erro:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro_Ocorrido:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume Trata_Erro
    End Sub

#End Region
#Region "Chamada da sub-rotina cmdImprime_Click..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: cmdImprime_Click (Botão OK)
    ' Data     : 06/03/09
    ' -----------------------------------------------------------------------------
    Private Sub cmdImprime_Click(ByRef Index As Short)

    End Sub
#End Region
#Region "Sub-rotina para exibição da PickList..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: cmdPLst_Click
    ' Data     : 17/08/99
    ' Objetivo : Exibir a PickList para seleção 
    '
    ' Chamado por : Opções de botões - Eventos de clique
    '
    ' Parâmetros:       Index -> índice do Control Array do Botão
    ' -----------------------------------------------------------------------------
    Private Sub cmdPLst_Click(ByRef Index As Short)
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        PL1.DBConexao = HSIS.BDConexao

        PL1.Tipo = reTodos
        ' The index comes back as Indice in PL1_Change and tells it which field to fill.
        PL1.Indice = Index

        Select Case Index
            Case 0, 1
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & P_EmpLotac & "' AND lotHabilitado=0"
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
                PL1.Campo1 = "Numero"              'Para a 1ª coluna da tabela
                PL1.Campo2 = "NomeReclamante"      'Para a 2ª coluna da tabela
                PL1.Sql = "CPJ_PROCESSO, CPJ_PROCESSO_RECTE WHERE Numero = Processo AND Preponderante <> 0"
                PL1.SqlOrdCod = "ORDER BY Numero ASC"
                PL1.SqlOrdAlfa = "ORDER BY NomeReclamante ASC"

        End Select

        PL1.Ativa()

    End Sub
#End Region

#Region "Sub-Rotina: cmdSelTodos_Click..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: cmdSelTodos_Click
    ' Data     : 29/07/98 
    ' Objetivo : Seleciona todos os itens da ListBox
    '
    ' Chamado por : Opções de botões - Eventos de clique
    ' -----------------------------------------------------------------------------
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim i As Short

        For i = 0 To Me.lstTpFases.ListCount - 1
            lstTpFases.Selected(i) = True
        Next
    End Sub
#End Region
#Region "Sub-rotina CRTBAR1_Clicado..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: CRTBAR1_Clicado
    ' Data     : 28/04/98
    ' Objetivo : Trata os botões Sai e Imprime
    '
    ' Chamado por : Objeto CRTBAR1 - Evento Clicado
    ' -----------------------------------------------------------------------------
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Erro_Ocorrido

        Select Case button.Key
            Case "SAI" 'Botão "Sai"
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "IMPRIME" 'Botão "Imprime"
                sImprime()
        End Select

Trata_Erro:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro_Ocorrido:
        J_sExibeMsg(Err, "Operação")
        Resume Trata_Erro
    End Sub

#End Region
#Region "Sub-rotina Form_Load..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: Form_Load
    ' Data     : 19/02/98
    ' Objetivo : Carrega do Form de Relatórios
    '
    ' Chamado por : Objetos/Controles Genéricos
    ' -----------------------------------------------------------------------------
    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Me.Icon = FMDI.Icon

        ' Overrides the designer Location. StartPosition is Manual.
        Me.Top = 50
        Me.Left = 50

        'Inicialização dos objetos para geração de relatórios
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, Me.Caption)

        'Mostra o título das opções da barra de botões
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTbar)
        'Monta a Tbar com 7 char somente 
        ' As opções desejadas: Imprime e Sai
        CRTBAR1.CR_SetBarra("0000001")

        'Inicializa as classes de titularidade
        With oCadProcImpetr
            ' Set once here, before any export calls Carrega.
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

        ' Clears the designer placeholder text.
        lblAdvRecte.Caption = ""

        'Carrega o combo de filiais
        oModObj.CR_sCarregaFiliais(cbFilial, 2)
        oModObj.CR_sCarregaFasesProcTtrab(lstTpFases)

        'Segurança
        If oSegMgr.CR_Restricao = 0 Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If

    End Sub

#End Region
#Region "Sub-rotina Form_Unload..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: Form_Unload
    ' Data     : 19/02/98
    ' Objetivo : Descarregamento do Form de Relatórios
    '
    ' Chamado por : Objetos/Controles Genéricos

    ' Parâmetros:        Cancel - Parâmetro do evento de finalização do Form
    '-----------------------------------------------------------------------------
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub
#End Region
#Region "Trata Habilitação da Resumo Por de acordo com a opção da Emissão..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: optOpc_Click
    ' Data     : 06/03/09
    ' Objetivo : Habilita as opções de resumo conforme a opção de emissão... 
    '
    ' - É chamado por : Opções - Eventos de Click
    '
    ' Parâmetros:        Index % -> Índice do Control Array
    ' -----------------------------------------------------------------------------
    Private Sub optOpc_Click(ByRef Index As Short)

        If Index = 0 Then 'Empresa

            'Habilita as opções de resumo
            opRes(0).Enabled = True
            opRes(1).Enabled = True
            opRes(2).Enabled = True

        End If

        If Index = 1 Then 'Filial

            'Habilita as opções de resumo
            opRes(0).Enabled = False
            opRes(1).Enabled = True
            opRes(2).Enabled = True

            'caso a selação esteja em empresa
            If opRes(0).Value Then
                opRes(1).Value = True
            End If

        End If

        If Index = 2 Then 'Lotação

            'Habilita as opções de resumo
            opRes(0).Enabled = False
            opRes(1).Enabled = False
            opRes(2).Enabled = True

            ' Department emission allows only this summary, so it is forced.
            opRes(2).Value = True

        End If

    End Sub
#End Region
#Region "Manipulação dos dados da PickL..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: PL1_Change
    ' Data     : 17/08/99
    ' Objetivo : Carrega o retorno da PickList
    '
    ' Chamado por : Objeto PickList - Evento Change
    '
    ' Parâmetros:        Indice -> Índice do Control Array de botões
    '                    Status -> Indica se houve seleção
    ' -----------------------------------------------------------------------------
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' Cancelling the initial department clears it and moves emission back to branch. The
        ' department option is disabled because there is no start code.
        If Status = False Then 'Cancelado, o usuário, ou algum erro
            If Indice = 0 Then
                'Zera o código da lotação
                sLotac = ""
                txNomeLotacao.Text = ""
                'Seleciona a opção filial
                optOpc(1).Value = True
                'Desabilita a opção de lotação
                optOpc(2).Enabled = False
            ElseIf Indice = 1 Then
                'Zera o código da lotação
                sLotacFinal = ""
                txNomeLotacaoFinal.Text = ""
            ElseIf Indice = 2 Then
                'Zera o advogado
                txCodAdvRecte.Text = ""
                lblAdvRecte.Caption = ""
            End If
        Else
            ' Picking an initial department enables the department option and selects it.
            If Indice = 0 Then
                'Armazena o código e a descrição da lotação 
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2
                optOpc(2).Enabled = True
                optOpc(2).Value = True
            ElseIf Indice = 1 Then
                'Armazena o código e a descrição da lotação 
                sLotacFinal = PL1.Retorno1
                txNomeLotacaoFinal.Text = PL1.Retorno2
            ElseIf Indice = 2 Then
                'Armazena o código e a descrição do advogado
                txCodAdvRecte.Text = PL1.Retorno1
                lblAdvRecte.Caption = PL1.Retorno2
            End If
        End If
        ' Restores the pointer set in cmdPLst_Click.
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
#End Region
#Region "Tratamento de erro..."
    ' -----------------------------------------------------------------------------
    ' SubRotina: PL1_TrapError
    ' Data     : 17/08/99
    ' Objetivo : Trata os erros da PickList
    '
    ' Chamado por : Objeto PickList - Evento TrapError
    ' -----------------------------------------------------------------------------
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        ' Restores the pointer on a picklist error as well, since Change may not fire.
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

#End Region

End Class
