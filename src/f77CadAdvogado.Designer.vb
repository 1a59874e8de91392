Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f77CadAdvogado
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlist = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPlist_001, cmdPlist_002, cmdPlist_000})
        optDefende = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optDefende_002, optDefende_001})
        MyBase.ObjectIsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public cmdPlist As VB6ControlArray(Of VB6CommandButton)
    Public optDefende As VB6ControlArray(Of VB6OptionButton)
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77CadAdvogado))
        Me.picTitulo = New VB6PictureBox
        Me.lblTitulo = New VB6Label
        Me.lblSubtitulo = New VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.SSTab1 = New VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.grGrid = New VB6MSFlexGrid
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Label0 = New VB6Label
        Me.Label1 = New VB6Label
        Me.Label2 = New VB6Label
        Me.lblEscritoriox = New VB6Label
        Me.lblDenEscritorio = New VB6Label
        Me.Label4 = New VB6Label
        Me.lblCPFNumeroDigito = New VB6Label
        Me.lblDenNacionalidade = New VB6Label
        Me.lblDenEstadoCivil = New VB6Label
        Me.lblEstadoCivil = New VB6Label
        Me.lblNacionalidade = New VB6Label
        Me.Label3 = New VB6Label
        Me.mskCPFNumeroDigito = New VB6MaskEdBox
        Me.txNome = New VB6TextBox
        Me.txNumero = New VB6TextBox
        Me.txCodEscritorio = New VB6TextBox
        Me.cmdBuscaEscritorio = New VB6CommandButton
        Me.txCodigo = New VB6TextBox
        Me.txObservacao = New VB6TextBox
        Me.fraDefende = New VB6Frame
        Me.optDefende_002 = New VB6OptionButton
        Me.optDefende_001 = New VB6OptionButton
        Me.fraRG = New VB6Frame
        Me.cmdPlist_000 = New VB6CommandButton
        Me.txtDIEstado = New VB6TextBox
        Me.txtDIOrgaoEmissor = New VB6TextBox
        Me.txtDINumero = New VB6TextBox
        Me.mskDIDtEmissao = New VB6MaskEdBox
        Me.lblDIEstado = New VB6Label
        Me.lblDIOrgaoEmissor = New VB6Label
        Me.lblDIDtEmissao = New VB6Label
        Me.llblDINumero = New VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.cmdPlist_002 = New VB6CommandButton
        Me.cmdPlist_001 = New VB6CommandButton
        Me.txtEstadoCivil = New VB6TextBox
        Me.txtNacionalidade = New VB6TextBox
        Me.txTelefone = New VB6TextBox
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.fraDefende.SuspendLayout()
        Me.fraRG.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VB6BorderStyleConstants.FixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(427, 49)
        Me.picTitulo.TabIndex = 16
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(70, 13)
        Me.lblTitulo.TabIndex = 18
        Me.lblTitulo.Text = "Advogados"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(121, 13)
        Me.lblSubtitulo.TabIndex = 17
        Me.lblSubtitulo.Text = "Cadastro de Advogados"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(427, 39)
        Me.CRTBAR1.TabIndex = 19
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Enabled = False
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(7, 96)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(418, 442)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 20
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(410, 414)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cadastro"
        '
        'grGrid
        '
        Me.grGrid.AllowBigSelection = False
        Me.grGrid.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrid.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrid.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrid.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrid.BackColorSel = System.Drawing.Color.Empty
        Me.grGrid.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrid.FixedCols = 0
        Me.grGrid.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrid.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrid.ForeColorSel = System.Drawing.Color.Empty
        Me.grGrid.FormatString = Nothing
        Me.grGrid.GridColor = System.Drawing.Color.Empty
        Me.grGrid.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrid.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLineWidth = 0
        Me.grGrid.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(8, 8)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(397, 401)
        Me.grGrid.TabIndex = 21
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.Label0)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label1)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label2)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblEscritoriox)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblDenEscritorio)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label4)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblCPFNumeroDigito)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblDenNacionalidade)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblDenEstadoCivil)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblEstadoCivil)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblNacionalidade)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label3)
        Me.SSTab1_TabPage1.Controls.Add(Me.mskCPFNumeroDigito)
        Me.SSTab1_TabPage1.Controls.Add(Me.txNome)
        Me.SSTab1_TabPage1.Controls.Add(Me.txNumero)
        Me.SSTab1_TabPage1.Controls.Add(Me.txCodEscritorio)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdBuscaEscritorio)
        Me.SSTab1_TabPage1.Controls.Add(Me.txCodigo)
        Me.SSTab1_TabPage1.Controls.Add(Me.txObservacao)
        Me.SSTab1_TabPage1.Controls.Add(Me.fraDefende)
        Me.SSTab1_TabPage1.Controls.Add(Me.fraRG)
        Me.SSTab1_TabPage1.Controls.Add(Me.PL1)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_002)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_001)
        Me.SSTab1_TabPage1.Controls.Add(Me.txtEstadoCivil)
        Me.SSTab1_TabPage1.Controls.Add(Me.txtNacionalidade)
        Me.SSTab1_TabPage1.Controls.Add(Me.txTelefone)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(410, 414)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Edição"
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.BackColor = System.Drawing.SystemColors.Control
        Me.Label0.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(6, 8)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(40, 13)
        Me.Label0.TabIndex = 22
        Me.Label0.Text = "Código"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(78, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Nome"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Número OAB"
        '
        'lblEscritoriox
        '
        Me.lblEscritoriox.AutoSize = True
        Me.lblEscritoriox.BackColor = System.Drawing.SystemColors.Control
        Me.lblEscritoriox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscritoriox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEscritoriox.Location = New System.Drawing.Point(33, 235)
        Me.lblEscritoriox.Name = "lblEscritoriox"
        Me.lblEscritoriox.Size = New System.Drawing.Size(50, 13)
        Me.lblEscritoriox.TabIndex = 25
        Me.lblEscritoriox.Text = "Escritório"
        Me.lblEscritoriox.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDenEscritorio
        '
        Me.lblDenEscritorio.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenEscritorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenEscritorio.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenEscritorio.Location = New System.Drawing.Point(150, 236)
        Me.lblDenEscritorio.Name = "lblDenEscritorio"
        Me.lblDenEscritorio.Size = New System.Drawing.Size(112, 13)
        Me.lblDenEscritorio.TabIndex = 26
        Me.lblDenEscritorio.Text = "Escritorio"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(7, 263)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Observação"
        '
        'lblCPFNumeroDigito
        '
        Me.lblCPFNumeroDigito.AutoSize = True
        Me.lblCPFNumeroDigito.BackColor = System.Drawing.SystemColors.Control
        Me.lblCPFNumeroDigito.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblCPFNumeroDigito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPFNumeroDigito.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCPFNumeroDigito.Location = New System.Drawing.Point(102, 53)
        Me.lblCPFNumeroDigito.Name = "lblCPFNumeroDigito"
        Me.lblCPFNumeroDigito.Size = New System.Drawing.Size(27, 13)
        Me.lblCPFNumeroDigito.TabIndex = 35
        Me.lblCPFNumeroDigito.Text = "CPF"
        '
        'lblDenNacionalidade
        '
        Me.lblDenNacionalidade.AutoSize = True
        Me.lblDenNacionalidade.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenNacionalidade.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblDenNacionalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenNacionalidade.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenNacionalidade.Location = New System.Drawing.Point(153, 209)
        Me.lblDenNacionalidade.Name = "lblDenNacionalidade"
        Me.lblDenNacionalidade.Size = New System.Drawing.Size(105, 13)
        Me.lblDenNacionalidade.TabIndex = 38
        Me.lblDenNacionalidade.Text = "lblDenNacionalidade"
        '
        'lblDenEstadoCivil
        '
        Me.lblDenEstadoCivil.AutoSize = True
        Me.lblDenEstadoCivil.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenEstadoCivil.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblDenEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenEstadoCivil.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenEstadoCivil.Location = New System.Drawing.Point(152, 181)
        Me.lblDenEstadoCivil.Name = "lblDenEstadoCivil"
        Me.lblDenEstadoCivil.Size = New System.Drawing.Size(89, 13)
        Me.lblDenEstadoCivil.TabIndex = 39
        Me.lblDenEstadoCivil.Text = "lblDenEstadoCivil"
        '
        'lblEstadoCivil
        '
        Me.lblEstadoCivil.AutoSize = True
        Me.lblEstadoCivil.BackColor = System.Drawing.SystemColors.Control
        Me.lblEstadoCivil.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadoCivil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEstadoCivil.Location = New System.Drawing.Point(21, 180)
        Me.lblEstadoCivil.Name = "lblEstadoCivil"
        Me.lblEstadoCivil.Size = New System.Drawing.Size(62, 13)
        Me.lblEstadoCivil.TabIndex = 40
        Me.lblEstadoCivil.Text = "Estado Civil"
        Me.lblEstadoCivil.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNacionalidade
        '
        Me.lblNacionalidade.AutoSize = True
        Me.lblNacionalidade.BackColor = System.Drawing.SystemColors.Control
        Me.lblNacionalidade.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblNacionalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNacionalidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNacionalidade.Location = New System.Drawing.Point(8, 208)
        Me.lblNacionalidade.Name = "lblNacionalidade"
        Me.lblNacionalidade.Size = New System.Drawing.Size(75, 13)
        Me.lblNacionalidade.TabIndex = 41
        Me.lblNacionalidade.Text = "Nacionalidade"
        Me.lblNacionalidade.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(260, 235)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Telefone"
        '
        'mskCPFNumeroDigito
        '
        Me.mskCPFNumeroDigito.AllowPromptAsInput = False
        Me.mskCPFNumeroDigito.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCPFNumeroDigito.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCPFNumeroDigito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCPFNumeroDigito.HidePromptOnLeave = True
        Me.mskCPFNumeroDigito.Location = New System.Drawing.Point(104, 70)
        Me.mskCPFNumeroDigito.Mask = "999\.999\.999\-99"
        Me.mskCPFNumeroDigito.Name = "mskCPFNumeroDigito"
        Me.mskCPFNumeroDigito.ResetOnPrompt = False
        Me.mskCPFNumeroDigito.ResetOnSpace = False
        Me.mskCPFNumeroDigito.Size = New System.Drawing.Size(87, 20)
        Me.mskCPFNumeroDigito.TabIndex = 3
        Me.mskCPFNumeroDigito.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txNome
        '
        Me.txNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNome.Location = New System.Drawing.Point(80, 25)
        Me.txNome.MaxLength = 70
        Me.txNome.Name = "txNome"
        Me.txNome.Size = New System.Drawing.Size(322, 20)
        Me.txNome.TabIndex = 1
        '
        'txNumero
        '
        Me.txNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNumero.Location = New System.Drawing.Point(8, 70)
        Me.txNumero.MaxLength = 20
        Me.txNumero.Name = "txNumero"
        Me.txNumero.Size = New System.Drawing.Size(85, 20)
        Me.txNumero.TabIndex = 2
        '
        'txCodEscritorio
        '
        Me.txCodEscritorio.Enabled = False
        Me.txCodEscritorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodEscritorio.Location = New System.Drawing.Point(85, 232)
        Me.txCodEscritorio.Name = "txCodEscritorio"
        Me.txCodEscritorio.Size = New System.Drawing.Size(39, 20)
        Me.txCodEscritorio.TabIndex = 12
        '
        'cmdBuscaEscritorio
        '
        Me.cmdBuscaEscritorio.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaEscritorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaEscritorio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaEscritorio.Location = New System.Drawing.Point(126, 231)
        Me.cmdBuscaEscritorio.Name = "cmdBuscaEscritorio"
        Me.cmdBuscaEscritorio.Size = New System.Drawing.Size(24, 22)
        Me.cmdBuscaEscritorio.TabIndex = 15
        Me.cmdBuscaEscritorio.Text = "..."
        Me.cmdBuscaEscritorio.UseVisualStyleBackColor = False
        '
        'txCodigo
        '
        Me.txCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodigo.Location = New System.Drawing.Point(8, 25)
        Me.txCodigo.MaxLength = 4
        Me.txCodigo.Name = "txCodigo"
        Me.txCodigo.Size = New System.Drawing.Size(61, 20)
        Me.txCodigo.TabIndex = 0
        '
        'txObservacao
        '
        Me.txObservacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txObservacao.Location = New System.Drawing.Point(8, 281)
        Me.txObservacao.MaxLength = 2500
        Me.txObservacao.Multiline = True
        Me.txObservacao.Name = "txObservacao"
        Me.txObservacao.ScrollBars = VBRUN.ScrollBarConstants.vbVertical
        Me.txObservacao.Size = New System.Drawing.Size(393, 126)
        Me.txObservacao.TabIndex = 14
        '
        'fraDefende
        '
        Me.fraDefende.BackColor = System.Drawing.SystemColors.Control
        Me.fraDefende.Controls.Add(Me.optDefende_002)
        Me.fraDefende.Controls.Add(Me.optDefende_001)
        Me.fraDefende.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraDefende.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDefende.Location = New System.Drawing.Point(209, 52)
        Me.fraDefende.Name = "fraDefende"
        Me.fraDefende.Size = New System.Drawing.Size(193, 40)
        Me.fraDefende.TabIndex = 28
        Me.fraDefende.TabStop = False
        Me.fraDefende.Text = "A quem defende"
        '
        'optDefende_002
        '
        Me.optDefende_002.BackColor = System.Drawing.SystemColors.Control
        Me.optDefende_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefende_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDefende_002.Location = New System.Drawing.Point(103, 16)
        Me.optDefende_002.Name = "optDefende_002"
        Me.optDefende_002.Size = New System.Drawing.Size(87, 17)
        Me.optDefende_002.TabIndex = 29
        Me.optDefende_002.TabStop = True
        Me.optDefende_002.Text = "Reclamante"
        Me.optDefende_002.UseVisualStyleBackColor = False
        '
        'optDefende_001
        '
        Me.optDefende_001.BackColor = System.Drawing.SystemColors.Control
        Me.optDefende_001.Checked = True
        Me.optDefende_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefende_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDefende_001.Location = New System.Drawing.Point(11, 16)
        Me.optDefende_001.Name = "optDefende_001"
        Me.optDefende_001.Size = New System.Drawing.Size(87, 17)
        Me.optDefende_001.TabIndex = 4
        Me.optDefende_001.TabStop = True
        Me.optDefende_001.Text = "Empresa"
        Me.optDefende_001.UseVisualStyleBackColor = False
        '
        'fraRG
        '
        Me.fraRG.BackColor = System.Drawing.SystemColors.Control
        Me.fraRG.Controls.Add(Me.cmdPlist_000)
        Me.fraRG.Controls.Add(Me.txtDIEstado)
        Me.fraRG.Controls.Add(Me.txtDIOrgaoEmissor)
        Me.fraRG.Controls.Add(Me.txtDINumero)
        Me.fraRG.Controls.Add(Me.mskDIDtEmissao)
        Me.fraRG.Controls.Add(Me.lblDIEstado)
        Me.fraRG.Controls.Add(Me.lblDIOrgaoEmissor)
        Me.fraRG.Controls.Add(Me.lblDIDtEmissao)
        Me.fraRG.Controls.Add(Me.llblDINumero)
        Me.fraRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraRG.ForeColor = System.Drawing.Color.Blue
        Me.fraRG.Location = New System.Drawing.Point(8, 100)
        Me.fraRG.Name = "fraRG"
        Me.fraRG.Size = New System.Drawing.Size(393, 65)
        Me.fraRG.TabIndex = 30
        Me.fraRG.TabStop = False
        Me.fraRG.Text = "Documento de Identidade"
        '
        'cmdPlist_000
        '
        Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_000.DisabledPicture = CType(resources.GetObject("cmdPlist_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_000.Location = New System.Drawing.Point(363, 31)
        Me.cmdPlist_000.Name = "cmdPlist_000"
        Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
        Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_000.TabIndex = 9
        Me.cmdPlist_000.Text = "..."
        Me.cmdPlist_000.UseVisualStyleBackColor = False
        '
        'txtDIEstado
        '
        Me.txtDIEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDIEstado.Location = New System.Drawing.Point(328, 32)
        Me.txtDIEstado.MaxLength = 2
        Me.txtDIEstado.Name = "txtDIEstado"
        Me.txtDIEstado.Size = New System.Drawing.Size(33, 20)
        Me.txtDIEstado.TabIndex = 8
        Me.txtDIEstado.Tag = "ESTADO"
        '
        'txtDIOrgaoEmissor
        '
        Me.txtDIOrgaoEmissor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDIOrgaoEmissor.Location = New System.Drawing.Point(224, 32)
        Me.txtDIOrgaoEmissor.Name = "txtDIOrgaoEmissor"
        Me.txtDIOrgaoEmissor.Size = New System.Drawing.Size(97, 20)
        Me.txtDIOrgaoEmissor.TabIndex = 7
        '
        'txtDINumero
        '
        Me.txtDINumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDINumero.Location = New System.Drawing.Point(8, 32)
        Me.txtDINumero.Name = "txtDINumero"
        Me.txtDINumero.Size = New System.Drawing.Size(121, 20)
        Me.txtDINumero.TabIndex = 5
        '
        'mskDIDtEmissao
        '
        Me.mskDIDtEmissao.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDIDtEmissao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDIDtEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDIDtEmissao.HidePromptOnLeave = True
        Me.mskDIDtEmissao.Location = New System.Drawing.Point(136, 32)
        Me.mskDIDtEmissao.Mask = "99/99/9999"
        Me.mskDIDtEmissao.Name = "mskDIDtEmissao"
        Me.mskDIDtEmissao.ResetOnPrompt = False
        Me.mskDIDtEmissao.ResetOnSpace = False
        Me.mskDIDtEmissao.Size = New System.Drawing.Size(80, 20)
        Me.mskDIDtEmissao.TabIndex = 6
        Me.mskDIDtEmissao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblDIEstado
        '
        Me.lblDIEstado.AutoSize = True
        Me.lblDIEstado.BackColor = System.Drawing.SystemColors.Control
        Me.lblDIEstado.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblDIEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDIEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIEstado.Location = New System.Drawing.Point(325, 16)
        Me.lblDIEstado.Name = "lblDIEstado"
        Me.lblDIEstado.Size = New System.Drawing.Size(40, 13)
        Me.lblDIEstado.TabIndex = 34
        Me.lblDIEstado.Text = "Estado"
        '
        'lblDIOrgaoEmissor
        '
        Me.lblDIOrgaoEmissor.AutoSize = True
        Me.lblDIOrgaoEmissor.BackColor = System.Drawing.SystemColors.Control
        Me.lblDIOrgaoEmissor.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblDIOrgaoEmissor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDIOrgaoEmissor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIOrgaoEmissor.Location = New System.Drawing.Point(222, 16)
        Me.lblDIOrgaoEmissor.Name = "lblDIOrgaoEmissor"
        Me.lblDIOrgaoEmissor.Size = New System.Drawing.Size(75, 13)
        Me.lblDIOrgaoEmissor.TabIndex = 33
        Me.lblDIOrgaoEmissor.Text = "Orgão Emissor"
        '
        'lblDIDtEmissao
        '
        Me.lblDIDtEmissao.AutoSize = True
        Me.lblDIDtEmissao.BackColor = System.Drawing.SystemColors.Control
        Me.lblDIDtEmissao.BackStyle = VB6BackStyleConstants.Transparent
        Me.lblDIDtEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDIDtEmissao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIDtEmissao.Location = New System.Drawing.Point(133, 16)
        Me.lblDIDtEmissao.Name = "lblDIDtEmissao"
        Me.lblDIDtEmissao.Size = New System.Drawing.Size(87, 13)
        Me.lblDIDtEmissao.TabIndex = 32
        Me.lblDIDtEmissao.Text = "Data de Emissão"
        '
        'llblDINumero
        '
        Me.llblDINumero.AutoSize = True
        Me.llblDINumero.BackColor = System.Drawing.SystemColors.Control
        Me.llblDINumero.BackStyle = VB6BackStyleConstants.Transparent
        Me.llblDINumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblDINumero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.llblDINumero.Location = New System.Drawing.Point(5, 16)
        Me.llblDINumero.Name = "llblDINumero"
        Me.llblDINumero.Size = New System.Drawing.Size(44, 13)
        Me.llblDINumero.TabIndex = 31
        Me.llblDINumero.Text = "Número"
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(8, 164)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 43
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.DisabledPicture = CType(resources.GetObject("cmdPlist_002.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(126, 204)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 36
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.DisabledPicture = CType(resources.GetObject("cmdPlist_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(126, 176)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 37
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'txtEstadoCivil
        '
        Me.txtEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEstadoCivil.Location = New System.Drawing.Point(85, 177)
        Me.txtEstadoCivil.Name = "txtEstadoCivil"
        Me.txtEstadoCivil.Size = New System.Drawing.Size(39, 20)
        Me.txtEstadoCivil.TabIndex = 10
        Me.txtEstadoCivil.Tag = "ESTCIVIL"
        '
        'txtNacionalidade
        '
        Me.txtNacionalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNacionalidade.Location = New System.Drawing.Point(85, 205)
        Me.txtNacionalidade.Name = "txtNacionalidade"
        Me.txtNacionalidade.Size = New System.Drawing.Size(39, 20)
        Me.txtNacionalidade.TabIndex = 11
        Me.txtNacionalidade.Tag = "NACIONAL"
        '
        'txTelefone
        '
        Me.txTelefone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTelefone.Location = New System.Drawing.Point(312, 232)
        Me.txTelefone.MaxLength = 20
        Me.txTelefone.Name = "txTelefone"
        Me.txTelefone.Size = New System.Drawing.Size(85, 20)
        Me.txTelefone.TabIndex = 13
        '
        'f77CadAdvogado
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(427, 541)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 170101000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadAdvogado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.fraDefende.ResumeLayout(False)
        Me.fraRG.ResumeLayout(False)
        Me.fraRG.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents picTitulo As VB6PictureBox
    Public WithEvents lblTitulo As VB6Label
    Public WithEvents lblSubtitulo As VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab1 As VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents grGrid As VB6MSFlexGrid
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label0 As VB6Label
    Public WithEvents Label1 As VB6Label
    Public WithEvents Label2 As VB6Label
    Public WithEvents lblEscritoriox As VB6Label
    Public WithEvents lblDenEscritorio As VB6Label
    Public WithEvents Label4 As VB6Label
    Public WithEvents lblCPFNumeroDigito As VB6Label
    Public WithEvents lblDenNacionalidade As VB6Label
    Public WithEvents lblDenEstadoCivil As VB6Label
    Public WithEvents lblEstadoCivil As VB6Label
    Public WithEvents lblNacionalidade As VB6Label
    Public WithEvents Label3 As VB6Label
    Public WithEvents mskCPFNumeroDigito As VB6MaskEdBox
    Public WithEvents txNome As VB6TextBox
    Public WithEvents txNumero As VB6TextBox
    Public WithEvents txCodEscritorio As VB6TextBox
    Public WithEvents cmdBuscaEscritorio As VB6CommandButton
    Public WithEvents txCodigo As VB6TextBox
    Public WithEvents txObservacao As VB6TextBox
    Public WithEvents fraDefende As VB6Frame
    Public WithEvents optDefende_002 As VB6OptionButton
    Public WithEvents optDefende_001 As VB6OptionButton
    Public WithEvents fraRG As VB6Frame
    Public WithEvents cmdPlist_000 As VB6CommandButton
    Public WithEvents txtDIEstado As VB6TextBox
    Public WithEvents txtDIOrgaoEmissor As VB6TextBox
    Public WithEvents txtDINumero As VB6TextBox
    Public WithEvents mskDIDtEmissao As VB6MaskEdBox
    Public WithEvents lblDIEstado As VB6Label
    Public WithEvents lblDIOrgaoEmissor As VB6Label
    Public WithEvents lblDIDtEmissao As VB6Label
    Public WithEvents llblDINumero As VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents cmdPlist_002 As VB6CommandButton
    Public WithEvents cmdPlist_001 As VB6CommandButton
    Public WithEvents txtEstadoCivil As VB6TextBox
    Public WithEvents txtNacionalidade As VB6TextBox
    Public WithEvents txTelefone As VB6TextBox
#End Region
End Class
