<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadReclamante
    Inherits VBLibrary.VB6Form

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
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents frIdColab As VBLibrary.VB6Frame
    Public WithEvents chkColab As VBLibrary.VB6CheckBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents chkPreponderante As VBLibrary.VB6CheckBox
    Public WithEvents frTerc As VBLibrary.VB6Frame
    Public WithEvents fraEmpresa As VBLibrary.VB6Frame
    Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
    Public WithEvents txtEndEstado As VBLibrary.VB6TextBox
    Public WithEvents txtEndCidade As VBLibrary.VB6TextBox
    Public WithEvents txtEndBairro As VBLibrary.VB6TextBox
    Public WithEvents txtEndComplem As VBLibrary.VB6TextBox
    Public WithEvents txtEndNumero As VBLibrary.VB6TextBox
    Public WithEvents txtEndRua As VBLibrary.VB6TextBox
    Public WithEvents mskCnpj As VBLibrary.VB6MaskEdBox
    Public WithEvents txtRazaoSocial As VBLibrary.VB6TextBox
    Public WithEvents mskEndCEP As VBLibrary.VB6MaskEdBox
    Public WithEvents lblEndCEP As VBLibrary.VB6Label
    Public WithEvents lblEndEstado As VBLibrary.VB6Label
    Public WithEvents lblEndCidade As VBLibrary.VB6Label
    Public WithEvents lblEndBairro As VBLibrary.VB6Label
    Public WithEvents lblEndComplem As VBLibrary.VB6Label
    Public WithEvents lblEndNumero As VBLibrary.VB6Label
    Public WithEvents lblEndRua As VBLibrary.VB6Label
    Public WithEvents lblCnpj As VBLibrary.VB6Label
    Public WithEvents lblRazaoSocial As VBLibrary.VB6Label
    Public WithEvents txCPF As VBLibrary.VB6MaskEdBox
    Public WithEvents txNroFilial As VBLibrary.VB6TextBox
    Public WithEvents cmdNroFilial As VBLibrary.VB6CommandButton
    Public WithEvents txCodLotacao As VBLibrary.VB6TextBox
    Public WithEvents cmdCodLotacao As VBLibrary.VB6CommandButton
    Public WithEvents txNomeReclamante As VBLibrary.VB6TextBox
    Public WithEvents txIdentificacao As VBLibrary.VB6TextBox
    Public WithEvents txRG As VBLibrary.VB6MaskEdBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents lblFilialTerc As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblLotacaoTerc As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents TxProcessoEd As VBLibrary.VB6TextBox
    Public WithEvents TxProcesso As VBLibrary.VB6TextBox
    Public WithEvents frColab As VBLibrary.VB6Frame
    Public WithEvents lblTSituacao As VBLibrary.VB6Label
    Public WithEvents lblSituacao As VBLibrary.VB6Label
    Public WithEvents lblFilial As VBLibrary.VB6Label
    Public WithEvents lblTFilial As VBLibrary.VB6Label
    Public WithEvents lblEmpresa As VBLibrary.VB6Label
    Public WithEvents lblTEmpresa As VBLibrary.VB6Label
    Public WithEvents lblSaida As VBLibrary.VB6Label
    Public WithEvents lblTSaida As VBLibrary.VB6Label
    Public WithEvents lblAdmissao As VBLibrary.VB6Label
    Public WithEvents lblTAdmissao As VBLibrary.VB6Label
    Public WithEvents lblMatricula As VBLibrary.VB6Label
    Public WithEvents lblTMatricula As VBLibrary.VB6Label
    Public WithEvents lblCargo As VBLibrary.VB6Label
    Public WithEvents lblTCargo As VBLibrary.VB6Label
    Public WithEvents lblLotacao As VBLibrary.VB6Label
    Public WithEvents lblTLotacao As VBLibrary.VB6Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77CadReclamante))
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.grGrid = New VBLibrary.VB6MSFlexGrid()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.frColab = New VBLibrary.VB6Frame()
        Me.lblTSituacao = New VBLibrary.VB6Label()
        Me.lblSituacao = New VBLibrary.VB6Label()
        Me.lblFilial = New VBLibrary.VB6Label()
        Me.lblTFilial = New VBLibrary.VB6Label()
        Me.lblEmpresa = New VBLibrary.VB6Label()
        Me.lblTEmpresa = New VBLibrary.VB6Label()
        Me.lblSaida = New VBLibrary.VB6Label()
        Me.lblTSaida = New VBLibrary.VB6Label()
        Me.lblAdmissao = New VBLibrary.VB6Label()
        Me.lblTAdmissao = New VBLibrary.VB6Label()
        Me.lblMatricula = New VBLibrary.VB6Label()
        Me.lblTMatricula = New VBLibrary.VB6Label()
        Me.lblCargo = New VBLibrary.VB6Label()
        Me.lblTCargo = New VBLibrary.VB6Label()
        Me.lblLotacao = New VBLibrary.VB6Label()
        Me.lblTLotacao = New VBLibrary.VB6Label()
        Me.Label0 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.frIdColab = New VBLibrary.VB6Frame()
        Me.chkColab = New VBLibrary.VB6CheckBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.chkPreponderante = New VBLibrary.VB6CheckBox()
        Me.frTerc = New VBLibrary.VB6Frame()
        Me.fraEmpresa = New VBLibrary.VB6Frame()
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
        Me.txtEndEstado = New VBLibrary.VB6TextBox()
        Me.txtEndCidade = New VBLibrary.VB6TextBox()
        Me.txtEndBairro = New VBLibrary.VB6TextBox()
        Me.txtEndComplem = New VBLibrary.VB6TextBox()
        Me.txtEndNumero = New VBLibrary.VB6TextBox()
        Me.txtEndRua = New VBLibrary.VB6TextBox()
        Me.mskCnpj = New VBLibrary.VB6MaskEdBox()
        Me.txtRazaoSocial = New VBLibrary.VB6TextBox()
        Me.mskEndCEP = New VBLibrary.VB6MaskEdBox()
        Me.lblEndCEP = New VBLibrary.VB6Label()
        Me.lblEndEstado = New VBLibrary.VB6Label()
        Me.lblEndCidade = New VBLibrary.VB6Label()
        Me.lblEndBairro = New VBLibrary.VB6Label()
        Me.lblEndComplem = New VBLibrary.VB6Label()
        Me.lblEndNumero = New VBLibrary.VB6Label()
        Me.lblEndRua = New VBLibrary.VB6Label()
        Me.lblCnpj = New VBLibrary.VB6Label()
        Me.lblRazaoSocial = New VBLibrary.VB6Label()
        Me.txCPF = New VBLibrary.VB6MaskEdBox()
        Me.txNroFilial = New VBLibrary.VB6TextBox()
        Me.cmdNroFilial = New VBLibrary.VB6CommandButton()
        Me.txCodLotacao = New VBLibrary.VB6TextBox()
        Me.cmdCodLotacao = New VBLibrary.VB6CommandButton()
        Me.txNomeReclamante = New VBLibrary.VB6TextBox()
        Me.txIdentificacao = New VBLibrary.VB6TextBox()
        Me.txRG = New VBLibrary.VB6MaskEdBox()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.lblFilialTerc = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblLotacaoTerc = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.TxProcessoEd = New VBLibrary.VB6TextBox()
        Me.TxProcesso = New VBLibrary.VB6TextBox()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frColab.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frIdColab.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frTerc.SuspendLayout()
        Me.fraEmpresa.SuspendLayout()
        Me.SuspendLayout()
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(522, 49)
        Me.picTitulo.TabIndex = 9
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(80, 13)
        Me.lblTitulo.TabIndex = 11
        Me.lblTitulo.Text = "Reclamantes"
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(168, 13)
        Me.lblSubtitulo.TabIndex = 10
        Me.lblSubtitulo.Text = "Reclamantes autores do processo"
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(522, 39)
        Me.CRTBAR1.TabIndex = 12
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Enabled = False
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.HelpContextID = 170201000
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(6, 96)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(513, 480)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 13
        Me.SSTab1.TabMaxWidth = 0.0!
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(505, 452)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cadastro"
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
        Me.grGrid.Location = New System.Drawing.Point(8, 4)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(488, 441)
        Me.grGrid.TabIndex = 14
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.frColab)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label0)
        Me.SSTab1_TabPage1.Controls.Add(Me.PL1)
        Me.SSTab1_TabPage1.Controls.Add(Me.CRMATR1)
        Me.SSTab1_TabPage1.Controls.Add(Me.frIdColab)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage1.Controls.Add(Me.frTerc)
        Me.SSTab1_TabPage1.Controls.Add(Me.TxProcessoEd)
        Me.SSTab1_TabPage1.Controls.Add(Me.TxProcesso)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(505, 452)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Edição"
        Me.frColab.BackColor = System.Drawing.SystemColors.Control
        Me.frColab.Controls.Add(Me.lblTSituacao)
        Me.frColab.Controls.Add(Me.lblSituacao)
        Me.frColab.Controls.Add(Me.lblFilial)
        Me.frColab.Controls.Add(Me.lblTFilial)
        Me.frColab.Controls.Add(Me.lblEmpresa)
        Me.frColab.Controls.Add(Me.lblTEmpresa)
        Me.frColab.Controls.Add(Me.lblSaida)
        Me.frColab.Controls.Add(Me.lblTSaida)
        Me.frColab.Controls.Add(Me.lblAdmissao)
        Me.frColab.Controls.Add(Me.lblTAdmissao)
        Me.frColab.Controls.Add(Me.lblMatricula)
        Me.frColab.Controls.Add(Me.lblTMatricula)
        Me.frColab.Controls.Add(Me.lblCargo)
        Me.frColab.Controls.Add(Me.lblTCargo)
        Me.frColab.Controls.Add(Me.lblLotacao)
        Me.frColab.Controls.Add(Me.lblTLotacao)
        Me.frColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frColab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frColab.Location = New System.Drawing.Point(12, 118)
        Me.frColab.Name = "frColab"
        Me.frColab.Size = New System.Drawing.Size(484, 167)
        Me.frColab.TabIndex = 68
        Me.frColab.TabStop = False
        Me.frColab.Text = "Colaboradores"
        Me.frColab.Visible = False
        Me.lblTSituacao.AutoSize = True
        Me.lblTSituacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblTSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTSituacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTSituacao.Location = New System.Drawing.Point(13, 143)
        Me.lblTSituacao.Name = "lblTSituacao"
        Me.lblTSituacao.Size = New System.Drawing.Size(49, 13)
        Me.lblTSituacao.TabIndex = 65
        Me.lblTSituacao.Text = "Situação"
        Me.lblSituacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblSituacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSituacao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSituacao.Location = New System.Drawing.Point(64, 140)
        Me.lblSituacao.Name = "lblSituacao"
        Me.lblSituacao.Size = New System.Drawing.Size(397, 17)
        Me.lblSituacao.TabIndex = 64
        Me.lblSituacao.Text = "Situacao"
        Me.lblFilial.BackColor = System.Drawing.SystemColors.Control
        Me.lblFilial.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFilial.Location = New System.Drawing.Point(64, 60)
        Me.lblFilial.Name = "lblFilial"
        Me.lblFilial.Size = New System.Drawing.Size(397, 17)
        Me.lblFilial.TabIndex = 32
        Me.lblFilial.Text = "Filial"
        Me.lblTFilial.AutoSize = True
        Me.lblTFilial.BackColor = System.Drawing.SystemColors.Control
        Me.lblTFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTFilial.Location = New System.Drawing.Point(35, 62)
        Me.lblTFilial.Name = "lblTFilial"
        Me.lblTFilial.Size = New System.Drawing.Size(27, 13)
        Me.lblTFilial.TabIndex = 31
        Me.lblTFilial.Text = "Filial"
        Me.lblEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.lblEmpresa.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpresa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEmpresa.Location = New System.Drawing.Point(64, 120)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(397, 17)
        Me.lblEmpresa.TabIndex = 30
        Me.lblEmpresa.Text = "Empresa"
        Me.lblTEmpresa.AutoSize = True
        Me.lblTEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.lblTEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTEmpresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTEmpresa.Location = New System.Drawing.Point(13, 123)
        Me.lblTEmpresa.Name = "lblTEmpresa"
        Me.lblTEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lblTEmpresa.TabIndex = 29
        Me.lblTEmpresa.Text = "Empresa"
        Me.lblSaida.BackColor = System.Drawing.SystemColors.Control
        Me.lblSaida.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaida.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSaida.Location = New System.Drawing.Point(192, 40)
        Me.lblSaida.Name = "lblSaida"
        Me.lblSaida.Size = New System.Drawing.Size(73, 17)
        Me.lblSaida.TabIndex = 28
        Me.lblSaida.Text = "##/##/####"
        Me.lblTSaida.AutoSize = True
        Me.lblTSaida.BackColor = System.Drawing.SystemColors.Control
        Me.lblTSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTSaida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTSaida.Location = New System.Drawing.Point(156, 42)
        Me.lblTSaida.Name = "lblTSaida"
        Me.lblTSaida.Size = New System.Drawing.Size(36, 13)
        Me.lblTSaida.TabIndex = 27
        Me.lblTSaida.Text = "Saída"
        Me.lblAdmissao.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdmissao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblAdmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdmissao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAdmissao.Location = New System.Drawing.Point(64, 40)
        Me.lblAdmissao.Name = "lblAdmissao"
        Me.lblAdmissao.Size = New System.Drawing.Size(73, 17)
        Me.lblAdmissao.TabIndex = 26
        Me.lblAdmissao.Text = "##/##/####"
        Me.lblTAdmissao.AutoSize = True
        Me.lblTAdmissao.BackColor = System.Drawing.SystemColors.Control
        Me.lblTAdmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTAdmissao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTAdmissao.Location = New System.Drawing.Point(10, 43)
        Me.lblTAdmissao.Name = "lblTAdmissao"
        Me.lblTAdmissao.Size = New System.Drawing.Size(52, 13)
        Me.lblTAdmissao.TabIndex = 25
        Me.lblTAdmissao.Text = "Admissão"
        Me.lblMatricula.BackColor = System.Drawing.SystemColors.Control
        Me.lblMatricula.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatricula.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMatricula.Location = New System.Drawing.Point(64, 20)
        Me.lblMatricula.Name = "lblMatricula"
        Me.lblMatricula.Size = New System.Drawing.Size(397, 17)
        Me.lblMatricula.TabIndex = 24
        Me.lblMatricula.Text = "Matricula"
        Me.lblTMatricula.AutoSize = True
        Me.lblTMatricula.BackColor = System.Drawing.SystemColors.Control
        Me.lblTMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTMatricula.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTMatricula.Location = New System.Drawing.Point(10, 23)
        Me.lblTMatricula.Name = "lblTMatricula"
        Me.lblTMatricula.Size = New System.Drawing.Size(52, 13)
        Me.lblTMatricula.TabIndex = 23
        Me.lblTMatricula.Text = "Matrícula"
        Me.lblCargo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCargo.Location = New System.Drawing.Point(64, 100)
        Me.lblCargo.Name = "lblCargo"
        Me.lblCargo.Size = New System.Drawing.Size(397, 17)
        Me.lblCargo.TabIndex = 22
        Me.lblCargo.Text = "Cargo"
        Me.lblTCargo.AutoSize = True
        Me.lblTCargo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTCargo.Location = New System.Drawing.Point(26, 103)
        Me.lblTCargo.Name = "lblTCargo"
        Me.lblTCargo.Size = New System.Drawing.Size(35, 13)
        Me.lblTCargo.TabIndex = 21
        Me.lblTCargo.Text = "Cargo"
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLotacao.Location = New System.Drawing.Point(64, 80)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(397, 17)
        Me.lblLotacao.TabIndex = 20
        Me.lblLotacao.Text = "Lotacao"
        Me.lblTLotacao.AutoSize = True
        Me.lblTLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblTLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTLotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTLotacao.Location = New System.Drawing.Point(16, 83)
        Me.lblTLotacao.Name = "lblTLotacao"
        Me.lblTLotacao.Size = New System.Drawing.Size(46, 13)
        Me.lblTLotacao.TabIndex = 19
        Me.lblTLotacao.Text = "Lotação"
        Me.Label0.AutoSize = True
        Me.Label0.BackColor = System.Drawing.SystemColors.Control
        Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(9, 5)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(51, 13)
        Me.Label0.TabIndex = 15
        Me.Label0.Text = "Processo"
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(8, 28)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 19
        Me.CRMATR1.AutoRedraw = True
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(7, 44)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 95)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(490, 76)
        Me.CRMATR1.TabIndex = 0
        Me.frIdColab.BackColor = System.Drawing.SystemColors.Control
        Me.frIdColab.Controls.Add(Me.chkColab)
        Me.frIdColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frIdColab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frIdColab.Location = New System.Drawing.Point(402, 13)
        Me.frIdColab.Name = "frIdColab"
        Me.frIdColab.Size = New System.Drawing.Size(94, 31)
        Me.frIdColab.TabIndex = 33
        Me.frIdColab.TabStop = False
        Me.chkColab.BackColor = System.Drawing.SystemColors.Control
        Me.chkColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkColab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColab.Location = New System.Drawing.Point(5, 12)
        Me.chkColab.Name = "chkColab"
        Me.chkColab.Size = New System.Drawing.Size(85, 17)
        Me.chkColab.TabIndex = 1
        Me.chkColab.Text = "Colaborador"
        Me.chkColab.UseVisualStyleBackColor = False
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkPreponderante)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(234, 13)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(164, 31)
        Me.Frame1.TabIndex = 41
        Me.Frame1.TabStop = False
        Me.chkPreponderante.BackColor = System.Drawing.SystemColors.Control
        Me.chkPreponderante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPreponderante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPreponderante.Location = New System.Drawing.Point(4, 12)
        Me.chkPreponderante.Name = "chkPreponderante"
        Me.chkPreponderante.Size = New System.Drawing.Size(157, 16)
        Me.chkPreponderante.TabIndex = 8
        Me.chkPreponderante.Text = "Reclamante Preponderante"
        Me.ToolTip1.SetToolTip(Me.chkPreponderante, "Identifica o reclamante cuja filial e lotação são utilizados nos relatórios, só pode existir um por processo.")
        Me.chkPreponderante.UseVisualStyleBackColor = False
        Me.frTerc.BackColor = System.Drawing.SystemColors.Control
        Me.frTerc.Controls.Add(Me.fraEmpresa)
        Me.frTerc.Controls.Add(Me.txCPF)
        Me.frTerc.Controls.Add(Me.txNroFilial)
        Me.frTerc.Controls.Add(Me.cmdNroFilial)
        Me.frTerc.Controls.Add(Me.txCodLotacao)
        Me.frTerc.Controls.Add(Me.cmdCodLotacao)
        Me.frTerc.Controls.Add(Me.txNomeReclamante)
        Me.frTerc.Controls.Add(Me.txIdentificacao)
        Me.frTerc.Controls.Add(Me.txRG)
        Me.frTerc.Controls.Add(Me.Label6)
        Me.frTerc.Controls.Add(Me.Label4)
        Me.frTerc.Controls.Add(Me.Label5)
        Me.frTerc.Controls.Add(Me.lblFilialTerc)
        Me.frTerc.Controls.Add(Me.Label1)
        Me.frTerc.Controls.Add(Me.lblLotacaoTerc)
        Me.frTerc.Controls.Add(Me.Label2)
        Me.frTerc.Controls.Add(Me.Label3)
        Me.frTerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTerc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTerc.Location = New System.Drawing.Point(12, 119)
        Me.frTerc.Name = "frTerc"
        Me.frTerc.Size = New System.Drawing.Size(484, 331)
        Me.frTerc.TabIndex = 16
        Me.frTerc.TabStop = False
        Me.frTerc.Text = "Terceiros"
        Me.fraEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.fraEmpresa.Controls.Add(Me.cmdPlist_002)
        Me.fraEmpresa.Controls.Add(Me.txtEndEstado)
        Me.fraEmpresa.Controls.Add(Me.txtEndCidade)
        Me.fraEmpresa.Controls.Add(Me.txtEndBairro)
        Me.fraEmpresa.Controls.Add(Me.txtEndComplem)
        Me.fraEmpresa.Controls.Add(Me.txtEndNumero)
        Me.fraEmpresa.Controls.Add(Me.txtEndRua)
        Me.fraEmpresa.Controls.Add(Me.mskCnpj)
        Me.fraEmpresa.Controls.Add(Me.txtRazaoSocial)
        Me.fraEmpresa.Controls.Add(Me.mskEndCEP)
        Me.fraEmpresa.Controls.Add(Me.lblEndCEP)
        Me.fraEmpresa.Controls.Add(Me.lblEndEstado)
        Me.fraEmpresa.Controls.Add(Me.lblEndCidade)
        Me.fraEmpresa.Controls.Add(Me.lblEndBairro)
        Me.fraEmpresa.Controls.Add(Me.lblEndComplem)
        Me.fraEmpresa.Controls.Add(Me.lblEndNumero)
        Me.fraEmpresa.Controls.Add(Me.lblEndRua)
        Me.fraEmpresa.Controls.Add(Me.lblCnpj)
        Me.fraEmpresa.Controls.Add(Me.lblRazaoSocial)
        Me.fraEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEmpresa.ForeColor = System.Drawing.Color.Blue
        Me.fraEmpresa.Location = New System.Drawing.Point(8, 144)
        Me.fraEmpresa.Name = "fraEmpresa"
        Me.fraEmpresa.Size = New System.Drawing.Size(465, 177)
        Me.fraEmpresa.TabIndex = 44
        Me.fraEmpresa.TabStop = False
        Me.fraEmpresa.Text = "Empresa Fornecedora"
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.DisabledPicture = CType(resources.GetObject("cmdPlist_002.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(268, 143)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 59
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        Me.txtEndEstado.Enabled = False
        Me.txtEndEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndEstado.Location = New System.Drawing.Point(237, 144)
        Me.txtEndEstado.MaxLength = 2
        Me.txtEndEstado.Name = "txtEndEstado"
        Me.txtEndEstado.Size = New System.Drawing.Size(27, 20)
        Me.txtEndEstado.TabIndex = 58
        Me.txtEndCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndCidade.Location = New System.Drawing.Point(8, 144)
        Me.txtEndCidade.MaxLength = 30
        Me.txtEndCidade.Name = "txtEndCidade"
        Me.txtEndCidade.Size = New System.Drawing.Size(220, 20)
        Me.txtEndCidade.TabIndex = 57
        Me.txtEndBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndBairro.Location = New System.Drawing.Point(237, 104)
        Me.txtEndBairro.MaxLength = 30
        Me.txtEndBairro.Name = "txtEndBairro"
        Me.txtEndBairro.Size = New System.Drawing.Size(220, 20)
        Me.txtEndBairro.TabIndex = 53
        Me.txtEndComplem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndComplem.Location = New System.Drawing.Point(82, 104)
        Me.txtEndComplem.MaxLength = 20
        Me.txtEndComplem.Name = "txtEndComplem"
        Me.txtEndComplem.Size = New System.Drawing.Size(150, 20)
        Me.txtEndComplem.TabIndex = 52
        Me.txtEndNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndNumero.Location = New System.Drawing.Point(8, 104)
        Me.txtEndNumero.MaxLength = 10
        Me.txtEndNumero.Name = "txtEndNumero"
        Me.txtEndNumero.Size = New System.Drawing.Size(70, 20)
        Me.txtEndNumero.TabIndex = 51
        Me.txtEndRua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndRua.Location = New System.Drawing.Point(8, 64)
        Me.txtEndRua.MaxLength = 70
        Me.txtEndRua.Name = "txtEndRua"
        Me.txtEndRua.Size = New System.Drawing.Size(449, 20)
        Me.txtEndRua.TabIndex = 49
        Me.mskCnpj.AllowPromptAsInput = False
        Me.mskCnpj.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCnpj.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCnpj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCnpj.HidePromptOnLeave = True
        Me.mskCnpj.Location = New System.Drawing.Point(350, 20)
        Me.mskCnpj.Mask = "99.999.999/9999-99"
        Me.mskCnpj.Name = "mskCnpj"
        Me.mskCnpj.ResetOnPrompt = False
        Me.mskCnpj.ResetOnSpace = False
        Me.mskCnpj.Size = New System.Drawing.Size(107, 20)
        Me.mskCnpj.TabIndex = 47
        Me.mskCnpj.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtRazaoSocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazaoSocial.Location = New System.Drawing.Point(80, 20)
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.Size = New System.Drawing.Size(225, 20)
        Me.txtRazaoSocial.TabIndex = 46
        Me.mskEndCEP.AllowPromptAsInput = False
        Me.mskEndCEP.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskEndCEP.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskEndCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskEndCEP.HidePromptOnLeave = True
        Me.mskEndCEP.Location = New System.Drawing.Point(296, 144)
        Me.mskEndCEP.Mask = "99999-999"
        Me.mskEndCEP.Name = "mskEndCEP"
        Me.mskEndCEP.ResetOnPrompt = False
        Me.mskEndCEP.ResetOnSpace = False
        Me.mskEndCEP.Size = New System.Drawing.Size(63, 20)
        Me.mskEndCEP.TabIndex = 60
        Me.mskEndCEP.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.lblEndCEP.AutoSize = True
        Me.lblEndCEP.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndCEP.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblEndCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndCEP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndCEP.Location = New System.Drawing.Point(293, 128)
        Me.lblEndCEP.Name = "lblEndCEP"
        Me.lblEndCEP.Size = New System.Drawing.Size(28, 13)
        Me.lblEndCEP.TabIndex = 63
        Me.lblEndCEP.Text = "CEP"
        Me.lblEndEstado.AutoSize = True
        Me.lblEndEstado.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndEstado.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblEndEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndEstado.Location = New System.Drawing.Point(234, 128)
        Me.lblEndEstado.Name = "lblEndEstado"
        Me.lblEndEstado.Size = New System.Drawing.Size(21, 13)
        Me.lblEndEstado.TabIndex = 62
        Me.lblEndEstado.Text = "UF"
        Me.lblEndCidade.AutoSize = True
        Me.lblEndCidade.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndCidade.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblEndCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndCidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndCidade.Location = New System.Drawing.Point(5, 128)
        Me.lblEndCidade.Name = "lblEndCidade"
        Me.lblEndCidade.Size = New System.Drawing.Size(40, 13)
        Me.lblEndCidade.TabIndex = 61
        Me.lblEndCidade.Text = "Cidade"
        Me.lblEndBairro.AutoSize = True
        Me.lblEndBairro.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndBairro.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblEndBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndBairro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndBairro.Location = New System.Drawing.Point(234, 88)
        Me.lblEndBairro.Name = "lblEndBairro"
        Me.lblEndBairro.Size = New System.Drawing.Size(34, 13)
        Me.lblEndBairro.TabIndex = 56
        Me.lblEndBairro.Text = "Bairro"
        Me.lblEndComplem.AutoSize = True
        Me.lblEndComplem.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndComplem.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblEndComplem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndComplem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndComplem.Location = New System.Drawing.Point(79, 88)
        Me.lblEndComplem.Name = "lblEndComplem"
        Me.lblEndComplem.Size = New System.Drawing.Size(71, 13)
        Me.lblEndComplem.TabIndex = 55
        Me.lblEndComplem.Text = "Complemento"
        Me.lblEndNumero.AutoSize = True
        Me.lblEndNumero.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndNumero.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblEndNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndNumero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndNumero.Location = New System.Drawing.Point(5, 88)
        Me.lblEndNumero.Name = "lblEndNumero"
        Me.lblEndNumero.Size = New System.Drawing.Size(44, 13)
        Me.lblEndNumero.TabIndex = 54
        Me.lblEndNumero.Text = "Número"
        Me.lblEndRua.AutoSize = True
        Me.lblEndRua.BackColor = System.Drawing.SystemColors.Control
        Me.lblEndRua.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblEndRua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndRua.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEndRua.Location = New System.Drawing.Point(5, 48)
        Me.lblEndRua.Name = "lblEndRua"
        Me.lblEndRua.Size = New System.Drawing.Size(61, 13)
        Me.lblEndRua.TabIndex = 50
        Me.lblEndRua.Text = "Logradouro"
        Me.lblCnpj.AutoSize = True
        Me.lblCnpj.BackColor = System.Drawing.SystemColors.Control
        Me.lblCnpj.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblCnpj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnpj.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCnpj.Location = New System.Drawing.Point(320, 23)
        Me.lblCnpj.Name = "lblCnpj"
        Me.lblCnpj.Size = New System.Drawing.Size(28, 13)
        Me.lblCnpj.TabIndex = 48
        Me.lblCnpj.Text = "Cnpj"
        Me.lblRazaoSocial.AutoSize = True
        Me.lblRazaoSocial.BackColor = System.Drawing.SystemColors.Control
        Me.lblRazaoSocial.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblRazaoSocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRazaoSocial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRazaoSocial.Location = New System.Drawing.Point(8, 23)
        Me.lblRazaoSocial.Name = "lblRazaoSocial"
        Me.lblRazaoSocial.Size = New System.Drawing.Size(70, 13)
        Me.lblRazaoSocial.TabIndex = 45
        Me.lblRazaoSocial.Text = "Razão Social"
        Me.txCPF.AllowPromptAsInput = False
        Me.txCPF.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txCPF.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCPF.Format = ""
        Me.txCPF.HidePromptOnLeave = True
        Me.txCPF.Location = New System.Drawing.Point(52, 116)
        Me.txCPF.Mask = "###\.###\.###\-##"
        Me.txCPF.Name = "txCPF"
        Me.txCPF.ResetOnPrompt = False
        Me.txCPF.ResetOnSpace = False
        Me.txCPF.Size = New System.Drawing.Size(109, 20)
        Me.txCPF.TabIndex = 6
        Me.txCPF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txNroFilial.Enabled = False
        Me.txNroFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroFilial.Location = New System.Drawing.Point(52, 92)
        Me.txNroFilial.MaxLength = 8
        Me.txNroFilial.Name = "txNroFilial"
        Me.txNroFilial.Size = New System.Drawing.Size(108, 20)
        Me.txNroFilial.TabIndex = 38
        Me.txNroFilial.TabStop = False
        Me.cmdNroFilial.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNroFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNroFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNroFilial.Location = New System.Drawing.Point(164, 91)
        Me.cmdNroFilial.Name = "cmdNroFilial"
        Me.cmdNroFilial.Size = New System.Drawing.Size(24, 22)
        Me.cmdNroFilial.TabIndex = 5
        Me.cmdNroFilial.Text = "..."
        Me.cmdNroFilial.UseVisualStyleBackColor = False
        Me.txCodLotacao.Enabled = False
        Me.txCodLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLotacao.Location = New System.Drawing.Point(52, 68)
        Me.txCodLotacao.MaxLength = 8
        Me.txCodLotacao.Name = "txCodLotacao"
        Me.txCodLotacao.Size = New System.Drawing.Size(108, 20)
        Me.txCodLotacao.TabIndex = 35
        Me.txCodLotacao.TabStop = False
        Me.cmdCodLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCodLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCodLotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCodLotacao.Location = New System.Drawing.Point(164, 67)
        Me.cmdCodLotacao.Name = "cmdCodLotacao"
        Me.cmdCodLotacao.Size = New System.Drawing.Size(24, 22)
        Me.cmdCodLotacao.TabIndex = 4
        Me.cmdCodLotacao.Text = "..."
        Me.cmdCodLotacao.UseVisualStyleBackColor = False
        Me.txNomeReclamante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeReclamante.Location = New System.Drawing.Point(52, 44)
        Me.txNomeReclamante.MaxLength = 70
        Me.txNomeReclamante.Name = "txNomeReclamante"
        Me.txNomeReclamante.Size = New System.Drawing.Size(410, 20)
        Me.txNomeReclamante.TabIndex = 3
        Me.txIdentificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txIdentificacao.Location = New System.Drawing.Point(52, 20)
        Me.txIdentificacao.MaxLength = 8
        Me.txIdentificacao.Name = "txIdentificacao"
        Me.txIdentificacao.Size = New System.Drawing.Size(121, 20)
        Me.txIdentificacao.TabIndex = 2
        Me.txRG.AllowPromptAsInput = False
        Me.txRG.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txRG.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRG.Format = ""
        Me.txRG.HidePromptOnLeave = True
        Me.txRG.Location = New System.Drawing.Point(216, 116)
        Me.txRG.Mask = "##########"
        Me.txRG.Name = "txRG"
        Me.txRG.ResetOnPrompt = False
        Me.txRG.ResetOnSpace = False
        Me.txRG.Size = New System.Drawing.Size(109, 20)
        Me.txRG.TabIndex = 7
        Me.txRG.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(190, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "RG"
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(23, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "CPF"
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(23, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Filial"
        Me.lblFilialTerc.BackColor = System.Drawing.SystemColors.Control
        Me.lblFilialTerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilialTerc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFilialTerc.Location = New System.Drawing.Point(192, 95)
        Me.lblFilialTerc.Name = "lblFilialTerc"
        Me.lblFilialTerc.Size = New System.Drawing.Size(267, 13)
        Me.lblFilialTerc.TabIndex = 39
        Me.lblFilialTerc.Text = "FilialTerc"
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Lotação"
        Me.lblLotacaoTerc.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacaoTerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacaoTerc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLotacaoTerc.Location = New System.Drawing.Point(192, 71)
        Me.lblLotacaoTerc.Name = "lblLotacaoTerc"
        Me.lblLotacaoTerc.Size = New System.Drawing.Size(267, 13)
        Me.lblLotacaoTerc.TabIndex = 36
        Me.lblLotacaoTerc.Text = "LotacaoTerc"
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(15, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Nome"
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Número"
        Me.TxProcessoEd.Enabled = False
        Me.TxProcessoEd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxProcessoEd.Location = New System.Drawing.Point(12, 23)
        Me.TxProcessoEd.MaxLength = 30
        Me.TxProcessoEd.Name = "TxProcessoEd"
        Me.TxProcessoEd.Size = New System.Drawing.Size(218, 20)
        Me.TxProcessoEd.TabIndex = 66
        Me.TxProcesso.Enabled = False
        Me.TxProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxProcesso.Location = New System.Drawing.Point(64, 23)
        Me.TxProcesso.MaxLength = 30
        Me.TxProcesso.Name = "TxProcesso"
        Me.TxProcesso.Size = New System.Drawing.Size(85, 20)
        Me.TxProcesso.TabIndex = 67
        Me.TxProcesso.Visible = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(522, 582)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 170201000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadReclamante"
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
        Me.frColab.ResumeLayout(False)
        Me.frColab.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frIdColab.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.frTerc.ResumeLayout(False)
        Me.frTerc.PerformLayout()
        Me.fraEmpresa.ResumeLayout(False)
        Me.fraEmpresa.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
