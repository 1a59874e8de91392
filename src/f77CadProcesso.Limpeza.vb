' Part of the f77CadProcesso form. sLimpaTela blanks the entry fields and labels, zeroes
' mValorTEstimadoPedidos and nQtdMeses, and selects the first button of each option group. It
' raises fLoading for the whole reset and lowers it again whether the reset succeeds or fails.
' txtCodPreposto and txtCodOutorgante upper-case each keystroke, and they and txArgumento select
' all their text on focus. The constructor builds the control arrays that sLimpaTela indexes, and
' Dispose releases the designer components.
Option Strict Off
Option Explicit On
Partial Friend Class f77CadProcesso
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Each of these objects is created once per form instance, when the form is constructed.
    ''' </summary>
    Private oCadProc As New PrcJud.o77CadProcesso
    Private oProc As New PrcJud.o77Processo
    Private oCadREC As New PrcJud.o77CadReclamante
    Private oCadPed As New PrcJud.o77CadProcPedido
    Private oPed As New PrcJud.o77ProcPedido
    Private oCadADVD As New PrcJud.o77CadProcAdvDef
    Private oADVD As New PrcJud.o77AdvDef
    Private oCadADVR As New PrcJud.o77CadProcAdvRec
    Private oADVR As New PrcJud.o77AdvRec
  
    Private sUsrPrivInd As String = ""

    Private oREC As New PrcJud.o77Reclamante
    Private sNumero As String = ""

    'Required by the Windows Form Designer
    Public WithEvents txValorFGTS As VBLibrary.VB6TextBox
    Public WithEvents txValorEstimPedido As VBLibrary.VB6TextBox
    Public WithEvents txJuros As VBLibrary.VB6TextBox
    Public WithEvents opProbabilidade_002 As VBLibrary.VB6OptionButton
    Public WithEvents opProbabilidade_001 As VBLibrary.VB6OptionButton
    Public WithEvents opProbabilidade_000 As VBLibrary.VB6OptionButton
    Public WithEvents opSituacao_001 As VBLibrary.VB6OptionButton
    Public WithEvents opSituacao_000 As VBLibrary.VB6OptionButton
    Public WithEvents opIntegracao_001 As VBLibrary.VB6OptionButton
    Public WithEvents opIntegracao_000 As VBLibrary.VB6OptionButton

    Private Sub sLimpaTela()

        ' Any error goes to L1, which shows it through J_CPJ.J_sExibeMsg and then resumes at LSAI.
        ' This means fLoading and the cursor are restored on both paths.
        On Error GoTo L1
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        chkCnjTst(0).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkCnjTst(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        mValorTEstimadoPedidos = 0

        ' The mask is cleared first, so the empty text that follows is set with no mask applied.
        txNumero.Mask = ""
        txNumero.Text = ""
        txReclamacao.Text = ""
        txDataEntrada.Text = ""
        txDataEncerramento.Text = ""

        txValorLiquidado.Text = ""

        txVaraJunta.Text = ""

        txValorEstimado.Text = ""
        txValorEstimPedido.Text = ""

        txValorINSS.Text = ""
        txValorFGTS.Text = ""
        txValorCustas.Text = ""
        txCodAdvRecte.Text = ""
        txCodAdvDefesa.Text = ""
        txCodJuiz.Text = ""
        txReclamante.Text = ""
        txEmpresa.Text = ""
        txFilial.Text = ""
        txComarca.Text = ""
        txRegiao.Text = ""

        txProvisao.Text = ""
        TxGrauRisco.Text = ""
        Me.lblTotal.Caption = ""
        Me.lblAdvRecte.Caption = ""
        Me.lblAdvDefesa.Caption = ""
        Me.lblJuiz.Caption = ""
        Me.lblEmpresa.Caption = ""
        Me.lblFilial.Caption = ""
        Me.lblReclamante.Caption = ""
        Me.lblComarca.Caption = ""
        Me.lblRegiao.Caption = ""
        Me.lblDenPreposto.Caption = ""
        Me.lblDenOutorgante.Caption = ""

        ' Index 0 is the first control in each array's constructor list in InitializeComponents.
        ' For example, opProbabilidade(0) is opProbabilidade_002 and opSituacao(0) is
        ' opSituacao_001.
        opSituacao(0).Value = True
        opIntegracao(0).Value = True
        opChance(0).Value = True
        opProbabilidade(0).Value = True

        Me.txJuros.Text = ""
        nQtdMeses = 0
        Me.txtCodigoVara.Text = ""

        Me.txVaraJunta.Enabled = True

        Me.txemail1.Text = ""
        Me.txemail2.Text = ""
        Me.txemail3.Text = ""
        Me.txemail4.Text = ""
        Me.txemail5.Text = ""

        Me.txValorDepRecursais.Text = ""

        Me.txtCodPreposto.Text = ""
        Me.lblDenPreposto.Caption = ""
        Me.txtCodOutorgante.Text = ""
        Me.lblDenOutorgante.Caption = ""

LSAI:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Call J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
        Resume LSAI
        Resume

    End Sub

    ''' <summary>
    ''' The string is stored through implicit conversion under Option Strict Off. sLimpaTela resets
    ''' the same field to 0.
    ''' </summary>
    WriteOnly Property ValorTEstimadoPedidos() As String
        Set(ByVal Value As String)
            mValorTEstimadoPedidos = Value
        End Set
    End Property
   

    Private Sub txtCodPreposto_GotFocus() Handles txtCodPreposto.GotFocus
        ' Errors from setting the selection are ignored. Selecting the whole text means the next
        ' keystroke replaces it.
        On Error Resume Next
        txtCodPreposto.SelStart = 0
        txtCodPreposto.SelLength = VBLibrary.VB6Methods.Len6(txtCodPreposto.Text)
    End Sub

    Private Sub txtCodPreposto_KeyPress(ByRef KeyAscii As Short) Handles txtCodPreposto.KeyPress

        ' KeyAscii is ByRef, so the upper-cased code replaces the typed key. For example, 97 ("a")
        ' becomes 65 ("A"), and codes with no case, such as backspace, pass through unchanged.
        KeyAscii = Asc(UCase(VBLibrary.VB6VariantMethods.Chr6(KeyAscii)))
    End Sub

    Private Sub txtCodOutorgante_GotFocus() Handles txtCodOutorgante.GotFocus
        On Error Resume Next
        txtCodOutorgante.SelStart = 0
        txtCodOutorgante.SelLength = VBLibrary.VB6Methods.Len6(txtCodOutorgante.Text)
    End Sub

    Private Sub txtCodOutorgante_KeyPress(ByRef KeyAscii As Short) Handles txtCodOutorgante.KeyPress

        KeyAscii = Asc(UCase(VBLibrary.VB6VariantMethods.Chr6(KeyAscii)))
    End Sub

    Private Sub txArgumento_GotFocus() Handles txArgumento.GotFocus
        On Error Resume Next
        txArgumento.SelStart = 0
        txArgumento.SelLength = VBLibrary.VB6Methods.Len6(txArgumento.Text)

    End Sub

    Private Sub SSTab1_TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTab1_TabPage1.Click

    End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' InitializeComponents must run here, because the control arrays wrap controls that
		' InitializeComponent creates first.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		chkCnjTst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkCnjTst_001, chkCnjTst_000})
		optArgum = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optArgum_001, optArgum_000})
		cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_003, cmdPlist_002})
		opChance = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opChance_000, opChance_001, opChance_002})
		opProbabilidade = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opProbabilidade_002, opProbabilidade_001, opProbabilidade_000})
		opSituacao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSituacao_001, opSituacao_000})
		opIntegracao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opIntegracao_001, opIntegracao_000})
		opOrdemExib = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdemExib_001, opOrdemExib_000})
		opSitProc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSitProc_002, opSitProc_001, opSitProc_000})
		MyBase.ObjectIsInitializing = False
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Finally ensures that the base Dispose still runs if disposing the components throws.
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
End Class
