Option Strict Off
Option Explicit On

''' <summary>
''' Lists, attaches, opens and deletes the files of a process, or of one phase of it. The caller
''' must set NroProcesso, NroFase, DataFase and CR_TipoDocumento before the form loads, because
''' Form_Load builds the subtitle and the grid filter from them.
''' </summary>
Friend Class f77CadDocumentoNew
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' The audit object belongs to this form; it is not the module-wide oAudit.
    ''' </summary>
    Private oAudit As New CRAudit80.CRTrilhaAuditoria
    ''' <summary>
    ''' Filled in Form_Load and checked before each include and delete.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    Private mNroProcesso As String = ""
    Private mNroFase As String = ""
    Private mDataFase As String = ""
    ''' <summary>
    ''' 2 adds the phase code and phase date to the key; any other value uses the process only.
    ''' </summary>
    Private mTipoDocumento As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    Public WriteOnly Property NroProcesso() As String
        Set(ByVal Value As String)
            mNroProcesso = Value
        End Set
    End Property

    Public WriteOnly Property NroFase() As String
        Set(ByVal Value As String)
            mNroFase = Value
        End Set
    End Property

    Public WriteOnly Property DataFase() As String
        Set(ByVal Value As String)
            mDataFase = Value
        End Set
    End Property

    ' 1 = documentos do processo, 2 = documentos da fase
    Public WriteOnly Property CR_TipoDocumento() As Short
        Set(ByVal Value As Short)
            mTipoDocumento = Value
        End Set
    End Property

    Private Sub CRTBAR1_Clicado(ByVal button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        ' Only "SAI", "INCLUI" and "EXCLUI" act; any other key goes straight to MsgSai.
        Select Case button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeEditar, 0) Then Exit Sub
                ' FileName is cleared so the dialog does not offer the file of the previous
                ' attachment.
                dlgArquivo.Title = "Anexar Documento" : dlgArquivo.FileName = ""
                If dlgArquivo.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                ' Only the file's name and its full path are stored; the file itself stays where
                ' it is.
                sIncluiDocumento(System.IO.Path.GetFileName(dlgArquivo.FileName), dlgArquivo.FileName)
                oAudit.CR_Registra("Cad. Processos/Documentos/Inclui/Processo: " & mNroProcesso & " Fase: " & mNroFase)
                sCarregaGrade()
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crePrivPodeExcluir, 0) Then Exit Sub
                ' 0 means the header row or an empty row is selected, so there is nothing to
                ' delete.
                If fSeqSelecionada() = 0 Then Exit Sub
                ' A "no" leaves the Select and still passes through MsgSai, which restores the
                ' pointer.
                If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then Exit Select
                ' The delete key is the process plus Seq. Seq is numbered per process, so one row
                ' is hit whatever the document type.
                With fComando("DELETE FROM CPJ_DOCUMENTO WHERE Processo = ? AND Seq = ?", False)
                    .Parameters.Append(.CreateParameter("Seq", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, fSeqSelecionada()))
                    .Execute()
                End With
                ' The audit runs before sCarregaGrade, while the grid still shows the deleted row,
                ' so fSeqSelecionada still returns its Seq.
                oAudit.CR_Registra("Cad. Processos/Documentos/Exclui/Processo: " & mNroProcesso & " Seq: " & fSeqSelecionada())
                sCarregaGrade()
        End Select
' Reached by every path, including errors through Resume, so the hourglass set by INCLUI is always
' reset.
MsgSai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        J_sExibeMsg(Err, "Operação")
        Resume MsgSai
    End Sub

    ' Comando com a chave do processo (e, para documentos de fase, tipo, fase e data) já nos parâmetros.
    Private Function fComando(ByVal pSQL As String, ByVal pChaveFase As Boolean) As ADODB.Command
        Dim oCmd As New ADODB.Command
        oCmd.ActiveConnection = HSIS.BDConexao
        oCmd.CommandText = pSQL
        With oCmd.Parameters
            ' The ? marks are bound by position, so the append order must match the SQL. Math.Max
            ' keeps the size at 1 or more when the process number is empty.
            .Append(oCmd.CreateParameter("Processo", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(mNroProcesso)), mNroProcesso))
            ' With True, the parameters follow the order of the marks in fFiltro: Processo,
            ' TipoDocumento, then CodFase and DataFase only for type 2.
            If pChaveFase Then
                .Append(oCmd.CreateParameter("TipoDocumento", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, mTipoDocumento))
                If mTipoDocumento = 2 Then
                    .Append(oCmd.CreateParameter("CodFase", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(Val(mNroFase))))
                    .Append(oCmd.CreateParameter("DataFase", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 8, fDataFase()))
                End If
            End If
        End With
        Return oCmd
    End Function

    Private Function fFiltro() As String
        fFiltro = " WHERE Processo = ? AND TipoDocumento = ?" & If(mTipoDocumento = 2, " AND CodFase = ? AND DataFase = ?", "")
    End Function

    ' A data da fase chega só com os dígitos (ddmmaaaa) ou já com as barras.
    Private Function fTextoData() As String
        fTextoData = Trim(mDataFase)
        ' For example, eight digits ddmmaaaa become dd/mm/aaaa. Any text that is still not a date
        ' becomes "".
        If Len(fTextoData) = 8 And VBLibrary.VB6Methods.IsNumeric6(fTextoData) Then fTextoData = Strings.Left(fTextoData, 2) & "/" & Mid(fTextoData, 3, 2) & "/" & Strings.Right(fTextoData, 4)
        If Not VBLibrary.VB6Methods.IsDate6(fTextoData) Then fTextoData = ""
    End Function

    Private Function fDataFase() As Object
        ' An empty or invalid phase date is passed to the database as a null value.
        If fTextoData() = "" Then fDataFase = DBNull.Value Else fDataFase = CDate(fTextoData())
    End Function

    Private Sub sIncluiDocumento(ByVal pNome As String, ByVal pCaminho As String)
        Dim iSeq As Integer
        ' The numbering is per process, across both document types. With no rows, MAX is null, so
        ' Val(0 & null) gives 0 and the first Seq is 1.
        With fComando("SELECT MAX(Seq) AS M FROM CPJ_DOCUMENTO WHERE Processo = ?", False).Execute()
            If Not .EOF Then iSeq = Val(0 & .Fields("M").Value)
        End With
        ' fComando(False) supplies the first mark, Processo; the six appends below fill the other
        ' marks in column order.
        With fComando("INSERT INTO CPJ_DOCUMENTO (Processo, TipoDocumento, CodFase, DataFase, Seq, NomeArquivo, Caminho) VALUES (?, ?, ?, ?, ?, ?, ?)", False)
            .Parameters.Append(.CreateParameter("TipoDocumento", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, mTipoDocumento))
            ' Process documents store phase 0 and a null date; phase documents store the phase
            ' given by the caller.
            .Parameters.Append(.CreateParameter("CodFase", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, If(mTipoDocumento = 2, CInt(Val(mNroFase)), 0)))
            .Parameters.Append(.CreateParameter("DataFase", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 8, If(mTipoDocumento = 2, fDataFase(), DBNull.Value)))
            .Parameters.Append(.CreateParameter("Seq", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, iSeq + 1))
            .Parameters.Append(.CreateParameter("NomeArquivo", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(pNome)), pNome))
            .Parameters.Append(.CreateParameter("Caminho", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(pCaminho)), pCaminho))
            .Execute()
        End With
    End Sub

    Private Sub sCarregaGrade()
        Dim iLn As Short
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With grGrid
            ' Dropping to the header row clears the previous load. The grid is then pre-sized to
            ' fill its height; for example, a height of 4600 gives 20 rows.
            .Rows = 1 : .Rows = .Height / 230
        End With
        With fComando("SELECT Seq, NomeArquivo, Caminho FROM CPJ_DOCUMENTO" & fFiltro() & " ORDER BY Seq", True).Execute()
            While Not .EOF
                iLn = iLn + 1
                ' When there are more documents than pre-sized rows, the grid grows one row at a
                ' time.
                If iLn > grGrid.Rows - 1 Then grGrid.Rows = iLn + 1
                grGrid.Row = iLn
                grGrid.Col = 0 : grGrid.Text = "" & .Fields("Seq").Value
                grGrid.Col = 1 : grGrid.Text = "" & .Fields("NomeArquivo").Value
                grGrid.Col = 2 : grGrid.Text = "" & .Fields("Caminho").Value
                .MoveNext()
            End While
            .Close()
        End With
        ' After a reload nothing is selected, so the bar goes to its no-selection state and Abrir
        ' is disabled until a row is clicked.
        CRTBAR1.CR_SetBarra("1020000")
        cmdAbrir.Enabled = False
MsgSai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        J_sExibeMsg(Err, "Carga da Tela")
        Resume MsgSai
    End Sub

    Private Function fSeqSelecionada() As Integer
        ' Row 0 is the header. A pre-sized empty row has an empty Seq cell, and Val gives 0 for
        ' it, so both count as no selection.
        If grGrid.Row > 0 Then fSeqSelecionada = Val(grGrid.TextMatrix(grGrid.Row, 0))
    End Function

    Private Sub sAbreDocumento()
        Dim sCaminho As String
        If fSeqSelecionada() = 0 Then Exit Sub
        sCaminho = grGrid.TextMatrix(grGrid.Row, 2)
        ' Only the stored path is used, so a file moved or removed after it was attached is
        ' reported here.
        If Not System.IO.File.Exists(sCaminho) Then
            VBLibrary.VB6Methods.MsgBox6("Arquivo não encontrado: " & sCaminho, MsgBoxStyle.Critical, "Documentos")
            Exit Sub
        End If
        Try
            Process.Start(sCaminho)
        Catch
            Try
                Process.Start("xdg-open", """" & sCaminho & """")
            Catch ex As Exception
                VBLibrary.VB6Methods.MsgBox6("Não foi possível abrir o arquivo: " & ex.Message, MsgBoxStyle.Critical, "Documentos")
            End Try
        End Try
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        ' FMDI must already be set, since the icon is taken from it.
        Me.Icon = FMDI.Icon
        sUsrPrivInd = P_Priv.Processo
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_ModeloNovo = True
        CRTBAR1.CR_PermiteSelecao = False
        ' The phase and date appear in the subtitle only for phase documents.
        lblSubtitulo.Caption = "Processo: " & mNroProcesso & If(mTipoDocumento = 2, "  Fase: " & mNroFase & "  Data: " & fTextoData(), "")
        With grGrid
            .Cols = 3 : .Row = 0
            ' The Seq column has width 0, so it is hidden but still readable through TextMatrix
            ' for selection and deletion.
            .Col = 0 : .ColWidth(0) = 0
            .Col = 1 : .ColWidth(1) = 2800 : .Text = "Arquivo"
            ' The path column takes the rest of the width: 2800 for the file column plus a 300
            ' margin.
            .Col = 2 : .ColWidth(2) = .Width - 3100 : .Text = "Caminho"
        End With
        sCarregaGrade()
    End Sub

    Private Sub grGrid_Click() Handles grGrid.Click
        ' The bar state and the Abrir button follow whether a real document row is selected.
        Dim fSel As Boolean = fSeqSelecionada() > 0
        CRTBAR1.CR_SetBarra(If(fSel, "1010000", "1020000"))
        cmdAbrir.Enabled = fSel
        ' The selection is stretched over every column, so the whole row shows as selected.
        If fSel Then grGrid.Col = 0 : grGrid.ColSel = grGrid.Cols - 1
    End Sub

    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        sAbreDocumento()
    End Sub

    Private Sub cmdAbrir_Click() Handles cmdAbrir.Click
        sAbreDocumento()
    End Sub
End Class
