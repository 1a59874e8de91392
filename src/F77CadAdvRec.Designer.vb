Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77CadAdvRec
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents Frame As VBLibrary.VB6Frame
    Public WithEvents TxProcessoEd As VBLibrary.VB6TextBox
    Public WithEvents TxProcesso As VBLibrary.VB6TextBox
    Public WithEvents txTelefone As VBLibrary.VB6TextBox
    Public WithEvents txNumero As VBLibrary.VB6TextBox
    Public WithEvents cmdAdvDef As VBLibrary.VB6CommandButton
    Public WithEvents txcodAdvReclam As VBLibrary.VB6TextBox
    Public WithEvents chkPreponderante As VBLibrary.VB6CheckBox
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents Label0 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents lblAdvDefesa As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77CadAdvRec))
        Me.Frame = New VBLibrary.VB6Frame
        Me.TxProcessoEd = New VBLibrary.VB6TextBox
        Me.TxProcesso = New VBLibrary.VB6TextBox
        Me.txTelefone = New VBLibrary.VB6TextBox
        Me.txNumero = New VBLibrary.VB6TextBox
        Me.cmdAdvDef = New VBLibrary.VB6CommandButton
        Me.txcodAdvReclam = New VBLibrary.VB6TextBox
        Me.chkPreponderante = New VBLibrary.VB6CheckBox
        Me.grGrid = New VBLibrary.VB6MSFlexGrid
        Me.Label0 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.lblAdvDefesa = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Frame.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame
        '
        Me.Frame.BackColor = System.Drawing.SystemColors.Control
        Me.Frame.Controls.Add(Me.TxProcessoEd)
        Me.Frame.Controls.Add(Me.TxProcesso)
        Me.Frame.Controls.Add(Me.txTelefone)
        Me.Frame.Controls.Add(Me.txNumero)
        Me.Frame.Controls.Add(Me.cmdAdvDef)
        Me.Frame.Controls.Add(Me.txcodAdvReclam)
        Me.Frame.Controls.Add(Me.chkPreponderante)
        Me.Frame.Controls.Add(Me.grGrid)
        Me.Frame.Controls.Add(Me.Label0)
        Me.Frame.Controls.Add(Me.Label1)
        Me.Frame.Controls.Add(Me.Label2)
        Me.Frame.Controls.Add(Me.lblAdvDefesa)
        Me.Frame.Controls.Add(Me.Label10)
        Me.Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.Location = New System.Drawing.Point(-2, 88)
        Me.Frame.Name = "Frame"
        Me.Frame.Size = New System.Drawing.Size(585, 349)
        Me.Frame.TabIndex = 4
        Me.Frame.TabStop = False
        Me.Frame.Text = "Cadastro"
        '
        'TxProcessoEd
        '
        Me.TxProcessoEd.Enabled = False
        Me.TxProcessoEd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxProcessoEd.Location = New System.Drawing.Point(76, 18)
        Me.TxProcessoEd.MaxLength = 30
        Me.TxProcessoEd.Name = "TxProcessoEd"
        Me.TxProcessoEd.Size = New System.Drawing.Size(211, 20)
        Me.TxProcessoEd.TabIndex = 16
        '
        'TxProcesso
        '
        Me.TxProcesso.Enabled = False
        Me.TxProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxProcesso.Location = New System.Drawing.Point(122, 18)
        Me.TxProcesso.MaxLength = 30
        Me.TxProcesso.Name = "TxProcesso"
        Me.TxProcesso.Size = New System.Drawing.Size(85, 20)
        Me.TxProcesso.TabIndex = 17
        Me.TxProcesso.Visible = False
        '
        'txTelefone
        '
        Me.txTelefone.Enabled = False
        Me.txTelefone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTelefone.Location = New System.Drawing.Point(352, 47)
        Me.txTelefone.MaxLength = 20
        Me.txTelefone.Name = "txTelefone"
        Me.txTelefone.Size = New System.Drawing.Size(85, 20)
        Me.txTelefone.TabIndex = 9
        '
        'txNumero
        '
        Me.txNumero.Enabled = False
        Me.txNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNumero.Location = New System.Drawing.Point(76, 47)
        Me.txNumero.MaxLength = 20
        Me.txNumero.Name = "txNumero"
        Me.txNumero.Size = New System.Drawing.Size(85, 20)
        Me.txNumero.TabIndex = 8
        '
        'cmdAdvDef
        '
        Me.cmdAdvDef.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdvDef.Enabled = False
        Me.cmdAdvDef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvDef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdvDef.Location = New System.Drawing.Point(416, 18)
        Me.cmdAdvDef.Name = "cmdAdvDef"
        Me.cmdAdvDef.Size = New System.Drawing.Size(24, 22)
        Me.cmdAdvDef.TabIndex = 7
        Me.cmdAdvDef.Text = "..."
        Me.cmdAdvDef.UseVisualStyleBackColor = False
        '
        'txcodAdvReclam
        '
        Me.txcodAdvReclam.Enabled = False
        Me.txcodAdvReclam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txcodAdvReclam.Location = New System.Drawing.Point(352, 19)
        Me.txcodAdvReclam.MaxLength = 5
        Me.txcodAdvReclam.Name = "txcodAdvReclam"
        Me.txcodAdvReclam.Size = New System.Drawing.Size(61, 20)
        Me.txcodAdvReclam.TabIndex = 6
        Me.txcodAdvReclam.TabStop = False
        '
        'chkPreponderante
        '
        Me.chkPreponderante.BackColor = System.Drawing.SystemColors.Control
        Me.chkPreponderante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPreponderante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPreponderante.Location = New System.Drawing.Point(9, 78)
        Me.chkPreponderante.Name = "chkPreponderante"
        Me.chkPreponderante.Size = New System.Drawing.Size(157, 21)
        Me.chkPreponderante.TabIndex = 5
        Me.chkPreponderante.Text = "Reclamante Preponderante"
        Me.ToolTip1.SetToolTip(Me.chkPreponderante, "Identifica o advogado preponderante, só pode existir um por processo.")
        Me.chkPreponderante.UseVisualStyleBackColor = False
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
        Me.grGrid.GridLineWidth = CType(0, Short)
        Me.grGrid.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(8, 104)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(572, 237)
        Me.grGrid.TabIndex = 15
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.BackColor = System.Drawing.SystemColors.Control
        Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(23, 21)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(51, 13)
        Me.Label0.TabIndex = 14
        Me.Label0.Text = "Processo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(301, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Telefone"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Número OAB"
        '
        'lblAdvDefesa
        '
        Me.lblAdvDefesa.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdvDefesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvDefesa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAdvDefesa.Location = New System.Drawing.Point(444, 22)
        Me.lblAdvDefesa.Name = "lblAdvDefesa"
        Me.lblAdvDefesa.Size = New System.Drawing.Size(138, 15)
        Me.lblAdvDefesa.TabIndex = 11
        Me.lblAdvDefesa.Text = "Advogado"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(293, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Advogado"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(585, 49)
        Me.picTitulo.TabIndex = 1
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(147, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Advogados Reclamantes"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(189, 13)
        Me.lblSubtitulo.TabIndex = 3
        Me.lblSubtitulo.Text = "Relação dos Advogados Reclamantes"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(585, 39)
        Me.CRTBAR1.TabIndex = 0
        '
        'F77CadAdvRec
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(585, 438)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.Frame)
        Me.HelpContextID = 170203000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77CadAdvRec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.Frame.ResumeLayout(False)
        Me.Frame.PerformLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
