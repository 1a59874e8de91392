' The form lets the user pick a process through a picklist and print one of two reports for it,
' filtered by company and optionally by process number. cmdPLst_Click configures PL1 and activates
' it, and PL1_Change writes the chosen value into txtProcesso. The toolbar's IMPRIME button calls
' sImprime. sImprime builds the selection formula from optAbrangencia and txtProcesso, chooses the
' report file from optRel, and runs Report1. Form_Load sizes the preview and enables the
' all-companies option only when the security manager reports no restriction.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class f77RelProcPrep
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Form_Load replaces this instance, so sImprime always uses the one created on load.
    ''' </summary>
    Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios

    Public optRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optRel_001, optRel_000})
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_000})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Only Index 0 sets a title, fields and SQL; any other index activates the picklist with just
    ''' the connection settings. The hourglass set here is reset in PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Dim oPL As CRPLst80.PL

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        oPL = PL1

        With oPL
            '-- parametros do Picklist
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
            .Tipo = CRPLst80.crEnumTipoPickList.crEnumTipo_Padrao
            .Indice = Index

            Select Case Index
                Case 0
                    .Titulo = "Processos"
                    .Campo1 = "Numero"
                    .Campo2 = "NomeReclamante"
                    ' Joins processes to their claimant rows, keeping only rows whose
                    ' Preponderante is nonzero.
                    .Sql = "CPJ_PROCESSO, CPJ_PROCESSO_RECTE WHERE Numero = Processo AND Preponderante <> 0"
                    .SqlOrdCod = "ORDER BY Numero ASC"
                    .SqlOrdAlfa = "ORDER BY NomeReclamante ASC"

            End Select

            '-- Carrega o picklist
            Call .Ativa()

        End With

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' sImprime handles its own errors, so this handler mainly covers unloading; both paths
        ' restore the cursor at sFim.
        On Error GoTo TrataErro

        Select Case button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select

sFim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        Call J_sExibeMsg(Err, "Operação")
        Resume sFim

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)


        Me.Icon = FMDI.Icon
        Me.Top = 50
        Me.Left = 50

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        '-- Define as dimensões da janela do Relatorio
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)
        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Call CRTBAR1.CR_SetBarra("0000001")

        ' With any restriction, the all-companies option stays disabled, so printing is limited to
        ' the current company.
        If oSegMgr.CR_Restricao = CRSegMgr80.crEnumRestricao.crEnum_Nenhuma Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If

    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub

    ''' <summary>
    ''' When Status is False the box is cleared, and an empty box means sImprime adds no process
    ''' filter.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = False Then
            txtProcesso.Text = ""
        Else
            txtProcesso.Text = PL1.Retorno1
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, vbCritical, "Picklist")

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub sImprime()

        Dim sSelFormula As String


        On Error GoTo TrataErro

        sSelFormula = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        '-- Define as dimensões da janela do Relatorio
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        '-- Realiza logon no server
        Call Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        '-- Define a formula de seleção

        '-- Filtro de Empresa
        If optAbrangencia(0).Value = False Then
            ' Single quotes are doubled so the code stays inside the literal. For example, A'B
            ' becomes 'A''B'.
            sSelFormula = "{CPJ_PROCESSO.CodEmpresa} = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        Else
            ' For all companies, the formula only requires the company code to be non-null or
            ' non-blank.
            sSelFormula = "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'')"
        End If

        '-- Filtro de Processo
        If Trim(Me.txtProcesso.Text) <> "" Then
            ' Trim is used only for the emptiness test, and the untrimmed text goes into the
            ' formula.
            sSelFormula = sSelFormula & " AND {CPJ_PROCESSO.Numero} = '" & Replace(Me.txtProcesso.Text, "'", "''") & "'"
        End If

        Report1.SelectionFormula = sSelFormula

        ' Select Case True takes the first checked option; if neither is checked, ReportFileName
        ' keeps its earlier value.
        Select Case True
            Case optRel(0).Value
                '-- Relatório de Procuração
                Report1.ReportFileName = CR_f76MontaNomeExterno("cpjProcuracao.rpt", True, 0)
            Case optRel(1).Value
                '-- Relatório de Preposição
                Report1.ReportFileName = CR_f76MontaNomeExterno("cpjPreposicao.rpt", True, 0)
        End Select

        ' On failure the report object's own error code and message are shown.
        If Report1.Action(1) = False Then

            Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)

        End If

sFim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

TrataErro:

        ' Runtime errors end here, and the cursor is still reset at sFim.
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)

        Resume sFim

    End Sub

End Class
