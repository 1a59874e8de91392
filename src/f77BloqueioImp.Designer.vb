<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77BloqueioImp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77BloqueioImp))
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.optAbrangencia_000 = New VBLibrary.VB6OptionButton()
        Me.optAbrangencia_001 = New VBLibrary.VB6OptionButton()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.frame2 = New VBLibrary.VB6Frame()
        Me.opBloq_001 = New VBLibrary.VB6OptionButton()
        Me.opBloq_000 = New VBLibrary.VB6OptionButton()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.opSitProc_000 = New VBLibrary.VB6OptionButton()
        Me.opSitProc_001 = New VBLibrary.VB6OptionButton()
        Me.opSitProc_002 = New VBLibrary.VB6OptionButton()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.txProcesso = New VBLibrary.VB6TextBox()
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton()
        Me.Frame6 = New VBLibrary.VB6Frame()
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
        Me.txCodAdvRecte = New VBLibrary.VB6TextBox()
        Me.lblAdvRecte = New VBLibrary.VB6Label()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txDataEncI = New VBLibrary.VB6MaskEdBox()
        Me.txDataEncF = New VBLibrary.VB6MaskEdBox()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txDataEntradaF = New VBLibrary.VB6MaskEdBox()
        Me.txDataEntradaI = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Frame9.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        Me.frame2.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.optAbrangencia_000)
        Me.Frame9.Controls.Add(Me.optAbrangencia_001)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(8, 380)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(277, 45)
        Me.Frame9.TabIndex = 28
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Opções de Abrangência"
        '
        'optAbrangencia_000
        '
        Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_000.Location = New System.Drawing.Point(19, 20)
        Me.optAbrangencia_000.Name = "optAbrangencia_000"
        Me.optAbrangencia_000.Size = New System.Drawing.Size(95, 17)
        Me.optAbrangencia_000.TabIndex = 30
        Me.optAbrangencia_000.TabStop = True
        Me.optAbrangencia_000.Text = "Global"
        Me.optAbrangencia_000.UseVisualStyleBackColor = False
        '
        'optAbrangencia_001
        '
        Me.optAbrangencia_001.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_001.Checked = True
        Me.optAbrangencia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_001.Location = New System.Drawing.Point(147, 20)
        Me.optAbrangencia_001.Name = "optAbrangencia_001"
        Me.optAbrangencia_001.Size = New System.Drawing.Size(95, 17)
        Me.optAbrangencia_001.TabIndex = 29
        Me.optAbrangencia_001.TabStop = True
        Me.optAbrangencia_001.Text = "Empresa"
        Me.optAbrangencia_001.UseVisualStyleBackColor = False
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.ccFixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(295, 49)
        Me.picTitulo.TabIndex = 24
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(183, 13)
        Me.lblTitulo.TabIndex = 25
        Me.lblTitulo.Text = "Bloqueios de Bens e Bancários"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(217, 13)
        Me.lblSubtitulo.TabIndex = 26
        Me.lblSubtitulo.Text = "Relatório de Bloqueios de Bens e Bancários."
        '
        'frame2
        '
        Me.frame2.BackColor = System.Drawing.SystemColors.Control
        Me.frame2.Controls.Add(Me.opBloq_001)
        Me.frame2.Controls.Add(Me.opBloq_000)
        Me.frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame2.Location = New System.Drawing.Point(8, 336)
        Me.frame2.Name = "frame2"
        Me.frame2.Size = New System.Drawing.Size(277, 42)
        Me.frame2.TabIndex = 21
        Me.frame2.TabStop = False
        Me.frame2.Text = "Relatório"
        '
        'opBloq_001
        '
        Me.opBloq_001.BackColor = System.Drawing.SystemColors.Control
        Me.opBloq_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opBloq_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opBloq_001.Location = New System.Drawing.Point(152, 16)
        Me.opBloq_001.Name = "opBloq_001"
        Me.opBloq_001.Size = New System.Drawing.Size(119, 16)
        Me.opBloq_001.TabIndex = 23
        Me.opBloq_001.TabStop = True
        Me.opBloq_001.Text = "Bloqueio Bancário"
        Me.opBloq_001.UseVisualStyleBackColor = False
        '
        'opBloq_000
        '
        Me.opBloq_000.BackColor = System.Drawing.SystemColors.Control
        Me.opBloq_000.Checked = True
        Me.opBloq_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opBloq_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opBloq_000.Location = New System.Drawing.Point(19, 16)
        Me.opBloq_000.Name = "opBloq_000"
        Me.opBloq_000.Size = New System.Drawing.Size(119, 16)
        Me.opBloq_000.TabIndex = 22
        Me.opBloq_000.TabStop = True
        Me.opBloq_000.Text = "Bloqueio de Bens"
        Me.opBloq_000.UseVisualStyleBackColor = False
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.opSitProc_000)
        Me.Frame8.Controls.Add(Me.opSitProc_001)
        Me.Frame8.Controls.Add(Me.opSitProc_002)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 292)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(277, 41)
        Me.Frame8.TabIndex = 17
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Processos"
        '
        'opSitProc_000
        '
        Me.opSitProc_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSitProc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSitProc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSitProc_000.Location = New System.Drawing.Point(19, 15)
        Me.opSitProc_000.Name = "opSitProc_000"
        Me.opSitProc_000.Size = New System.Drawing.Size(68, 16)
        Me.opSitProc_000.TabIndex = 20
        Me.opSitProc_000.TabStop = True
        Me.opSitProc_000.Text = "Abertos"
        Me.opSitProc_000.UseVisualStyleBackColor = False
        '
        'opSitProc_001
        '
        Me.opSitProc_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSitProc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSitProc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSitProc_001.Location = New System.Drawing.Point(107, 15)
        Me.opSitProc_001.Name = "opSitProc_001"
        Me.opSitProc_001.Size = New System.Drawing.Size(87, 16)
        Me.opSitProc_001.TabIndex = 19
        Me.opSitProc_001.TabStop = True
        Me.opSitProc_001.Text = "Encerrados"
        Me.opSitProc_001.UseVisualStyleBackColor = False
        '
        'opSitProc_002
        '
        Me.opSitProc_002.BackColor = System.Drawing.SystemColors.Control
        Me.opSitProc_002.Checked = True
        Me.opSitProc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSitProc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSitProc_002.Location = New System.Drawing.Point(215, 15)
        Me.opSitProc_002.Name = "opSitProc_002"
        Me.opSitProc_002.Size = New System.Drawing.Size(56, 16)
        Me.opSitProc_002.TabIndex = 18
        Me.opSitProc_002.TabStop = True
        Me.opSitProc_002.Text = "Todos"
        Me.opSitProc_002.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.txProcesso)
        Me.Frame7.Controls.Add(Me.cmdPLst_003)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(8, 248)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(277, 41)
        Me.Frame7.TabIndex = 14
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Processo Especíifico"
        '
        'txProcesso
        '
        Me.txProcesso.Enabled = False
        Me.txProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txProcesso.Location = New System.Drawing.Point(12, 14)
        Me.txProcesso.MaxLength = 30
        Me.txProcesso.Name = "txProcesso"
        Me.txProcesso.Size = New System.Drawing.Size(197, 20)
        Me.txProcesso.TabIndex = 16
        Me.txProcesso.TabStop = False
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(212, 13)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 15
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.cmdPLst_002)
        Me.Frame6.Controls.Add(Me.txCodAdvRecte)
        Me.Frame6.Controls.Add(Me.lblAdvRecte)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 200)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(277, 45)
        Me.Frame6.TabIndex = 10
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Advogado Reclamante Específico"
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(68, 15)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 13
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'txCodAdvRecte
        '
        Me.txCodAdvRecte.Enabled = False
        Me.txCodAdvRecte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodAdvRecte.Location = New System.Drawing.Point(12, 16)
        Me.txCodAdvRecte.MaxLength = 5
        Me.txCodAdvRecte.Name = "txCodAdvRecte"
        Me.txCodAdvRecte.Size = New System.Drawing.Size(53, 20)
        Me.txCodAdvRecte.TabIndex = 11
        Me.txCodAdvRecte.TabStop = False
        '
        'lblAdvRecte
        '
        Me.lblAdvRecte.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdvRecte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvRecte.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAdvRecte.Location = New System.Drawing.Point(96, 20)
        Me.lblAdvRecte.Name = "lblAdvRecte"
        Me.lblAdvRecte.Size = New System.Drawing.Size(175, 13)
        Me.lblAdvRecte.TabIndex = 12
        Me.lblAdvRecte.Text = "AdvRecte"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txDataEncI)
        Me.Frame3.Controls.Add(Me.txDataEncF)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 148)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(277, 45)
        Me.Frame3.TabIndex = 7
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Seleção por Data de Encerramento"
        '
        'txDataEncI
        '
        Me.txDataEncI.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataEncI.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataEncI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataEncI.HidePromptOnLeave = True
        Me.txDataEncI.Location = New System.Drawing.Point(56, 20)
        Me.txDataEncI.Mask = "##/##/####"
        Me.txDataEncI.Name = "txDataEncI"
        Me.txDataEncI.ResetOnPrompt = False
        Me.txDataEncI.ResetOnSpace = False
        Me.txDataEncI.Size = New System.Drawing.Size(74, 20)
        Me.txDataEncI.TabIndex = 2
        Me.txDataEncI.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataEncF
        '
        Me.txDataEncF.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataEncF.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataEncF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataEncF.HidePromptOnLeave = True
        Me.txDataEncF.Location = New System.Drawing.Point(180, 20)
        Me.txDataEncF.Mask = "##/##/####"
        Me.txDataEncF.Name = "txDataEncF"
        Me.txDataEncF.ResetOnPrompt = False
        Me.txDataEncF.ResetOnSpace = False
        Me.txDataEncF.Size = New System.Drawing.Size(74, 20)
        Me.txDataEncF.TabIndex = 3
        Me.txDataEncF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(19, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Início"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(154, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Fim"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txDataEntradaF)
        Me.Frame1.Controls.Add(Me.txDataEntradaI)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 96)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(277, 45)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Seleção por Data de Entrada"
        '
        'txDataEntradaF
        '
        Me.txDataEntradaF.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataEntradaF.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataEntradaF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataEntradaF.HidePromptOnLeave = True
        Me.txDataEntradaF.Location = New System.Drawing.Point(180, 20)
        Me.txDataEntradaF.Mask = "##/##/####"
        Me.txDataEntradaF.Name = "txDataEntradaF"
        Me.txDataEntradaF.ResetOnPrompt = False
        Me.txDataEntradaF.ResetOnSpace = False
        Me.txDataEntradaF.Size = New System.Drawing.Size(74, 20)
        Me.txDataEntradaF.TabIndex = 1
        Me.txDataEntradaF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataEntradaI
        '
        Me.txDataEntradaI.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataEntradaI.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataEntradaI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataEntradaI.HidePromptOnLeave = True
        Me.txDataEntradaI.Location = New System.Drawing.Point(56, 20)
        Me.txDataEntradaI.Mask = "##/##/####"
        Me.txDataEntradaI.Name = "txDataEntradaI"
        Me.txDataEntradaI.ResetOnPrompt = False
        Me.txDataEntradaI.ResetOnSpace = False
        Me.txDataEntradaI.Size = New System.Drawing.Size(74, 20)
        Me.txDataEntradaI.TabIndex = 0
        Me.txDataEntradaI.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(19, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Início"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(154, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Fim"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(272, 72)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 29
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(295, 39)
        Me.CRTBAR1.TabIndex = 27
        '
        'f77BloqueioImp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(295, 434)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.frame2)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.PL1)
        Me.HelpContextID = 170304000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(84, 70)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77BloqueioImp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame9.ResumeLayout(False)
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        Me.frame2.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame9 As VBLibrary.VB6Frame
    Public WithEvents optAbrangencia_000 As VBLibrary.VB6OptionButton
    Public WithEvents optAbrangencia_001 As VBLibrary.VB6OptionButton
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents frame2 As VBLibrary.VB6Frame
    Public WithEvents opBloq_001 As VBLibrary.VB6OptionButton
    Public WithEvents opBloq_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame8 As VBLibrary.VB6Frame
    Public WithEvents opSitProc_000 As VBLibrary.VB6OptionButton
    Public WithEvents opSitProc_001 As VBLibrary.VB6OptionButton
    Public WithEvents opSitProc_002 As VBLibrary.VB6OptionButton
    Public WithEvents Frame7 As VBLibrary.VB6Frame
    Public WithEvents txProcesso As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents Frame6 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txCodAdvRecte As VBLibrary.VB6TextBox
    Public WithEvents lblAdvRecte As VBLibrary.VB6Label
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents txDataEncI As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataEncF As VBLibrary.VB6MaskEdBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txDataEntradaF As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataEntradaI As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
End Class
