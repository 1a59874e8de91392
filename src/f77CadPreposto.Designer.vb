<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadPreposto
    Inherits VBLibrary.VB6Form

    'Das System.Windows.Forms.Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77CadPreposto))
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.grGrid = New VBLibrary.VB6MSFlexGrid()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label0 = New VBLibrary.VB6Label()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.txtCodPreposto = New VBLibrary.VB6TextBox()
        Me.chkUtilizaColaboradorCadastro = New VBLibrary.VB6CheckBox()
        Me.fraDados = New VBLibrary.VB6Frame()
        Me.txtNomeExtenso = New VBLibrary.VB6TextBox()
        Me.fraRG = New VBLibrary.VB6Frame()
        Me.cmdPlist_000 = New VBLibrary.VB6CommandButton()
        Me.txtDIEstado = New VBLibrary.VB6TextBox()
        Me.txtDIOrgaoEmissor = New VBLibrary.VB6TextBox()
        Me.txtDINumero = New VBLibrary.VB6TextBox()
        Me.mskDIDtEmissao = New VBLibrary.VB6MaskEdBox()
        Me.lblDIEstado = New VBLibrary.VB6Label()
        Me.lblDIOrgaoEmissor = New VBLibrary.VB6Label()
        Me.lblDIDtEmissao = New VBLibrary.VB6Label()
        Me.llblDINumero = New VBLibrary.VB6Label()
        Me.txtNacionalidade = New VBLibrary.VB6TextBox()
        Me.txtEstadoCivil = New VBLibrary.VB6TextBox()
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
        Me.fraEndereço = New VBLibrary.VB6Frame()
        Me.txtEndRua = New VBLibrary.VB6TextBox()
        Me.txtEndNumero = New VBLibrary.VB6TextBox()
        Me.txtEndComplem = New VBLibrary.VB6TextBox()
        Me.txtEndBairro = New VBLibrary.VB6TextBox()
        Me.txtEndCidade = New VBLibrary.VB6TextBox()
        Me.txtEndEstado = New VBLibrary.VB6TextBox()
        Me.cmdPlist_003 = New VBLibrary.VB6CommandButton()
        Me.mskEndCEP = New VBLibrary.VB6MaskEdBox()
        Me.lblEndRua = New VBLibrary.VB6Label()
        Me.lblEndNumero = New VBLibrary.VB6Label()
        Me.lblEndComplem = New VBLibrary.VB6Label()
        Me.lblEndBairro = New VBLibrary.VB6Label()
        Me.lblEndCidade = New VBLibrary.VB6Label()
        Me.lblEndEstado = New VBLibrary.VB6Label()
        Me.lblEndCEP = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.mskCPFNumeroDigito = New VBLibrary.VB6MaskEdBox()
        Me.lblCPFNumeroDigito = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblNacionalidade = New VBLibrary.VB6Label()
        Me.lblEstadoCivil = New VBLibrary.VB6Label()
        Me.lblDenEstadoCivil = New VBLibrary.VB6Label()
        Me.lblDenNacionalidade = New VBLibrary.VB6Label()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDados.SuspendLayout()
        Me.fraRG.SuspendLayout()
        Me.fraEndereço.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6Fixed
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(515, 49)
        Me.picTitulo.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(69, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Prespostos"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(119, 13)
        Me.lblSubtitulo.TabIndex = 1
        Me.lblSubtitulo.Text = "Cadastro de Prespostos"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(515, 39)
        Me.CRTBAR1.TabIndex = 3
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(6, 96)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(506, 513)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 4
        Me.SSTab1.TabMaxWidth = 0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(498, 485)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cadastro"
        '
        'grGrid
        '
        Me.grGrid.AllowBigSelection = False
        Me.grGrid.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrid.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrid.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrid.BackColorSel = System.Drawing.Color.Empty
        Me.grGrid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrid.FixedCols = 0
        Me.grGrid.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrid.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrid.ForeColorSel = System.Drawing.Color.Empty
        Me.grGrid.FormatString = Nothing
        Me.grGrid.GridColor = System.Drawing.Color.Empty
        Me.grGrid.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrid.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLineWidth = CType(0, Short)
        Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(8, 8)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(483, 471)
        Me.grGrid.TabIndex = 5
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.Label0)
        Me.SSTab1_TabPage1.Controls.Add(Me.CRMATR1)
        Me.SSTab1_TabPage1.Controls.Add(Me.txtCodPreposto)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkUtilizaColaboradorCadastro)
        Me.SSTab1_TabPage1.Controls.Add(Me.fraDados)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(498, 485)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "..."
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.BackColor = System.Drawing.SystemColors.Control
        Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(12, 25)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(40, 13)
        Me.Label0.TabIndex = 7
        Me.Label0.Text = "Código"
        '
        'CRMATR1
        '
        Me.CRMATR1.AutoRedraw = True
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(5, 46)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 95)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(488, 76)
        Me.CRMATR1.TabIndex = 48
        '
        'txtCodPreposto
        '
        Me.txtCodPreposto.Enabled = False
        Me.txtCodPreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodPreposto.Location = New System.Drawing.Point(61, 23)
        Me.txtCodPreposto.MaxLength = 10
        Me.txtCodPreposto.Name = "txtCodPreposto"
        Me.txtCodPreposto.Size = New System.Drawing.Size(73, 20)
        Me.txtCodPreposto.TabIndex = 6
        '
        'chkUtilizaColaboradorCadastro
        '
        Me.chkUtilizaColaboradorCadastro.BackColor = System.Drawing.SystemColors.Control
        Me.chkUtilizaColaboradorCadastro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUtilizaColaboradorCadastro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUtilizaColaboradorCadastro.Location = New System.Drawing.Point(157, 25)
        Me.chkUtilizaColaboradorCadastro.Name = "chkUtilizaColaboradorCadastro"
        Me.chkUtilizaColaboradorCadastro.Size = New System.Drawing.Size(291, 18)
        Me.chkUtilizaColaboradorCadastro.TabIndex = 8
        Me.chkUtilizaColaboradorCadastro.Text = "Utiliza o colaborador do cadastro "
        Me.chkUtilizaColaboradorCadastro.UseVisualStyleBackColor = False
        '
        'fraDados
        '
        Me.fraDados.BackColor = System.Drawing.SystemColors.Control
        Me.fraDados.Controls.Add(Me.txtNomeExtenso)
        Me.fraDados.Controls.Add(Me.fraRG)
        Me.fraDados.Controls.Add(Me.txtNacionalidade)
        Me.fraDados.Controls.Add(Me.txtEstadoCivil)
        Me.fraDados.Controls.Add(Me.cmdPlist_001)
        Me.fraDados.Controls.Add(Me.cmdPlist_002)
        Me.fraDados.Controls.Add(Me.fraEndereço)
        Me.fraDados.Controls.Add(Me.PL1)
        Me.fraDados.Controls.Add(Me.mskCPFNumeroDigito)
        Me.fraDados.Controls.Add(Me.lblCPFNumeroDigito)
        Me.fraDados.Controls.Add(Me.Label1)
        Me.fraDados.Controls.Add(Me.lblNacionalidade)
        Me.fraDados.Controls.Add(Me.lblEstadoCivil)
        Me.fraDados.Controls.Add(Me.lblDenEstadoCivil)
        Me.fraDados.Controls.Add(Me.lblDenNacionalidade)
        Me.fraDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraDados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDados.Location = New System.Drawing.Point(11, 126)
        Me.fraDados.Name = "fraDados"
        Me.fraDados.Size = New System.Drawing.Size(481, 353)
        Me.fraDados.TabIndex = 9
        Me.fraDados.TabStop = False
        Me.fraDados.Text = "Dados"
        '
        'txtNomeExtenso
        '
        Me.txtNomeExtenso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeExtenso.Location = New System.Drawing.Point(8, 33)
        Me.txtNomeExtenso.MaxLength = 70
        Me.txtNomeExtenso.Name = "txtNomeExtenso"
        Me.txtNomeExtenso.Size = New System.Drawing.Size(369, 20)
        Me.txtNomeExtenso.TabIndex = 44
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
        Me.fraRG.Location = New System.Drawing.Point(8, 64)
        Me.fraRG.Name = "fraRG"
        Me.fraRG.Size = New System.Drawing.Size(465, 60)
        Me.fraRG.TabIndex = 34
        Me.fraRG.TabStop = False
        Me.fraRG.Text = "Documento de Identidade"
        '
        'cmdPlist_000
        '
        Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_000.DisabledPicture = CType(resources.GetObject("cmdPlist_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_000.Location = New System.Drawing.Point(432, 31)
        Me.cmdPlist_000.Name = "cmdPlist_000"
        Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
        Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_000.TabIndex = 38
        Me.cmdPlist_000.Text = "..."
        Me.cmdPlist_000.UseVisualStyleBackColor = False
        '
        'txtDIEstado
        '
        Me.txtDIEstado.Enabled = False
        Me.txtDIEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDIEstado.Location = New System.Drawing.Point(402, 32)
        Me.txtDIEstado.MaxLength = 2
        Me.txtDIEstado.Name = "txtDIEstado"
        Me.txtDIEstado.Size = New System.Drawing.Size(27, 20)
        Me.txtDIEstado.TabIndex = 37
        Me.txtDIEstado.Tag = "ESTADO"
        '
        'txtDIOrgaoEmissor
        '
        Me.txtDIOrgaoEmissor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDIOrgaoEmissor.Location = New System.Drawing.Point(261, 32)
        Me.txtDIOrgaoEmissor.Name = "txtDIOrgaoEmissor"
        Me.txtDIOrgaoEmissor.Size = New System.Drawing.Size(121, 20)
        Me.txtDIOrgaoEmissor.TabIndex = 36
        '
        'txtDINumero
        '
        Me.txtDINumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDINumero.Location = New System.Drawing.Point(8, 32)
        Me.txtDINumero.MaxLength = 10
        Me.txtDINumero.Name = "txtDINumero"
        Me.txtDINumero.Size = New System.Drawing.Size(121, 20)
        Me.txtDINumero.TabIndex = 35
        '
        'mskDIDtEmissao
        '
        Me.mskDIDtEmissao.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDIDtEmissao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDIDtEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDIDtEmissao.HidePromptOnLeave = True
        Me.mskDIDtEmissao.Location = New System.Drawing.Point(155, 32)
        Me.mskDIDtEmissao.Mask = "99/99/9999"
        Me.mskDIDtEmissao.Name = "mskDIDtEmissao"
        Me.mskDIDtEmissao.ResetOnPrompt = False
        Me.mskDIDtEmissao.ResetOnSpace = False
        Me.mskDIDtEmissao.Size = New System.Drawing.Size(80, 20)
        Me.mskDIDtEmissao.TabIndex = 39
        Me.mskDIDtEmissao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblDIEstado
        '
        Me.lblDIEstado.AutoSize = True
        Me.lblDIEstado.BackColor = System.Drawing.SystemColors.Control
        Me.lblDIEstado.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDIEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDIEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIEstado.Location = New System.Drawing.Point(400, 16)
        Me.lblDIEstado.Name = "lblDIEstado"
        Me.lblDIEstado.Size = New System.Drawing.Size(21, 13)
        Me.lblDIEstado.TabIndex = 43
        Me.lblDIEstado.Text = "UF"
        '
        'lblDIOrgaoEmissor
        '
        Me.lblDIOrgaoEmissor.AutoSize = True
        Me.lblDIOrgaoEmissor.BackColor = System.Drawing.SystemColors.Control
        Me.lblDIOrgaoEmissor.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDIOrgaoEmissor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDIOrgaoEmissor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIOrgaoEmissor.Location = New System.Drawing.Point(259, 16)
        Me.lblDIOrgaoEmissor.Name = "lblDIOrgaoEmissor"
        Me.lblDIOrgaoEmissor.Size = New System.Drawing.Size(75, 13)
        Me.lblDIOrgaoEmissor.TabIndex = 42
        Me.lblDIOrgaoEmissor.Text = "Orgão Emissor"
        '
        'lblDIDtEmissao
        '
        Me.lblDIDtEmissao.AutoSize = True
        Me.lblDIDtEmissao.BackColor = System.Drawing.SystemColors.Control
        Me.lblDIDtEmissao.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDIDtEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDIDtEmissao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIDtEmissao.Location = New System.Drawing.Point(152, 16)
        Me.lblDIDtEmissao.Name = "lblDIDtEmissao"
        Me.lblDIDtEmissao.Size = New System.Drawing.Size(87, 13)
        Me.lblDIDtEmissao.TabIndex = 41
        Me.lblDIDtEmissao.Text = "Data de Emissão"
        '
        'llblDINumero
        '
        Me.llblDINumero.AutoSize = True
        Me.llblDINumero.BackColor = System.Drawing.SystemColors.Control
        Me.llblDINumero.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.llblDINumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblDINumero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.llblDINumero.Location = New System.Drawing.Point(5, 16)
        Me.llblDINumero.Name = "llblDINumero"
        Me.llblDINumero.Size = New System.Drawing.Size(44, 13)
        Me.llblDINumero.TabIndex = 40
        Me.llblDINumero.Text = "Número"
        '
        'txtNacionalidade
        '
        Me.txtNacionalidade.Enabled = False
        Me.txtNacionalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNacionalidade.Location = New System.Drawing.Point(84, 163)
        Me.txtNacionalidade.Name = "txtNacionalidade"
        Me.txtNacionalidade.Size = New System.Drawing.Size(39, 20)
        Me.txtNacionalidade.TabIndex = 29
        Me.txtNacionalidade.Tag = "NACIONAL"
        '
        'txtEstadoCivil
        '
        Me.txtEstadoCivil.Enabled = False
        Me.txtEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEstadoCivil.Location = New System.Drawing.Point(84, 136)
        Me.txtEstadoCivil.Name = "txtEstadoCivil"
        Me.txtEstadoCivil.Size = New System.Drawing.Size(39, 20)
        Me.txtEstadoCivil.TabIndex = 28
        Me.txtEstadoCivil.Tag = "ESTCIVIL"
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.DisabledPicture = CType(resources.GetObject("cmdPlist_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(127, 135)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 27
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.DisabledPicture = CType(resources.GetObject("cmdPlist_002.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(127, 162)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 26
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'fraEndereço
        '
        Me.fraEndereço.BackColor = System.Drawing.SystemColors.Control
        Me.fraEndereço.Controls.Add(Me.txtEndRua)
        Me.fraEndereço.Controls.Add(Me.txtEndNumero)
        Me.fraEndereço.Controls.Add(Me.txtEndComplem)
        Me.fraEndereço.Controls.Add(Me.txtEndBairro)
        Me.fraEndereço.Controls.Add(Me.txtEndCidade)
        Me.fraEndereço.Controls.Add(Me.txtEndEstado)
        Me.fraEndereço.Controls.Add(Me.cmdPlist_003)
        Me.fraEndereço.Controls.Add(Me.mskEndCEP)
        Me.fraEndereço.Controls.Add(Me.lblEndRua)
        Me.fraEndereço.Controls.Add(Me.lblEndNumero)
        Me.fraEndereço.Controls.Add(Me.lblEndComplem)
        Me.fraEndereço.Controls.Add(Me.lblEndBairro)
        Me.fraEndereço.Controls.Add(Me.lblEndCidade)
        Me.fraEndereço.Controls.Add(Me.lblEndEstado)
        Me.fraEndereço.Controls.Add(Me.lblEndCEP)
        Me.fraEndereço.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEndereço.ForeColor = System.Drawing.Color.Blue
        Me.fraEndereço.Location = New System.Drawing.Point(8, 192)
        Me.fraEndereço.Name = "fraEndereço"
        Me.fraEndereço.Size = New System.Drawing.Size(465, 153)
        Me.fraEndereço.TabIndex = 10
        Me.fraEndereço.TabStop = False
        Me.fraEndereço.Text = "Endereço"
        '
        'txtEndRua
        '
        Me.txtEndRua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndRua.Location = New System.Drawing.Point(8, 32)
        Me.txtEndRua.MaxLength = 70
        Me.txtEndRua.Name = "txtEndRua"
        Me.txtEndRua.Size = New System.Drawing.Size(449, 20)
        Me.txtEndRua.TabIndex = 18
        '
        'txtEndNumero
        '
        Me.txtEndNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndNumero.Location = New System.Drawing.Point(8, 75)
        Me.txtEndNumero.MaxLength = 10
        Me.txtEndNumero.Name = "txtEndNumero"
        Me.txtEndNumero.Size = New System.Drawing.Size(70, 20)
        Me.txtEndNumero.TabIndex = 17
        '
        'txtEndComplem
        '
        Me.txtEndComplem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndComplem.Location = New System.Drawing.Point(82, 75)
        Me.txtEndComplem.MaxLength = 20
        Me.txtEndComplem.Name = "txtEndComplem"
        Me.txtEndComplem.Size = New System.Drawing.Size(150, 20)
        Me.txtEndComplem.TabIndex = 16
        '
        'txtEndBairro
        '
        Me.txtEndBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndBairro.Location = New System.Drawing.Point(237, 75)
        Me.txtEndBairro.MaxLength = 30
        Me.txtEndBairro.Name = "txtEndBairro"
        Me.txtEndBairro.Size = New System.Drawing.Size(220, 20)
        Me.txtEndBairro.TabIndex = 15
        '
        'txtEndCidade
        '
        Me.txtEndCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndCidade.Location = New System.Drawing.Point(8, 120)
        Me.txtEndCidade.MaxLength = 30
        Me.txtEndCidade.Name = "txtEndCidade"
        Me.txtEndCidade.Size = New System.Drawing.Size(220, 20)
        Me.txtEndCidade.TabIndex = 14
        '
        'txtEndEstado
        '
        Me.txtEndEstado.Enabled = False
        Me.txtEndEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndEstado.Location = New System.Drawing.Point(232, 120)
        Me.txtEndEstado.MaxLength = 2
        Me.txtEndEstado.Name = "txtEndEstado"
        Me.txtEndEstado.Size = New System.Drawing.Size(27, 20)
        Me.txtEndEstado.TabIndex = 13
        '
        'cmdPlist_003
        '
        Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_003.DisabledPicture = CType(resources.GetObject("cmdPlist_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_003.Location = New System.Drawing.Point(262, 119)
        Me.cmdPlist_003.Name = "cmdPlist_003"
        Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"), System.Drawing.Image)
        Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_003.TabIndex = 12
        Me.cmdPlist_003.Text = "..."
        Me.cmdPlist_003.UseVisualStyleBackColor = False
        '
        'mskEndCEP
        '
        Me.mskEndCEP.AllowPromptAsInput = False
        Me.mskEndCEP.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskEndCEP.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskEndCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskEndCEP.HidePromptOnLeave = True
        Me.mskEndCEP.Location = New System.Drawing.Point(296, 120)
        Me.mskEndCEP.Mask = "99999-999"
        Me.mskEndCEP.Name = "mskEndCEP"
        Me.mskEndCEP.ResetOnPrompt = False
        Me.mskEndCEP.ResetOnSpace = False
        Me.mskEndCEP.Size = New System.Drawing.Size(63, 20)
        Me.mskEndCEP.TabIndex = 11
        Me.mskEndCEP.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblEndRua
        '
        Me.lblEndRua.AutoSize = True
        Me.lblEndRua.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndRua.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblEndRua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndRua.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndRua.Location = New System.Drawing.Point(5, 16)
        Me.lblEndRua.Name = "lblEndRua"
        Me.lblEndRua.Size = New System.Drawing.Size(61, 13)
        Me.lblEndRua.TabIndex = 25
        Me.lblEndRua.Text = "Logradouro"
        '
        'lblEndNumero
        '
        Me.lblEndNumero.AutoSize = True
        Me.lblEndNumero.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndNumero.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblEndNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndNumero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndNumero.Location = New System.Drawing.Point(5, 59)
        Me.lblEndNumero.Name = "lblEndNumero"
        Me.lblEndNumero.Size = New System.Drawing.Size(44, 13)
        Me.lblEndNumero.TabIndex = 24
        Me.lblEndNumero.Text = "Número"
        '
        'lblEndComplem
        '
        Me.lblEndComplem.AutoSize = True
        Me.lblEndComplem.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndComplem.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblEndComplem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndComplem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndComplem.Location = New System.Drawing.Point(80, 59)
        Me.lblEndComplem.Name = "lblEndComplem"
        Me.lblEndComplem.Size = New System.Drawing.Size(71, 13)
        Me.lblEndComplem.TabIndex = 23
        Me.lblEndComplem.Text = "Complemento"
        '
        'lblEndBairro
        '
        Me.lblEndBairro.AutoSize = True
        Me.lblEndBairro.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndBairro.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblEndBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndBairro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndBairro.Location = New System.Drawing.Point(234, 59)
        Me.lblEndBairro.Name = "lblEndBairro"
        Me.lblEndBairro.Size = New System.Drawing.Size(34, 13)
        Me.lblEndBairro.TabIndex = 22
        Me.lblEndBairro.Text = "Bairro"
        '
        'lblEndCidade
        '
        Me.lblEndCidade.AutoSize = True
        Me.lblEndCidade.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndCidade.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblEndCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndCidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndCidade.Location = New System.Drawing.Point(5, 104)
        Me.lblEndCidade.Name = "lblEndCidade"
        Me.lblEndCidade.Size = New System.Drawing.Size(40, 13)
        Me.lblEndCidade.TabIndex = 21
        Me.lblEndCidade.Text = "Cidade"
        '
        'lblEndEstado
        '
        Me.lblEndEstado.AutoSize = True
        Me.lblEndEstado.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndEstado.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblEndEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndEstado.Location = New System.Drawing.Point(230, 104)
        Me.lblEndEstado.Name = "lblEndEstado"
        Me.lblEndEstado.Size = New System.Drawing.Size(21, 13)
        Me.lblEndEstado.TabIndex = 20
        Me.lblEndEstado.Text = "UF"
        '
        'lblEndCEP
        '
        Me.lblEndCEP.AutoSize = True
        Me.lblEndCEP.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndCEP.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblEndCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndCEP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndCEP.Location = New System.Drawing.Point(293, 104)
        Me.lblEndCEP.Name = "lblEndCEP"
        Me.lblEndCEP.Size = New System.Drawing.Size(28, 13)
        Me.lblEndCEP.TabIndex = 19
        Me.lblEndCEP.Text = "CEP"
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(8, 152)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 45
        '
        'mskCPFNumeroDigito
        '
        Me.mskCPFNumeroDigito.AllowPromptAsInput = False
        Me.mskCPFNumeroDigito.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCPFNumeroDigito.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCPFNumeroDigito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCPFNumeroDigito.HidePromptOnLeave = True
        Me.mskCPFNumeroDigito.Location = New System.Drawing.Point(386, 33)
        Me.mskCPFNumeroDigito.Mask = "999.999.999-99"
        Me.mskCPFNumeroDigito.Name = "mskCPFNumeroDigito"
        Me.mskCPFNumeroDigito.ResetOnPrompt = False
        Me.mskCPFNumeroDigito.ResetOnSpace = False
        Me.mskCPFNumeroDigito.Size = New System.Drawing.Size(87, 20)
        Me.mskCPFNumeroDigito.TabIndex = 45
        Me.mskCPFNumeroDigito.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblCPFNumeroDigito
        '
        Me.lblCPFNumeroDigito.AutoSize = True
        Me.lblCPFNumeroDigito.BackColor = System.Drawing.SystemColors.Control
        Me.lblCPFNumeroDigito.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblCPFNumeroDigito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPFNumeroDigito.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCPFNumeroDigito.Location = New System.Drawing.Point(383, 16)
        Me.lblCPFNumeroDigito.Name = "lblCPFNumeroDigito"
        Me.lblCPFNumeroDigito.Size = New System.Drawing.Size(27, 13)
        Me.lblCPFNumeroDigito.TabIndex = 47
        Me.lblCPFNumeroDigito.Text = "CPF"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Nome"
        '
        'lblNacionalidade
        '
        Me.lblNacionalidade.AutoSize = True
        Me.lblNacionalidade.BackColor = System.Drawing.SystemColors.Control
        Me.lblNacionalidade.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblNacionalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNacionalidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNacionalidade.Location = New System.Drawing.Point(8, 166)
        Me.lblNacionalidade.Name = "lblNacionalidade"
        Me.lblNacionalidade.Size = New System.Drawing.Size(75, 13)
        Me.lblNacionalidade.TabIndex = 33
        Me.lblNacionalidade.Text = "Nacionalidade"
        Me.lblNacionalidade.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEstadoCivil
        '
        Me.lblEstadoCivil.AutoSize = True
        Me.lblEstadoCivil.BackColor = System.Drawing.SystemColors.Control
        Me.lblEstadoCivil.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadoCivil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEstadoCivil.Location = New System.Drawing.Point(21, 139)
        Me.lblEstadoCivil.Name = "lblEstadoCivil"
        Me.lblEstadoCivil.Size = New System.Drawing.Size(62, 13)
        Me.lblEstadoCivil.TabIndex = 32
        Me.lblEstadoCivil.Text = "Estado Civil"
        Me.lblEstadoCivil.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDenEstadoCivil
        '
        Me.lblDenEstadoCivil.AutoSize = True
        Me.lblDenEstadoCivil.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenEstadoCivil.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDenEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenEstadoCivil.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenEstadoCivil.Location = New System.Drawing.Point(153, 139)
        Me.lblDenEstadoCivil.Name = "lblDenEstadoCivil"
        Me.lblDenEstadoCivil.Size = New System.Drawing.Size(89, 13)
        Me.lblDenEstadoCivil.TabIndex = 31
        Me.lblDenEstadoCivil.Text = "lblDenEstadoCivil"
        '
        'lblDenNacionalidade
        '
        Me.lblDenNacionalidade.AutoSize = True
        Me.lblDenNacionalidade.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenNacionalidade.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDenNacionalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenNacionalidade.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenNacionalidade.Location = New System.Drawing.Point(153, 166)
        Me.lblDenNacionalidade.Name = "lblDenNacionalidade"
        Me.lblDenNacionalidade.Size = New System.Drawing.Size(105, 13)
        Me.lblDenNacionalidade.TabIndex = 30
        Me.lblDenNacionalidade.Text = "lblDenNacionalidade"
        '
        'f77CadPreposto
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(515, 615)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.SSTab1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadPreposto"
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
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDados.ResumeLayout(False)
        Me.fraDados.PerformLayout()
        Me.fraRG.ResumeLayout(False)
        Me.fraRG.PerformLayout()
        Me.fraEndereço.ResumeLayout(False)
        Me.fraEndereço.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label0 As VBLibrary.VB6Label
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents txtCodPreposto As VBLibrary.VB6TextBox
    Public WithEvents chkUtilizaColaboradorCadastro As VBLibrary.VB6CheckBox
    Public WithEvents fraDados As VBLibrary.VB6Frame
    Public WithEvents txtNomeExtenso As VBLibrary.VB6TextBox
    Public WithEvents fraRG As VBLibrary.VB6Frame
    Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
    Public WithEvents txtDIEstado As VBLibrary.VB6TextBox
    Public WithEvents txtDIOrgaoEmissor As VBLibrary.VB6TextBox
    Public WithEvents txtDINumero As VBLibrary.VB6TextBox
    Public WithEvents mskDIDtEmissao As VBLibrary.VB6MaskEdBox
    Public WithEvents lblDIEstado As VBLibrary.VB6Label
    Public WithEvents lblDIOrgaoEmissor As VBLibrary.VB6Label
    Public WithEvents lblDIDtEmissao As VBLibrary.VB6Label
    Public WithEvents llblDINumero As VBLibrary.VB6Label
    Public WithEvents txtNacionalidade As VBLibrary.VB6TextBox
    Public WithEvents txtEstadoCivil As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
    Public WithEvents fraEndereço As VBLibrary.VB6Frame
    Public WithEvents txtEndRua As VBLibrary.VB6TextBox
    Public WithEvents txtEndNumero As VBLibrary.VB6TextBox
    Public WithEvents txtEndComplem As VBLibrary.VB6TextBox
    Public WithEvents txtEndBairro As VBLibrary.VB6TextBox
    Public WithEvents txtEndCidade As VBLibrary.VB6TextBox
    Public WithEvents txtEndEstado As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist_003 As VBLibrary.VB6CommandButton
    Public WithEvents mskEndCEP As VBLibrary.VB6MaskEdBox
    Public WithEvents lblEndRua As VBLibrary.VB6Label
    Public WithEvents lblEndNumero As VBLibrary.VB6Label
    Public WithEvents lblEndComplem As VBLibrary.VB6Label
    Public WithEvents lblEndBairro As VBLibrary.VB6Label
    Public WithEvents lblEndCidade As VBLibrary.VB6Label
    Public WithEvents lblEndEstado As VBLibrary.VB6Label
    Public WithEvents lblEndCEP As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents mskCPFNumeroDigito As VBLibrary.VB6MaskEdBox
    Public WithEvents lblCPFNumeroDigito As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblNacionalidade As VBLibrary.VB6Label
    Public WithEvents lblEstadoCivil As VBLibrary.VB6Label
    Public WithEvents lblDenEstadoCivil As VBLibrary.VB6Label
    Public WithEvents lblDenNacionalidade As VBLibrary.VB6Label
End Class
