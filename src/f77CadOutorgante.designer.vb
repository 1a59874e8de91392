<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadOutorgante
  Inherits VBLibrary.VB6Form

  'Form overrides dispose to clean up the component list.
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

  'Required by the Visual Basic Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Visual Basic Form Designer
  'It can be modified using the Visual Basic Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77CadOutorgante))
    Me.picTitulo = New VBLibrary.VB6PictureBox
    Me.lblTitulo = New VBLibrary.VB6Label
    Me.lblSubtitulo = New VBLibrary.VB6Label
    Me.CRTBAR1 = New CRToolBar80.CRTBAR
    Me.SSTab1 = New VBLibrary.VB6SSTab
    Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
    Me.grGrid = New VBLibrary.VB6MSFlexGrid
    Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
    Me.Label0 = New VBLibrary.VB6Label
    Me.Label5 = New VBLibrary.VB6Label
    Me.lblNroFilial = New VBLibrary.VB6Label
    Me.PL1 = New CRPLst80.PL
    Me.txtCodOutorgante = New VBLibrary.VB6TextBox
    Me.fraDados = New VBLibrary.VB6Frame
    Me.fraCargo = New VBLibrary.VB6Frame
    Me.txtDenCargo = New VBLibrary.VB6TextBox
    Me.lblDenCargo = New VBLibrary.VB6Label
    Me.txtNomeExtenso = New VBLibrary.VB6TextBox
    Me.fraRG = New VBLibrary.VB6Frame
    Me.cmdPlist_001 = New VBLibrary.VB6CommandButton
    Me.txtDIEstado = New VBLibrary.VB6TextBox
    Me.txtDIOrgaoEmissor = New VBLibrary.VB6TextBox
    Me.txtDINumero = New VBLibrary.VB6TextBox
    Me.mskDIDtEmissao = New VBLibrary.VB6MaskEdBox
    Me.lblDIEstado = New VBLibrary.VB6Label
    Me.lblDIOrgaoEmissor = New VBLibrary.VB6Label
    Me.lblDIDtEmissao = New VBLibrary.VB6Label
    Me.llblDINumero = New VBLibrary.VB6Label
    Me.fraConselho = New VBLibrary.VB6Frame
    Me.txtProfisNomeConselho = New VBLibrary.VB6TextBox
    Me.txtProfisSiglaConselho = New VBLibrary.VB6TextBox
    Me.txtProfisRegiaoConselho = New VBLibrary.VB6TextBox
    Me.txtNroRegProfis = New VBLibrary.VB6TextBox
    Me.lblProfisNomeConselho = New VBLibrary.VB6Label
    Me.lblProfisSiglaConselho = New VBLibrary.VB6Label
    Me.lblProfisRegiaoConselho = New VBLibrary.VB6Label
    Me.lblNroRegProfis = New VBLibrary.VB6Label
    Me.mskCPFNumeroDigito = New VBLibrary.VB6MaskEdBox
    Me.lblCPFNumeroDigito = New VBLibrary.VB6Label
    Me.Label1 = New VBLibrary.VB6Label
    Me.cmdPlist_000 = New VBLibrary.VB6CommandButton
    Me.txtNroFilial = New VBLibrary.VB6TextBox
    CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.picTitulo.SuspendLayout()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SSTab1.SuspendLayout()
    Me.SSTab1_TabPage0.SuspendLayout()
    CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SSTab1_TabPage1.SuspendLayout()
    CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.fraDados.SuspendLayout()
    Me.fraCargo.SuspendLayout()
    Me.fraRG.SuspendLayout()
    Me.fraConselho.SuspendLayout()
    Me.SuspendLayout()
    '
    'picTitulo
    '
    Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
    Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
    Me.picTitulo.Controls.Add(Me.lblTitulo)
    Me.picTitulo.Controls.Add(Me.lblSubtitulo)
    Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
    Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.picTitulo.Location = New System.Drawing.Point(0, 0)
    Me.picTitulo.Name = "picTitulo"
    Me.picTitulo.Size = New System.Drawing.Size(510, 49)
    Me.picTitulo.TabIndex = 0
    '
    'lblTitulo
    '
    Me.lblTitulo.AutoSize = True
    Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
    Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
    Me.lblTitulo.Name = "lblTitulo"
    Me.lblTitulo.Size = New System.Drawing.Size(76, 13)
    Me.lblTitulo.TabIndex = 2
    Me.lblTitulo.Text = "Outorgantes"
    '
    'lblSubtitulo
    '
    Me.lblSubtitulo.AutoSize = True
    Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
    Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
    Me.lblSubtitulo.Name = "lblSubtitulo"
    Me.lblSubtitulo.Size = New System.Drawing.Size(125, 13)
    Me.lblSubtitulo.TabIndex = 1
    Me.lblSubtitulo.Text = "Cadastro de Outorgantes"
    '
    'CRTBAR1
    '
    Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
    Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
    Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
    Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
    Me.CRTBAR1.Name = "CRTBAR1"
    Me.CRTBAR1.Size = New System.Drawing.Size(510, 39)
    Me.CRTBAR1.TabIndex = 3
    '
    'SSTab1
    '
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
    Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
    Me.SSTab1.Location = New System.Drawing.Point(6, 104)
    Me.SSTab1.Multiline = True
    Me.SSTab1.Name = "SSTab1"
    Me.SSTab1.SelectedIndex = 0
    Me.SSTab1.ShowToolTips = True
    Me.SSTab1.Size = New System.Drawing.Size(499, 411)
    Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
    Me.SSTab1.Tab = CType(0, Short)
    Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
    Me.SSTab1.TabIndex = 4
    Me.SSTab1.TabMaxWidth = 0
    '
    'SSTab1_TabPage0
    '
    Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
    Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
    Me.SSTab1_TabPage0.Size = New System.Drawing.Size(491, 383)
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
    Me.grGrid.GridLineWidth = 0
    Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
    Me.grGrid.Location = New System.Drawing.Point(8, 8)
    Me.grGrid.Name = "grGrid"
    Me.grGrid.Redraw = False
    Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
    Me.grGrid.Size = New System.Drawing.Size(483, 375)
    Me.grGrid.TabIndex = 5
    '
    'SSTab1_TabPage1
    '
    Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage1.Controls.Add(Me.Label0)
    Me.SSTab1_TabPage1.Controls.Add(Me.Label5)
    Me.SSTab1_TabPage1.Controls.Add(Me.lblNroFilial)
    Me.SSTab1_TabPage1.Controls.Add(Me.PL1)
    Me.SSTab1_TabPage1.Controls.Add(Me.txtCodOutorgante)
    Me.SSTab1_TabPage1.Controls.Add(Me.fraDados)
    Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_000)
    Me.SSTab1_TabPage1.Controls.Add(Me.txtNroFilial)
    Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
    Me.SSTab1_TabPage1.Size = New System.Drawing.Size(491, 383)
    Me.SSTab1_TabPage1.TabIndex = 1
    Me.SSTab1_TabPage1.Text = "..."
    '
    'Label0
    '
    Me.Label0.AutoSize = True
    Me.Label0.BackColor = System.Drawing.SystemColors.Control
    Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label0.Location = New System.Drawing.Point(6, 8)
    Me.Label0.Name = "Label0"
    Me.Label0.Size = New System.Drawing.Size(40, 13)
    Me.Label0.TabIndex = 7
    Me.Label0.Text = "Código"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.SystemColors.Control
    Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.Location = New System.Drawing.Point(118, 8)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(27, 13)
    Me.Label5.TabIndex = 37
    Me.Label5.Text = "Filial"
    '
    'lblNroFilial
    '
    Me.lblNroFilial.BackColor = System.Drawing.SystemColors.Control
    Me.lblNroFilial.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblNroFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNroFilial.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblNroFilial.Location = New System.Drawing.Point(190, 30)
    Me.lblNroFilial.Name = "lblNroFilial"
    Me.lblNroFilial.Size = New System.Drawing.Size(299, 13)
    Me.lblNroFilial.TabIndex = 38
    Me.lblNroFilial.Text = "lblNroFilial"
    '
    'PL1
    '
    Me.PL1.BackColor = System.Drawing.SystemColors.Control
    Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PL1.InvisibleAtRuntime = True
    Me.PL1.KeyPreview = True
    Me.PL1.Location = New System.Drawing.Point(87, 23)
    Me.PL1.Name = "PL1"
    Me.PL1.Size = New System.Drawing.Size(22, 22)
    Me.PL1.TabIndex = 39
    '
    'txtCodOutorgante
    '
    Me.txtCodOutorgante.Enabled = False
    Me.txtCodOutorgante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCodOutorgante.Location = New System.Drawing.Point(8, 26)
    Me.txtCodOutorgante.MaxLength = 10
    Me.txtCodOutorgante.Name = "txtCodOutorgante"
    Me.txtCodOutorgante.Size = New System.Drawing.Size(73, 20)
    Me.txtCodOutorgante.TabIndex = 6
    '
    'fraDados
    '
    Me.fraDados.BackColor = System.Drawing.SystemColors.Control
    Me.fraDados.Controls.Add(Me.fraCargo)
    Me.fraDados.Controls.Add(Me.txtNomeExtenso)
    Me.fraDados.Controls.Add(Me.fraRG)
    Me.fraDados.Controls.Add(Me.fraConselho)
    Me.fraDados.Controls.Add(Me.mskCPFNumeroDigito)
    Me.fraDados.Controls.Add(Me.lblCPFNumeroDigito)
    Me.fraDados.Controls.Add(Me.Label1)
    Me.fraDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fraDados.ForeColor = System.Drawing.SystemColors.ControlText
    Me.fraDados.Location = New System.Drawing.Point(8, 60)
    Me.fraDados.Name = "fraDados"
    Me.fraDados.Size = New System.Drawing.Size(481, 321)
    Me.fraDados.TabIndex = 8
    Me.fraDados.TabStop = False
    Me.fraDados.Text = "Dados"
    '
    'fraCargo
    '
    Me.fraCargo.BackColor = System.Drawing.SystemColors.Control
    Me.fraCargo.Controls.Add(Me.txtDenCargo)
    Me.fraCargo.Controls.Add(Me.lblDenCargo)
    Me.fraCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fraCargo.ForeColor = System.Drawing.Color.Blue
    Me.fraCargo.Location = New System.Drawing.Point(8, 252)
    Me.fraCargo.Name = "fraCargo"
    Me.fraCargo.Size = New System.Drawing.Size(465, 60)
    Me.fraCargo.TabIndex = 32
    Me.fraCargo.TabStop = False
    Me.fraCargo.Text = "Cargo"
    '
    'txtDenCargo
    '
    Me.txtDenCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDenCargo.Location = New System.Drawing.Point(8, 32)
    Me.txtDenCargo.MaxLength = 128
    Me.txtDenCargo.Name = "txtDenCargo"
    Me.txtDenCargo.Size = New System.Drawing.Size(449, 20)
    Me.txtDenCargo.TabIndex = 34
    '
    'lblDenCargo
    '
    Me.lblDenCargo.AutoSize = True
    Me.lblDenCargo.BackColor = System.Drawing.SystemColors.Control
    Me.lblDenCargo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblDenCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDenCargo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDenCargo.Location = New System.Drawing.Point(6, 16)
    Me.lblDenCargo.Name = "lblDenCargo"
    Me.lblDenCargo.Size = New System.Drawing.Size(35, 13)
    Me.lblDenCargo.TabIndex = 33
    Me.lblDenCargo.Text = "Nome"
    '
    'txtNomeExtenso
    '
    Me.txtNomeExtenso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNomeExtenso.Location = New System.Drawing.Point(8, 33)
    Me.txtNomeExtenso.MaxLength = 70
    Me.txtNomeExtenso.Name = "txtNomeExtenso"
    Me.txtNomeExtenso.Size = New System.Drawing.Size(369, 20)
    Me.txtNomeExtenso.TabIndex = 28
    '
    'fraRG
    '
    Me.fraRG.BackColor = System.Drawing.SystemColors.Control
    Me.fraRG.Controls.Add(Me.cmdPlist_001)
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
    Me.fraRG.TabIndex = 18
    Me.fraRG.TabStop = False
    Me.fraRG.Text = "Documento de Identidade"
    '
    'cmdPlist_001
    '
    Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPlist_001.DisabledPicture = CType(resources.GetObject("cmdPlist_001.DisabledPicture"), System.Drawing.Image)
    Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPlist_001.Location = New System.Drawing.Point(434, 31)
    Me.cmdPlist_001.Name = "cmdPlist_001"
    Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
    Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
    Me.cmdPlist_001.TabIndex = 22
    Me.cmdPlist_001.Text = "..."
    Me.cmdPlist_001.UseVisualStyleBackColor = False
    '
    'txtDIEstado
    '
    Me.txtDIEstado.Enabled = False
    Me.txtDIEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDIEstado.Location = New System.Drawing.Point(404, 32)
    Me.txtDIEstado.MaxLength = 2
    Me.txtDIEstado.Name = "txtDIEstado"
    Me.txtDIEstado.Size = New System.Drawing.Size(27, 20)
    Me.txtDIEstado.TabIndex = 21
    Me.txtDIEstado.Tag = "ESTADO"
    '
    'txtDIOrgaoEmissor
    '
    Me.txtDIOrgaoEmissor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDIOrgaoEmissor.Location = New System.Drawing.Point(261, 32)
    Me.txtDIOrgaoEmissor.Name = "txtDIOrgaoEmissor"
    Me.txtDIOrgaoEmissor.Size = New System.Drawing.Size(121, 20)
    Me.txtDIOrgaoEmissor.TabIndex = 20
    '
    'txtDINumero
    '
    Me.txtDINumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDINumero.Location = New System.Drawing.Point(8, 32)
    Me.txtDINumero.MaxLength = 10
    Me.txtDINumero.Name = "txtDINumero"
    Me.txtDINumero.Size = New System.Drawing.Size(121, 20)
    Me.txtDINumero.TabIndex = 19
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
    Me.mskDIDtEmissao.TabIndex = 23
    Me.mskDIDtEmissao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    '
    'lblDIEstado
    '
    Me.lblDIEstado.AutoSize = True
    Me.lblDIEstado.BackColor = System.Drawing.SystemColors.Control
    Me.lblDIEstado.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblDIEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDIEstado.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDIEstado.Location = New System.Drawing.Point(402, 16)
    Me.lblDIEstado.Name = "lblDIEstado"
    Me.lblDIEstado.Size = New System.Drawing.Size(21, 13)
    Me.lblDIEstado.TabIndex = 27
    Me.lblDIEstado.Text = "UF"
    '
    'lblDIOrgaoEmissor
    '
    Me.lblDIOrgaoEmissor.AutoSize = True
    Me.lblDIOrgaoEmissor.BackColor = System.Drawing.SystemColors.Control
    Me.lblDIOrgaoEmissor.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblDIOrgaoEmissor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDIOrgaoEmissor.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDIOrgaoEmissor.Location = New System.Drawing.Point(259, 16)
    Me.lblDIOrgaoEmissor.Name = "lblDIOrgaoEmissor"
    Me.lblDIOrgaoEmissor.Size = New System.Drawing.Size(75, 13)
    Me.lblDIOrgaoEmissor.TabIndex = 26
    Me.lblDIOrgaoEmissor.Text = "Orgão Emissor"
    '
    'lblDIDtEmissao
    '
    Me.lblDIDtEmissao.AutoSize = True
    Me.lblDIDtEmissao.BackColor = System.Drawing.SystemColors.Control
    Me.lblDIDtEmissao.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblDIDtEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDIDtEmissao.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDIDtEmissao.Location = New System.Drawing.Point(152, 16)
    Me.lblDIDtEmissao.Name = "lblDIDtEmissao"
    Me.lblDIDtEmissao.Size = New System.Drawing.Size(87, 13)
    Me.lblDIDtEmissao.TabIndex = 25
    Me.lblDIDtEmissao.Text = "Data de Emissão"
    '
    'llblDINumero
    '
    Me.llblDINumero.AutoSize = True
    Me.llblDINumero.BackColor = System.Drawing.SystemColors.Control
    Me.llblDINumero.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.llblDINumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.llblDINumero.ForeColor = System.Drawing.SystemColors.ControlText
    Me.llblDINumero.Location = New System.Drawing.Point(5, 16)
    Me.llblDINumero.Name = "llblDINumero"
    Me.llblDINumero.Size = New System.Drawing.Size(44, 13)
    Me.llblDINumero.TabIndex = 24
    Me.llblDINumero.Text = "Número"
    '
    'fraConselho
    '
    Me.fraConselho.BackColor = System.Drawing.SystemColors.Control
    Me.fraConselho.Controls.Add(Me.txtProfisNomeConselho)
    Me.fraConselho.Controls.Add(Me.txtProfisSiglaConselho)
    Me.fraConselho.Controls.Add(Me.txtProfisRegiaoConselho)
    Me.fraConselho.Controls.Add(Me.txtNroRegProfis)
    Me.fraConselho.Controls.Add(Me.lblProfisNomeConselho)
    Me.fraConselho.Controls.Add(Me.lblProfisSiglaConselho)
    Me.fraConselho.Controls.Add(Me.lblProfisRegiaoConselho)
    Me.fraConselho.Controls.Add(Me.lblNroRegProfis)
    Me.fraConselho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fraConselho.ForeColor = System.Drawing.Color.Blue
    Me.fraConselho.Location = New System.Drawing.Point(8, 136)
    Me.fraConselho.Name = "fraConselho"
    Me.fraConselho.Size = New System.Drawing.Size(465, 105)
    Me.fraConselho.TabIndex = 9
    Me.fraConselho.TabStop = False
    Me.fraConselho.Text = "Conselho Profissional"
    '
    'txtProfisNomeConselho
    '
    Me.txtProfisNomeConselho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtProfisNomeConselho.Location = New System.Drawing.Point(8, 32)
    Me.txtProfisNomeConselho.MaxLength = 128
    Me.txtProfisNomeConselho.Name = "txtProfisNomeConselho"
    Me.txtProfisNomeConselho.Size = New System.Drawing.Size(449, 20)
    Me.txtProfisNomeConselho.TabIndex = 13
    '
    'txtProfisSiglaConselho
    '
    Me.txtProfisSiglaConselho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtProfisSiglaConselho.Location = New System.Drawing.Point(8, 75)
    Me.txtProfisSiglaConselho.MaxLength = 10
    Me.txtProfisSiglaConselho.Name = "txtProfisSiglaConselho"
    Me.txtProfisSiglaConselho.Size = New System.Drawing.Size(80, 20)
    Me.txtProfisSiglaConselho.TabIndex = 12
    '
    'txtProfisRegiaoConselho
    '
    Me.txtProfisRegiaoConselho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtProfisRegiaoConselho.Location = New System.Drawing.Point(97, 75)
    Me.txtProfisRegiaoConselho.MaxLength = 40
    Me.txtProfisRegiaoConselho.Name = "txtProfisRegiaoConselho"
    Me.txtProfisRegiaoConselho.Size = New System.Drawing.Size(198, 20)
    Me.txtProfisRegiaoConselho.TabIndex = 11
    '
    'txtNroRegProfis
    '
    Me.txtNroRegProfis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNroRegProfis.Location = New System.Drawing.Point(304, 75)
    Me.txtNroRegProfis.MaxLength = 20
    Me.txtNroRegProfis.Name = "txtNroRegProfis"
    Me.txtNroRegProfis.Size = New System.Drawing.Size(153, 20)
    Me.txtNroRegProfis.TabIndex = 10
    '
    'lblProfisNomeConselho
    '
    Me.lblProfisNomeConselho.AutoSize = True
    Me.lblProfisNomeConselho.BackColor = System.Drawing.SystemColors.Control
    Me.lblProfisNomeConselho.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblProfisNomeConselho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblProfisNomeConselho.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblProfisNomeConselho.Location = New System.Drawing.Point(6, 16)
    Me.lblProfisNomeConselho.Name = "lblProfisNomeConselho"
    Me.lblProfisNomeConselho.Size = New System.Drawing.Size(35, 13)
    Me.lblProfisNomeConselho.TabIndex = 17
    Me.lblProfisNomeConselho.Text = "Nome"
    '
    'lblProfisSiglaConselho
    '
    Me.lblProfisSiglaConselho.AutoSize = True
    Me.lblProfisSiglaConselho.BackColor = System.Drawing.SystemColors.Control
    Me.lblProfisSiglaConselho.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblProfisSiglaConselho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblProfisSiglaConselho.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblProfisSiglaConselho.Location = New System.Drawing.Point(6, 59)
    Me.lblProfisSiglaConselho.Name = "lblProfisSiglaConselho"
    Me.lblProfisSiglaConselho.Size = New System.Drawing.Size(33, 13)
    Me.lblProfisSiglaConselho.TabIndex = 16
    Me.lblProfisSiglaConselho.Text = "Sigla "
    '
    'lblProfisRegiaoConselho
    '
    Me.lblProfisRegiaoConselho.AutoSize = True
    Me.lblProfisRegiaoConselho.BackColor = System.Drawing.SystemColors.Control
    Me.lblProfisRegiaoConselho.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblProfisRegiaoConselho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblProfisRegiaoConselho.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblProfisRegiaoConselho.Location = New System.Drawing.Point(95, 59)
    Me.lblProfisRegiaoConselho.Name = "lblProfisRegiaoConselho"
    Me.lblProfisRegiaoConselho.Size = New System.Drawing.Size(41, 13)
    Me.lblProfisRegiaoConselho.TabIndex = 15
    Me.lblProfisRegiaoConselho.Text = "Região"
    '
    'lblNroRegProfis
    '
    Me.lblNroRegProfis.AutoSize = True
    Me.lblNroRegProfis.BackColor = System.Drawing.SystemColors.Control
    Me.lblNroRegProfis.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblNroRegProfis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNroRegProfis.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblNroRegProfis.Location = New System.Drawing.Point(302, 59)
    Me.lblNroRegProfis.Name = "lblNroRegProfis"
    Me.lblNroRegProfis.Size = New System.Drawing.Size(86, 13)
    Me.lblNroRegProfis.TabIndex = 14
    Me.lblNroRegProfis.Text = "Número Registro"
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
    Me.mskCPFNumeroDigito.TabIndex = 29
    Me.mskCPFNumeroDigito.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    '
    'lblCPFNumeroDigito
    '
    Me.lblCPFNumeroDigito.AutoSize = True
    Me.lblCPFNumeroDigito.BackColor = System.Drawing.SystemColors.Control
    Me.lblCPFNumeroDigito.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblCPFNumeroDigito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCPFNumeroDigito.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblCPFNumeroDigito.Location = New System.Drawing.Point(384, 16)
    Me.lblCPFNumeroDigito.Name = "lblCPFNumeroDigito"
    Me.lblCPFNumeroDigito.Size = New System.Drawing.Size(27, 13)
    Me.lblCPFNumeroDigito.TabIndex = 31
    Me.lblCPFNumeroDigito.Text = "CPF"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(6, 16)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(35, 13)
    Me.Label1.TabIndex = 30
    Me.Label1.Text = "Nome"
    '
    'cmdPlist_000
    '
    Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPlist_000.DisabledPicture = CType(resources.GetObject("cmdPlist_000.DisabledPicture"), System.Drawing.Image)
    Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPlist_000.Location = New System.Drawing.Point(163, 25)
    Me.cmdPlist_000.Name = "cmdPlist_000"
    Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
    Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
    Me.cmdPlist_000.TabIndex = 35
    Me.cmdPlist_000.Text = "..."
    Me.cmdPlist_000.UseVisualStyleBackColor = False
    '
    'txtNroFilial
    '
    Me.txtNroFilial.Enabled = False
    Me.txtNroFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNroFilial.Location = New System.Drawing.Point(120, 26)
    Me.txtNroFilial.MaxLength = 5
    Me.txtNroFilial.Name = "txtNroFilial"
    Me.txtNroFilial.Size = New System.Drawing.Size(40, 20)
    Me.txtNroFilial.TabIndex = 36
    Me.txtNroFilial.TabStop = False
    '
    'f77CadOutorgante
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.AutoSize = True
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
    Me.ClientSize = New System.Drawing.Size(510, 520)
    Me.Controls.Add(Me.CRTBAR1)
    Me.Controls.Add(Me.picTitulo)
    Me.Controls.Add(Me.SSTab1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(0, 4)
    Me.MaxButton = False
    Me.MDIChild = True
    Me.MinButton = False
    Me.MinimizeBox = False
    Me.Name = "f77CadOutorgante"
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
    CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.fraDados.ResumeLayout(False)
    Me.fraDados.PerformLayout()
    Me.fraCargo.ResumeLayout(False)
    Me.fraCargo.PerformLayout()
    Me.fraRG.ResumeLayout(False)
    Me.fraRG.PerformLayout()
    Me.fraConselho.ResumeLayout(False)
    Me.fraConselho.PerformLayout()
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
  Public WithEvents Label5 As VBLibrary.VB6Label
  Public WithEvents lblNroFilial As VBLibrary.VB6Label
  Public WithEvents PL1 As CRPLst80.PL
  Public WithEvents txtCodOutorgante As VBLibrary.VB6TextBox
  Public WithEvents fraDados As VBLibrary.VB6Frame
  Public WithEvents fraCargo As VBLibrary.VB6Frame
  Public WithEvents txtDenCargo As VBLibrary.VB6TextBox
  Public WithEvents lblDenCargo As VBLibrary.VB6Label
  Public WithEvents txtNomeExtenso As VBLibrary.VB6TextBox
  Public WithEvents fraRG As VBLibrary.VB6Frame
  Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
  Public WithEvents txtDIEstado As VBLibrary.VB6TextBox
  Public WithEvents txtDIOrgaoEmissor As VBLibrary.VB6TextBox
  Public WithEvents txtDINumero As VBLibrary.VB6TextBox
  Public WithEvents mskDIDtEmissao As VBLibrary.VB6MaskEdBox
  Public WithEvents lblDIEstado As VBLibrary.VB6Label
  Public WithEvents lblDIOrgaoEmissor As VBLibrary.VB6Label
  Public WithEvents lblDIDtEmissao As VBLibrary.VB6Label
  Public WithEvents llblDINumero As VBLibrary.VB6Label
  Public WithEvents fraConselho As VBLibrary.VB6Frame
  Public WithEvents txtProfisNomeConselho As VBLibrary.VB6TextBox
  Public WithEvents txtProfisSiglaConselho As VBLibrary.VB6TextBox
  Public WithEvents txtProfisRegiaoConselho As VBLibrary.VB6TextBox
  Public WithEvents txtNroRegProfis As VBLibrary.VB6TextBox
  Public WithEvents lblProfisNomeConselho As VBLibrary.VB6Label
  Public WithEvents lblProfisSiglaConselho As VBLibrary.VB6Label
  Public WithEvents lblProfisRegiaoConselho As VBLibrary.VB6Label
  Public WithEvents lblNroRegProfis As VBLibrary.VB6Label
  Public WithEvents mskCPFNumeroDigito As VBLibrary.VB6MaskEdBox
  Public WithEvents lblCPFNumeroDigito As VBLibrary.VB6Label
  Public WithEvents Label1 As VBLibrary.VB6Label
  Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
  Public WithEvents txtNroFilial As VBLibrary.VB6TextBox
End Class
