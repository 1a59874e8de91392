<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadEndereco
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77CadEndereco))
Me.PL1 = New CRPLst80.PL()
Me.picTitulo = New VBLibrary.VB6PictureBox()
Me.lblTitulo = New VBLibrary.VB6Label()
Me.lblSubtitulo = New VBLibrary.VB6Label()
Me.CRTBAR1 = New CRToolBar80.CRTBAR()
Me.SSTab1 = New VBLibrary.VB6SSTab()
Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
Me.grGrid = New VBLibrary.VB6MSFlexGrid()
Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
Me.txCodigo = New VBLibrary.VB6TextBox()
Me.txCEP = New VBLibrary.VB6MaskEdBox()
Me.cmdPLst = New VBLibrary.VB6CommandButton()
Me.txFax = New VBLibrary.VB6TextBox()
Me.txCelulares = New VBLibrary.VB6TextBox()
Me.txTelefones = New VBLibrary.VB6TextBox()
Me.txDDD = New VBLibrary.VB6TextBox()
Me.txEstado = New VBLibrary.VB6TextBox()
Me.txMunicipio = New VBLibrary.VB6TextBox()
Me.txBairro = New VBLibrary.VB6TextBox()
Me.txComplemento = New VBLibrary.VB6TextBox()
Me.txNumero = New VBLibrary.VB6TextBox()
Me.txLogradouro = New VBLibrary.VB6TextBox()
Me.Label11 = New VBLibrary.VB6Label()
Me.Label10 = New VBLibrary.VB6Label()
Me.Label9 = New VBLibrary.VB6Label()
Me.Label8 = New VBLibrary.VB6Label()
Me.Label7 = New VBLibrary.VB6Label()
Me.Label6 = New VBLibrary.VB6Label()
Me.Label5 = New VBLibrary.VB6Label()
Me.Label4 = New VBLibrary.VB6Label()
Me.Label3 = New VBLibrary.VB6Label()
Me.Label2 = New VBLibrary.VB6Label()
Me.Label1 = New VBLibrary.VB6Label()
Me.Label0 = New VBLibrary.VB6Label()
CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
Me.picTitulo.SuspendLayout()
CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SSTab1.SuspendLayout()
Me.SSTab1_TabPage0.SuspendLayout()
CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SSTab1_TabPage1.SuspendLayout()
Me.SuspendLayout()
'
'PL1
'
Me.PL1.AutoRedraw = True
Me.PL1.BackColor = System.Drawing.SystemColors.Control
Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.PL1.InvisibleAtRuntime = True
Me.PL1.KeyPreview = True
Me.PL1.Location = New System.Drawing.Point(544, 92)
Me.PL1.Name = "PL1"
Me.PL1.Size = New System.Drawing.Size(22, 22)
Me.PL1.TabIndex = 0
'
'picTitulo
'
Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
Me.picTitulo.Controls.Add(Me.lblTitulo)
Me.picTitulo.Controls.Add(Me.lblSubtitulo)
Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
Me.picTitulo.Location = New System.Drawing.Point(0, 0)
Me.picTitulo.Name = "picTitulo"
Me.picTitulo.Size = New System.Drawing.Size(583, 49)
Me.picTitulo.TabIndex = 13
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
Me.lblTitulo.Size = New System.Drawing.Size(67, 13)
Me.lblTitulo.TabIndex = 16
Me.lblTitulo.Text = "Endereços"
'
'lblSubtitulo
'
Me.lblSubtitulo.AutoSize = True
Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
Me.lblSubtitulo.Name = "lblSubtitulo"
Me.lblSubtitulo.Size = New System.Drawing.Size(243, 13)
Me.lblSubtitulo.TabIndex = 15
Me.lblSubtitulo.Text = "Cadastro de Endereços de Advogados/Escritórios"
'
'CRTBAR1
'
Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
Me.CRTBAR1.AutoRedraw = True
Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
Me.CRTBAR1.Name = "CRTBAR1"
Me.CRTBAR1.Size = New System.Drawing.Size(583, 39)
Me.CRTBAR1.TabIndex = 14
'
'SSTab1
'
Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
Me.SSTab1.Enabled = False
Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
Me.SSTab1.Location = New System.Drawing.Point(6, 96)
Me.SSTab1.Multiline = True
Me.SSTab1.Name = "SSTab1"
Me.SSTab1.SelectedIndex = 0
Me.SSTab1.ShowToolTips = True
Me.SSTab1.Size = New System.Drawing.Size(572, 286)
Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
Me.SSTab1.Tab = 0
Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
Me.SSTab1.TabIndex = 17
Me.SSTab1.TabMaxWidth = 0.0!
'
'SSTab1_TabPage0
'
Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
Me.SSTab1_TabPage0.Size = New System.Drawing.Size(564, 258)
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
Me.grGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
Me.grGrid.Size = New System.Drawing.Size(549, 241)
Me.grGrid.TabIndex = 18
'
'SSTab1_TabPage1
'
Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
Me.SSTab1_TabPage1.Controls.Add(Me.txCodigo)
Me.SSTab1_TabPage1.Controls.Add(Me.txCEP)
Me.SSTab1_TabPage1.Controls.Add(Me.cmdPLst)
Me.SSTab1_TabPage1.Controls.Add(Me.txFax)
Me.SSTab1_TabPage1.Controls.Add(Me.txCelulares)
Me.SSTab1_TabPage1.Controls.Add(Me.txTelefones)
Me.SSTab1_TabPage1.Controls.Add(Me.txDDD)
Me.SSTab1_TabPage1.Controls.Add(Me.txEstado)
Me.SSTab1_TabPage1.Controls.Add(Me.txMunicipio)
Me.SSTab1_TabPage1.Controls.Add(Me.txBairro)
Me.SSTab1_TabPage1.Controls.Add(Me.txComplemento)
Me.SSTab1_TabPage1.Controls.Add(Me.txNumero)
Me.SSTab1_TabPage1.Controls.Add(Me.txLogradouro)
Me.SSTab1_TabPage1.Controls.Add(Me.Label11)
Me.SSTab1_TabPage1.Controls.Add(Me.Label10)
Me.SSTab1_TabPage1.Controls.Add(Me.Label9)
Me.SSTab1_TabPage1.Controls.Add(Me.Label8)
Me.SSTab1_TabPage1.Controls.Add(Me.Label7)
Me.SSTab1_TabPage1.Controls.Add(Me.Label6)
Me.SSTab1_TabPage1.Controls.Add(Me.Label5)
Me.SSTab1_TabPage1.Controls.Add(Me.Label4)
Me.SSTab1_TabPage1.Controls.Add(Me.Label3)
Me.SSTab1_TabPage1.Controls.Add(Me.Label2)
Me.SSTab1_TabPage1.Controls.Add(Me.Label1)
Me.SSTab1_TabPage1.Controls.Add(Me.Label0)
Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
Me.SSTab1_TabPage1.Size = New System.Drawing.Size(564, 258)
Me.SSTab1_TabPage1.TabIndex = 1
Me.SSTab1_TabPage1.Text = "Edição"
'
'txCodigo
'
Me.txCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txCodigo.Location = New System.Drawing.Point(75, 7)
Me.txCodigo.MaxLength = 4
Me.txCodigo.Name = "txCodigo"
Me.txCodigo.Size = New System.Drawing.Size(61, 20)
Me.txCodigo.TabIndex = 0
'
'txCEP
'
Me.txCEP.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
Me.txCEP.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
Me.txCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txCEP.HidePromptOnLeave = True
Me.txCEP.Location = New System.Drawing.Point(188, 154)
Me.txCEP.Mask = "#####-###"
Me.txCEP.Name = "txCEP"
Me.txCEP.ResetOnPrompt = False
Me.txCEP.ResetOnSpace = False
Me.txCEP.Size = New System.Drawing.Size(69, 20)
Me.txCEP.TabIndex = 8
Me.txCEP.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
'
'cmdPLst
'
Me.cmdPLst.BackColor = System.Drawing.SystemColors.Control
Me.cmdPLst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdPLst.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdPLst.Location = New System.Drawing.Point(106, 153)
Me.cmdPLst.Name = "cmdPLst"
Me.cmdPLst.Size = New System.Drawing.Size(24, 22)
Me.cmdPLst.TabIndex = 7
Me.cmdPLst.Text = "..."
Me.cmdPLst.UseVisualStyleBackColor = False
'
'txFax
'
Me.txFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txFax.Location = New System.Drawing.Point(75, 226)
Me.txFax.MaxLength = 20
Me.txFax.Name = "txFax"
Me.txFax.Size = New System.Drawing.Size(260, 20)
Me.txFax.TabIndex = 12
'
'txCelulares
'
Me.txCelulares.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txCelulares.Location = New System.Drawing.Point(75, 202)
Me.txCelulares.MaxLength = 70
Me.txCelulares.Name = "txCelulares"
Me.txCelulares.Size = New System.Drawing.Size(394, 20)
Me.txCelulares.TabIndex = 11
'
'txTelefones
'
Me.txTelefones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txTelefones.Location = New System.Drawing.Point(75, 178)
Me.txTelefones.MaxLength = 70
Me.txTelefones.Name = "txTelefones"
Me.txTelefones.Size = New System.Drawing.Size(394, 20)
Me.txTelefones.TabIndex = 10
'
'txDDD
'
Me.txDDD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txDDD.Location = New System.Drawing.Point(356, 154)
Me.txDDD.MaxLength = 5
Me.txDDD.Name = "txDDD"
Me.txDDD.Size = New System.Drawing.Size(33, 20)
Me.txDDD.TabIndex = 9
'
'txEstado
'
Me.txEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txEstado.Location = New System.Drawing.Point(75, 154)
Me.txEstado.MaxLength = 2
Me.txEstado.Name = "txEstado"
Me.txEstado.Size = New System.Drawing.Size(26, 20)
Me.txEstado.TabIndex = 6
'
'txMunicipio
'
Me.txMunicipio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txMunicipio.Location = New System.Drawing.Point(75, 130)
Me.txMunicipio.MaxLength = 70
Me.txMunicipio.Name = "txMunicipio"
Me.txMunicipio.Size = New System.Drawing.Size(394, 20)
Me.txMunicipio.TabIndex = 5
'
'txBairro
'
Me.txBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txBairro.Location = New System.Drawing.Point(75, 106)
Me.txBairro.MaxLength = 30
Me.txBairro.Name = "txBairro"
Me.txBairro.Size = New System.Drawing.Size(286, 20)
Me.txBairro.TabIndex = 4
'
'txComplemento
'
Me.txComplemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txComplemento.Location = New System.Drawing.Point(75, 82)
Me.txComplemento.MaxLength = 20
Me.txComplemento.Name = "txComplemento"
Me.txComplemento.Size = New System.Drawing.Size(260, 20)
Me.txComplemento.TabIndex = 3
'
'txNumero
'
Me.txNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txNumero.Location = New System.Drawing.Point(75, 57)
Me.txNumero.MaxLength = 5
Me.txNumero.Name = "txNumero"
Me.txNumero.Size = New System.Drawing.Size(65, 20)
Me.txNumero.TabIndex = 2
'
'txLogradouro
'
Me.txLogradouro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txLogradouro.Location = New System.Drawing.Point(75, 32)
Me.txLogradouro.MaxLength = 70
Me.txLogradouro.Name = "txLogradouro"
Me.txLogradouro.Size = New System.Drawing.Size(394, 20)
Me.txLogradouro.TabIndex = 1
'
'Label11
'
Me.Label11.AutoSize = True
Me.Label11.BackColor = System.Drawing.SystemColors.Control
Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label11.Location = New System.Drawing.Point(48, 229)
Me.Label11.Name = "Label11"
Me.Label11.Size = New System.Drawing.Size(24, 13)
Me.Label11.TabIndex = 30
Me.Label11.Text = "Fax"
'
'Label10
'
Me.Label10.AutoSize = True
Me.Label10.BackColor = System.Drawing.SystemColors.Control
Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label10.Location = New System.Drawing.Point(23, 205)
Me.Label10.Name = "Label10"
Me.Label10.Size = New System.Drawing.Size(50, 13)
Me.Label10.TabIndex = 29
Me.Label10.Text = "Celulares"
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.BackColor = System.Drawing.SystemColors.Control
Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label9.Location = New System.Drawing.Point(19, 181)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(54, 13)
Me.Label9.TabIndex = 28
Me.Label9.Text = "Telefones"
'
'Label8
'
Me.Label8.AutoSize = True
Me.Label8.BackColor = System.Drawing.SystemColors.Control
Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label8.Location = New System.Drawing.Point(323, 157)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(31, 13)
Me.Label8.TabIndex = 27
Me.Label8.Text = "DDD"
'
'Label7
'
Me.Label7.AutoSize = True
Me.Label7.BackColor = System.Drawing.SystemColors.Control
Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.Location = New System.Drawing.Point(157, 157)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(28, 13)
Me.Label7.TabIndex = 26
Me.Label7.Text = "CEP"
'
'Label6
'
Me.Label6.AutoSize = True
Me.Label6.BackColor = System.Drawing.SystemColors.Control
Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label6.Location = New System.Drawing.Point(32, 157)
Me.Label6.Name = "Label6"
Me.Label6.Size = New System.Drawing.Size(40, 13)
Me.Label6.TabIndex = 25
Me.Label6.Text = "Estado"
'
'Label5
'
Me.Label5.AutoSize = True
Me.Label5.BackColor = System.Drawing.SystemColors.Control
Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(19, 133)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(54, 13)
Me.Label5.TabIndex = 24
Me.Label5.Text = "Município"
'
'Label4
'
Me.Label4.AutoSize = True
Me.Label4.BackColor = System.Drawing.SystemColors.Control
Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.Location = New System.Drawing.Point(39, 109)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(34, 13)
Me.Label4.TabIndex = 23
Me.Label4.Text = "Bairro"
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.BackColor = System.Drawing.SystemColors.Control
Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(2, 85)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(71, 13)
Me.Label3.TabIndex = 22
Me.Label3.Text = "Complemento"
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(28, 60)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(44, 13)
Me.Label2.TabIndex = 21
Me.Label2.Text = "Número"
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(12, 35)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(61, 13)
Me.Label1.TabIndex = 20
Me.Label1.Text = "Logradouro"
'
'Label0
'
Me.Label0.AutoSize = True
Me.Label0.BackColor = System.Drawing.SystemColors.Control
Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label0.Location = New System.Drawing.Point(32, 10)
Me.Label0.Name = "Label0"
Me.Label0.Size = New System.Drawing.Size(40, 13)
Me.Label0.TabIndex = 19
Me.Label0.Text = "Código"
'
'f77CadEndereco
'
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
Me.AutoSize = True
Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
Me.ClientSize = New System.Drawing.Size(583, 385)
Me.Controls.Add(Me.CRTBAR1)
Me.Controls.Add(Me.picTitulo)
Me.Controls.Add(Me.PL1)
Me.Controls.Add(Me.SSTab1)
Me.HelpContextID = 170102010
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(0, 4)
Me.MaxButton = False
Me.MDIChild = True
Me.MinButton = False
Me.MinimizeBox = False
Me.Name = "f77CadEndereco"
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Cadastros"
CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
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
Me.ResumeLayout(False)

End Sub
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents txCodigo As VBLibrary.VB6TextBox
    Public WithEvents txCEP As VBLibrary.VB6MaskEdBox
    Public WithEvents cmdPLst As VBLibrary.VB6CommandButton
    Public WithEvents txFax As VBLibrary.VB6TextBox
    Public WithEvents txCelulares As VBLibrary.VB6TextBox
    Public WithEvents txTelefones As VBLibrary.VB6TextBox
    Public WithEvents txDDD As VBLibrary.VB6TextBox
    Public WithEvents txEstado As VBLibrary.VB6TextBox
    Public WithEvents txMunicipio As VBLibrary.VB6TextBox
    Public WithEvents txBairro As VBLibrary.VB6TextBox
    Public WithEvents txComplemento As VBLibrary.VB6TextBox
    Public WithEvents txNumero As VBLibrary.VB6TextBox
    Public WithEvents txLogradouro As VBLibrary.VB6TextBox
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label0 As VBLibrary.VB6Label
End Class
