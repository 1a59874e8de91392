' Lets the user choose one of three reports, optionally filter it by a hearing date range and a
' lawyer code, and print it through the report manager. The lawyer code comes either from the
' picklist (cmdPLst_Click opens PL1, and PL1_Change writes back code and name) or from typing a
' code and pressing Enter, which looks up the name. The toolbar handler validates the dates, logs
' on, builds the selection formula from the filled fields and picks the report file before running
' it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports ADODB
Imports CRRelMgr80.CRGerenciadorRelatorios
Imports CRToolBar80.CRTBAR
Imports VBLibrary
Friend Class f77Relatorios
	Inherits VBLibrary.VB6Form

    Private sCodAgrupMatr As String = ""
    ''' <summary>
    ''' Form_Load replaces this instance, so the preview settings applied there belong to the object
    ''' that printing later uses.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Holds a lookup result only during txCodAdv_KeyPress; it is closed and released there.
    ''' </summary>
    Private dCons As Recordset

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001})
        opRelat = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRelat_002, opRelat_001, opRelat_000})
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Err_CRTBAR1_Clicado

        Select Case button.Key

            Case "SAI" 'Botão Sai
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "IMPRIME" 'Botão Imprime
                ' Without the print privilege the click ends here and nothing is printed.
                If CR_f76ChecaUsrPriv(I_sPrivilegiosCustom, PRV_IMPRESSAO, 0) = False Then
                    Exit Sub
                End If
                'Checa datas
                If CRLib80.CRBiblioteca.GetTextBoxValue(mskDtIni) <> "" Then
                    ' An empty date field is allowed and just drops that bound; only a filled,
                    ' invalid date shows error 22 and returns focus to the field.
                    If VB6Methods.IsDate6(mskDtIni.FormattedText) = False Then
                        oErr.CR_ExibeErros(22, "", 16, "Crítica", 1)
                        mskDtIni.SetFocus()
                        Exit Sub
                    End If
                End If
                If CRLib80.CRBiblioteca.GetTextBoxValue(mskDtFim) <> "" Then
                    If VB6Methods.IsDate6(mskDtFim.FormattedText) = False Then
                        oErr.CR_ExibeErros(22, "", 16, "Crítica", 1)
                        mskDtFim.SetFocus()
                        Exit Sub
                    End If
                End If
                Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
                Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
                ' Hearing dates and lawyer, each only when filled, joined with AND.
                Dim sSelecao As String = ""
                Dim dData As Date
                ' Example: start date and code X filled, end date empty, gives "{...DataAudiencia}
                ' >= Date(y,m,d) AND {...cadCodAdvocacia} = 'X'".
                If CRLib80.CRBiblioteca.GetTextBoxValue(mskDtIni) <> "" Then
                    dData = CDate(mskDtIni.FormattedText)
                    sSelecao = "{CPJ_FASE_AUDIENCIA.DataAudiencia} >= Date(" & Year(dData) & "," & Month(dData) & "," & Day(dData) & ")"
                End If
                If CRLib80.CRBiblioteca.GetTextBoxValue(mskDtFim) <> "" Then
                    dData = CDate(mskDtFim.FormattedText)
                    If sSelecao <> "" Then sSelecao = sSelecao & " AND "
                    sSelecao = sSelecao & "{CPJ_FASE_AUDIENCIA.DataAudiencia} <= Date(" & Year(dData) & "," & Month(dData) & "," & Day(dData) & ")"
                End If
                If txCodAdv.Text <> "" Then
                    If sSelecao <> "" Then sSelecao = sSelecao & " AND "
                    ' The code is placed inside quotes exactly as typed.
                    sSelecao = sSelecao & "{CST_GST_ADVOCACIA.cadCodAdvocacia} = '" & txCodAdv.Text & "'"
                End If
                ' With no field filled the formula is the empty string.
                Report1.SelectionFormula = sSelecao
                '** Nome externo a concatenar com o nome do cliente
                Report1.ReportFileName = CR_f76MontaNomeExterno("cpjadvogados", False, 2) 'nome externo a concatenar

                '** Nome interno
                If opRelat(0).Value = True Then
                    Report1.ReportFileName = CR_f76MontaNomeExterno("RProcTrbT.rpt", True, 0) 'nome interno
                ElseIf opRelat(1).Value = True Then
                    Report1.ReportFileName = CR_f76MontaNomeExterno("RCompVlrT.rpt", True, 0) 'nome interno
                Else
                    Report1.ReportFileName = CR_f76MontaNomeExterno("RPrgAudT.rpt", True, 0) 'nome interno
                End If

                '** Imprimir relatórios
                If Report1.Action(1) = False Then
                    oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If

        End Select

' Reached both after normal flow and through Resume after an error, so the mouse pointer is always
' reset; the SAI case leaves before this point.
Exit_CRTBAR1_Clicado:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Err_CRTBAR1_Clicado:
        J_sExibeMsg(Err(), "Operação")
        Resume Exit_CRTBAR1_Clicado
        Resume

    End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        '** Gerenciador de Relatórios
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		Me.Icon = FMDI.Icon
        J_SetLeftPos(Me, 0)
		CR_s77SetRPreviewDim(Report1, "Processo Trabalhista")

		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_ModeloNovo = True
		CRTBAR1.CR_PermiteSelecao = False
		CRTBAR1.CR_SetBarra("0000001")
		lblAdvogado.Caption = ""
	End Sub

    Private Sub cmdPLst_Click(ByRef Index As Short)
        ' The hourglass set here is cleared by PL1_Change or PL1_TrapError.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
            .Tipo = CRPLst80.crEnumTipoPickList.PL_Padrao
            ' The index is handed back as Indice in PL1_Change.
            .Indice = Index
            .Titulo = "Advogados"
            .Campo1 = "cadCodAdvocacia"
            .Campo2 = "cadNomeExtenso"
            ' Sql names the table; the list can be ordered by code or by name.
            .Sql = "CST_GST_ADVOCACIA"
            .SqlOrdCod = "ORDER BY cadCodAdvocacia ASC"
            .SqlOrdAlfa = "ORDER BY cadNomeExtenso ASC"
            .Ativa()
        End With
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' A cancelled picklist clears both code and name, which removes the lawyer filter from the
        ' report.
        If Status Then
            txCodAdv.Text = PL1.Retorno1
            lblAdvogado.Caption = PL1.Retorno2
        Else
            txCodAdv.Text = ""
            lblAdvogado.Caption = ""
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txCodAdv_KeyPress(ByRef KeyAscii As Short) Handles txCodAdv.KeyPress
        ' Only Enter (13) triggers the lookup; other keys pass through unchanged.
        If KeyAscii = 13 Then
            Dim sSQL As String
            Dim cmdCons As ADODB.Command

            sSQL = "Select cadNomeExtenso From CST_GST_ADVOCACIA Where"
            sSQL = sSQL & " cadCodAdvocacia = ?"
            cmdCons = New ADODB.Command
            cmdCons.ActiveConnection = HSIS.BDConexao
            cmdCons.CommandText = sSQL
            ' The code goes in as a parameter of up to 10 characters instead of being joined into
            ' the SQL text.
            cmdCons.Parameters.Append(cmdCons.CreateParameter("cadCodAdvocacia", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 10, txCodAdv.Text))
            dCons = cmdCons.Execute()

            ' When the code is not found the message is shown but the typed code stays and is
            ' still used as the filter when printing.
            If dCons.EOF Then
                VB6Methods.MsgBox6("Registro não existe!", MsgBoxStyle.Critical, "Crítica")
            Else
                ' Concatenating with "" turns a Null name into an empty string.
                lblAdvogado.Text = "" & dCons.Fields("cadNomeExtenso").Value
            End If
            dCons.Close()
            dCons = Nothing
        End If
    End Sub

End Class
