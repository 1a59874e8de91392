' Lists and maintains the records of goods frozen for one phase of a case, each with a freeze
' date, item number, name, invoice, pledged value, real value and release date. The caller sets
' NumeroProcesso, DataFase and TipoCnjTst, then calls Exibe, which builds the grid header and
' fills it through sCarregaGrade. Clicking a row copies its date and item number into the editors,
' and sCarregaObjeto loads the full record into them. Toolbar buttons go through CRTBAR1_Clicado;
' CANCELA reloads the grid after every save or delete. The shared fLoading flag stops the Change
' handlers from switching the toolbar while code writes to the text boxes.
Option Strict Off
Option Explicit On
Imports CRAudit80
Friend Class f77CadFaseBloqueioBens
	Inherits VBLibrary.VB6Form
	
    ''' <summary>
    ''' Raised by SELECT with oBB, which holds the record last loaded or written by this form; the
    ''' form unloads right after raising it.
    ''' </summary>
    Public Event Selecao(ByVal BloqueioBens As o77FaseBloqueioBens)
	
	''' <summary>
	''' Gets its connection settings in Form_Load; each Carrega call refills its Bloqueios
	''' collection, which both loaders read.
	''' </summary>
	Private oCadBB As New o77CadFaseBloqueioBens
	''' <summary>
	''' The current record: sCarregaObjeto replaces it with the loaded item, and EXCLUI and SALVA
	''' overwrite its fields from the text boxes before calling oCadBB.
	''' </summary>
	Private oBB As New o77FaseBloqueioBens
	Private oAudit As New CRAudit80.CRTrilhaAuditoria
	Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code fills or clears the editors, so their Change handlers leave the toolbar
    ''' alone.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Picks Inclui or Edita on SALVA and the audit label; set by INCLUI, cleared by EDITA and
    ''' CANCELA.
    ''' </summary>
    Private fInclusao As Boolean
    Private fModoExibe As Boolean
	Private mNumero As String = ""
	Private sDataFase As String = ""
	''' <summary>
	''' Holds the column 0 text of the last clicked row, or empty for a blank filler row.
	''' </summary>
	Private sData As String = ""
	
    ''' <summary>
    ''' Value 1 or 2 selects an edit mask for the displayed case number; any other value shows it
    ''' unformatted.
    ''' </summary>
    Private mTipoCnjTst As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    Public WriteOnly Property TipoCnjTst() As Short
        Set(ByVal Value As Short)
            mTipoCnjTst = Value
        End Set
    End Property

	''' <summary>
	''' Exibe copies this into txDataFase, and sCarregaGrade uses it as the phase-date filter, so it
	''' must be set before Exibe.
	''' </summary>
	Public WriteOnly Property DataFase() As String
		Set(ByVal Value As String)
			sDataFase = Value
		End Set
	End Property
	
	''' <summary>
	''' Used by Exibe, both loaders and the save audit entry, so it must be set before Exibe.
	''' </summary>
	Public WriteOnly Property NumeroProcesso() As String
		Set(ByVal Value As String)
			mNumero = Value
		End Set
	End Property
	
	Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
		CRTBAR1.CR_MostraTitulo(Mostra)
	End Sub
	
    ''' <summary>
    ''' ModoSelecao lets the toolbar offer SELECT; pTipoFase becomes the phase code, and its name
    ''' comes from J_fNomeFase.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pTipoFase As Short)
		
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_ModeloNovo = True
		CRTBAR1.CR_PermiteSelecao = ModoSelecao
		' This is the idle toolbar state, the same one CANCELA and a click on an empty row
		' restore.
		CRTBAR1.CR_SetBarra("1222200")
		
		fModoExibe = ModoSelecao
        
		TxProcesso.Text = mNumero
		txDataFase.Text = sDataFase
        ' The Short is turned into text implicitly under Option Strict Off and read back with
        ' CShort for the name lookup.
        txCodFase.Text = pTipoFase
		lblFase.Caption = J_fNomeFase(CShort(txCodFase.Text))

        If mTipoCnjTst = 1 Then
            ' Each @ takes one character of mNumero: this mask has 7+2+4+1+2+4 = 20 places, the
            ' one below 5+4+3+2+2+1 = 17.
            TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@@@.@@.@@@@.@.@@.@@@@", 0, 0)
        ElseIf mTipoCnjTst = 2 Then
            TxProcessoEd.Text = VBLibrary.VB6Methods.Format6(mNumero, "@@@@@-@@@@-@@@-@@-@@-@", 0, 0)
        Else
            TxProcessoEd.Text = mNumero
        End If
		
		' Only header row 0 is written here; sCarregaGrade sets the alignment again for each data
		' cell.
		With grGrid
			.Cols = 7
			.Row = 0
            .Col = 0
            .ColAlignment(0) = 7
			.ColWidth(0) = 1115
			.text = "Data"
			.Col = 1
            .ColAlignment(1) = 2
			.ColWidth(1) = 950
			.text = "#Bem"
			.Col = 2
            .ColAlignment(2) = 2
			.ColWidth(2) = 3500
			.text = "Denominação"
			.Col = 3
            .ColAlignment(3) = 2
			.ColWidth(3) = 1400
			.text = "Nota Fiscal"
			.Col = 4
            .ColAlignment(4) = 2
			.ColWidth(4) = 1400
			.text = "Valor Penhor"
			.Col = 5
            .ColAlignment(5) = 2
			.ColWidth(5) = 1400
			.text = "Valor Real"
			.Col = 6
            .ColAlignment(6) = 2
			.ColWidth(6) = 1215
			.text = "Desbloqueio"
			
		End With
		
		' The grid is filled before the form is shown.
		Call sCarregaGrade()
		
		Me.Show(0, Nothing)
    End Sub

    ''' <summary>
    ''' Dispatches by button key; any error shows a message and jumps to the exit label, which
    ''' restores the mouse pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L_CRTBAR1_Clicado

        Select Case button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"
                RaiseEvent Selecao(oBB)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            ' Works on the record a grid click already loaded into the editors.
            Case "EDITA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2112100")

            Case "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                ' The key fields are enabled again because sCarregaObjeto disables them, and the
                ' freeze date defaults to the phase date.
                Call sLimpaTela()
                fInclusao = True
                CRTBAR1.CR_SetBarra("2222100")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
                txDataBloqueio.Enabled = True
                txNroBem.Enabled = True
                txDataBloqueio.Text = txDataFase.Text
                txDataBloqueio.SetFocus()

            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
                ' Any answer other than Yes just cancels, returning to the list.
                If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
                    Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
                Else
                    ' The key is taken from the text boxes, which hold the record loaded by the
                    ' last grid click.
                    With oBB
                        .Processo = TxProcesso.Text
                        .CodFase = CShort(txCodFase.Text)
                        .DataFase = txDataFase.FormattedText
                        .DataBloqueio = txDataBloqueio.FormattedText
                        .NroBem = txNroBem.Text
                    End With
                    Call oCadBB.Exclui(oBB)
                    Call oAudit.CR_Registra("Cad. Processos/Exclui/Fases/Processo/Audiência/Proc.: " & TxProcesso.Text & " Data Fase: " & txDataFase.FormattedText & " Fase: " & txCodFase.Text & " Data Bloqueio: " & txDataBloqueio.FormattedText & " Nro. Bem: " & txNroBem.Text)
                    ' Pressing Cancel runs the CANCELA branch, which returns to tab 0 and reloads
                    ' the grid so the deleted row disappears.
                    Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
                End If

            Case "SALVA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                ' Because of the ElseIf chains, a blank value is replaced by "0" only after the
                ' checks before it pass; e.g. a blank real value becomes "0", passes IsNumeric6
                ' and is saved as 0.
                If Not VBLibrary.VB6Methods.IsDate6(txDataBloqueio.FormattedText) Then
                    Call oErr.CR_ExibeErros(22, "", 16, "Critica", 1)
                    Exit Sub
                ElseIf Trim(txValorReal.Text) = "" Then
                    txValorReal.Text = "0"
                End If
                If Not VBLibrary.VB6Methods.IsNumeric6(txValorReal.Text) Then
                    Call oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txValorReal.SetFocus()
                    Exit Sub
                ElseIf Trim(txValorPenhorado.Text) = "" Then
                    txValorPenhorado.Text = "0"
                End If
                If Not VBLibrary.VB6Methods.IsNumeric6(txValorPenhorado.Text) Then
                    Call oErr.CR_ExibeErros(24, "", 16, "Critica", 1)
                    txValorPenhorado.SetFocus()
                    Exit Sub
                End If
                ' The hourglass is reset at the exit label, reached after the Cancel click below.
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oBB
                    .Processo = TxProcesso.Text
                    .CodFase = CShort(txCodFase.Text)
                    .DataFase = txDataFase.FormattedText
                    .DataBloqueio = txDataBloqueio.FormattedText
                    .NroBem = txNroBem.Text
                    .NomeBem = txNomeBem.Text
                    .NotaFiscal = txNotaFiscal.Text
                    .ValorReal = CDbl(txValorReal.Text)
                    .ValorPenhorado = CDbl(txValorPenhorado.Text)
                    If txDataBaixa.Text = "" Then
                        .DataBaixa = ""
                    Else
                        .DataBaixa = txDataBaixa.FormattedText
                    End If
                End With
                ' The same filled object goes to Inclui or Edita depending on the mode chosen by
                ' INCLUI or EDITA.
                If fInclusao Then
                    Call oCadBB.Inclui(oBB)
                Else
                    Call oCadBB.Edita(oBB)
                End If
                ' The audit entry records the operation, case number, phase code and the freeze
                ' date of the saved record.
                Call oAudit.CR_Registra("Proc/Fase/BloqBanco/" & If(fInclusao, "Inclui/", "Edita/") & "Processo: " & mNumero & "/" & txCodFase.Text & "/" & txDataBloqueio.FormattedText)
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)

            ' Hides the editing tab, leaves include mode and reloads the grid; save, delete,
            ' leaving tab 1 and double-click flows all end up here.
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222200")

                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False
                Call sCarregaGrade()

            ' Only checks the query privilege and processes pending events.
            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(J_CPJ.I_sPrivilegiosCustom, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 0) Then Exit Sub
                VBLibrary.VB6Methods.DoEvents6()

        End Select
' Normal flow falls through to this label as well as the error path.
Sai_CRTBAR1_Clicado: 
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

L_CRTBAR1_Clicado: 
        Call J_CPJ.J_sExibeMsg(Err, "Operação")
        Resume Sai_CRTBAR1_Clicado
        Resume
    End Sub

    ''' <summary>
    ''' Looks up one record by case number, phase code, phase date and the freeze date and item
    ''' number a grid click put in the text boxes.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo L_sCarregaObjeto
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadBB
            Call .Carrega(mNumero, Val(txCodFase.Text), txDataBloqueio.FormattedText, txNroBem.Text, txDataFase.FormattedText)
            If Not .Bloqueios Is Nothing Then
                ' Only the first item of the result is shown.
                oBB = .Bloqueios.Item(1)
                With oBB
                    txDataBloqueio.Text = .DataBloqueio
                    txNroBem.Text = .NroBem
                    txNomeBem.Text = .NomeBem
                    txNotaFiscal.Text = .NotaFiscal
                    ' Values are shown with two decimals and thousands grouping, the same format
                    ' LostFocus applies.
                    txValorReal.Text = VBLibrary.VB6Methods.Format6(.ValorReal, "#,##0.00", 0, 0)
                    txValorPenhorado.Text = VBLibrary.VB6Methods.Format6(.ValorPenhorado, "#,##0.00", 0, 0)
                    txDataBaixa.Text = .DataBaixa
                End With
            End If
        End With

        ' The key fields stay locked while a loaded record is edited, so EDITA cannot change which
        ' record Edita targets.
        txDataBloqueio.Enabled = False
        txNroBem.Enabled = False

Sai_sCarregaObjeto: 
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

L_sCarregaObjeto: 
        Call J_CPJ.J_sExibeMsg(Err, "Busca Dados")
        Resume Sai_sCarregaObjeto
    End Sub
	
    ''' <summary>
    ''' Rebuilds the grid from every record of the phase, one row each, below the header row.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo L_sCarregaGrade
        Dim z As Short
        ' A local oBB hides the form field, so the list leaves the field as it was.
        Dim oBB As o77FaseBloqueioBens
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With grGrid
            .Rows = 1
            ' Pre-sizes the grid to fill its visible height; e.g. a height of 2300 gives 10 rows,
            ' the header plus 9 blank rows.
            .Rows = .Height / 230
        End With
		
        z = 0
        With oCadBB
            ' Empty freeze date and item number, with the phase date from DataFase, ask for all
            ' records of the phase.
            Call .Carrega(mNumero, Val(txCodFase.Text), "", "", sDataFase)
            For	Each oBB In .Bloqueios
                z = z + 1
                With grGrid
                    ' Adds a row only once the records outnumber the pre-sized blank rows.
                    If z > .Rows - 1 Then .Rows = z + 1
                    .Row = z
                    .Col = 0
                    .ColAlignment(0) = 4
                    .Text = VBLibrary.VB6Methods.Format6(oBB.DataBloqueio, "dd/mm/yyyy", 0, 0)
                    .Col = 1
                    .ColAlignment(1) = 4
                    .Text = oBB.NroBem
                    .Col = 2
                    .ColAlignment(2) = 2
                    .Text = oBB.NomeBem
                    .Col = 3
                    .ColAlignment(3) = 2
                    .Text = oBB.NotaFiscal
                    .Col = 4
                    .ColAlignment(4) = 7
                    .Text = VBLibrary.VB6Methods.Format6(oBB.ValorPenhorado, "#,##0.00", 0, 0)
                    .Col = 5
                    .ColAlignment(5) = 7
                    .Text = VBLibrary.VB6Methods.Format6(oBB.ValorReal, "#,##0.00", 0, 0)
                    .Col = 6
                    .ColAlignment(6) = 4
                    .Text = VBLibrary.VB6Methods.Format6(oBB.DataBaixa, "dd/mm/yyyy", 0, 0)
                End With
                ' Lets the window repaint between rows.
                VBLibrary.VB6Methods.DoEvents6()
            Next oBB
        End With
		
		' The tab control is enabled only when at least one row was loaded; INCLUI also enables
		' it.
		If z > 0 Then SSTab1.Enabled = True
		
Sai_sCarregaGrade: 
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
L_sCarregaGrade: 
		Call J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
		Resume Sai_sCarregaGrade
		Resume
	End Sub
	
	''' <summary>
	''' Runs under fLoading so clearing the editors does not mark them as changed.
	''' </summary>
	Private Sub sLimpaTela()
		On Error GoTo L_sLimpaTela
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		
		txDataBloqueio.Text = ""
		txNroBem.Text = ""
		txNomeBem.Text = ""
        txNotaFiscal.Text = ""
        txValorReal.Text = ""
        txValorPenhorado.Text = ""
        txDataBaixa.Text = ""
		
Sai_sLimpaTela: 
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
L_sLimpaTela: 
		Call J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
		Resume Sai_sLimpaTela
	End Sub
	
    ''' <summary>
    ''' Tab 1 stays disabled until EDITA or INCLUI enables it.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        Call J_SetLeftPos(Me, 0)
        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False
        With oCadBB
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With
    End Sub
	
    ''' <summary>
    ''' Repeats the J_SetLeftPos call from Form_Load with 1 instead of 0; errors here are ignored.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Call J_SetLeftPos(Me, 1)
        oCadBB = Nothing
        oBB = Nothing
    End Sub

	''' <summary>
	''' A blank filler row has an empty column 0 and returns the toolbar to idle; otherwise the
	''' row's date and item number become the key for sCarregaObjeto.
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
                txNroBem.Text = .Text
                Call sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112100")
                ' Extends the selection to the last column so the whole row appears selected.
                .ColSel = .Cols - 1
            End If
		End With
	End Sub

    ''' <summary>
    ''' Loads the row like a single click, then presses Edit to open tab 1 straight away.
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
                txNroBem.Text = .Text
                Call sCarregaObjeto()
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Leaving the editing tab presses Cancel, dropping unsaved edits and reloading the grid.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
        End If
    End Sub

	''' <summary>
	''' A user edit switches the toolbar to the edited-record state; loads and clears are skipped
	''' through fLoading.
	''' </summary>
	Private Sub txDataBaixa_Change() Handles txDataBaixa.Change
		If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
	End Sub
	
	Private Sub txNomeBem_Change() Handles txNomeBem.Change
		If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
	End Sub
	
	Private Sub txNotaFiscal_Change() Handles txNotaFiscal.Change
		If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
	End Sub
	
	Private Sub txValorPenhorado_Change() Handles txValorPenhorado.Change
		If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
	End Sub
	
    ''' <summary>
    ''' Enter (13) is dropped and a period (46) becomes a comma (44), so typing "12.5" gives "12,5".
    ''' </summary>
    Private Sub txValorPenhorado_KeyPress(ByRef KeyAscii As Short) Handles txValorPenhorado.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

	''' <summary>
	''' Reformats the typed value with two decimals and thousands grouping when the box loses focus.
	''' </summary>
	Private Sub txValorPenhorado_LostFocus() Handles txValorPenhorado.LostFocus
		txValorPenhorado.Text = VBLibrary.VB6Methods.Format6(txValorPenhorado.Text, "#,##0.00", 0, 0)
	End Sub
	
	Private Sub txValorReal_Change() Handles txValorReal.Change
		If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221100")
	End Sub

    Private Sub txValorReal_KeyPress(ByRef KeyAscii As Short) Handles txValorReal.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

    Private Sub txValorReal_LostFocus() Handles txValorReal.LostFocus
        txValorReal.Text = VBLibrary.VB6Methods.Format6(txValorReal.Text, "#,##0.00", 0, 0)
    End Sub
End Class
