Partial Class f77CadProcesso
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77CadProcesso))
        Me.PL1 = New CRPLst80.PL()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.FrameFiltro = New VBLibrary.VB6FrameNoBorder()
        Me.cmdRestaura = New VBLibrary.VB6CommandButton()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.txeProcesso = New VBLibrary.VB6TextBox()
        Me.cmdBuscaProcesso = New VBLibrary.VB6CommandButton()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.cmdBuscaCPF = New VBLibrary.VB6CommandButton()
        Me.txeArgumentoCPF = New VBLibrary.VB6MaskEdBox()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.frBuscaAlfa = New VBLibrary.VB6Frame()
        Me.optArgum_001 = New VBLibrary.VB6OptionButton()
        Me.optArgum_000 = New VBLibrary.VB6OptionButton()
        Me.txArgumento = New VBLibrary.VB6TextBox()
        Me.cmdBuscaNome = New VBLibrary.VB6CommandButton()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.cmdFiltro = New VBLibrary.VB6CommandButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.opOrdemExib_001 = New VBLibrary.VB6OptionButton()
        Me.opOrdemExib_000 = New VBLibrary.VB6OptionButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.opSitProc_002 = New VBLibrary.VB6OptionButton()
        Me.opSitProc_001 = New VBLibrary.VB6OptionButton()
        Me.opSitProc_000 = New VBLibrary.VB6OptionButton()
        Me.grGrid = New VBLibrary.VB6MSFlexGrid()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdDocumentos = New VBLibrary.VB6CommandButton()
        Me.FrameEmail = New VBLibrary.VB6Frame()
        Me.cmdsaiemail = New VBLibrary.VB6CommandButton()
        Me.txemail5 = New VBLibrary.VB6TextBox()
        Me.txemail4 = New VBLibrary.VB6TextBox()
        Me.txemail3 = New VBLibrary.VB6TextBox()
        Me.txemail2 = New VBLibrary.VB6TextBox()
        Me.txemail1 = New VBLibrary.VB6TextBox()
        Me.Label32 = New VBLibrary.VB6Label()
        Me.Label29 = New VBLibrary.VB6Label()
        Me.Label28 = New VBLibrary.VB6Label()
        Me.Label27 = New VBLibrary.VB6Label()
        Me.Label25 = New VBLibrary.VB6Label()
        Me.Label21 = New VBLibrary.VB6Label()
        Me.txNumero = New VBLibrary.VB6MaskEdBox()
        Me.cmdemails = New VBLibrary.VB6CommandButton()
        Me.chkCnjTst_001 = New VBLibrary.VB6CheckBox()
        Me.chkCnjTst_000 = New VBLibrary.VB6CheckBox()
        Me.cmdAdvReclam = New VBLibrary.VB6CommandButton()
        Me.cmdMotivoRel = New VBLibrary.VB6CommandButton()
        Me.cmdAdvDefesa = New VBLibrary.VB6CommandButton()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.cmdPlist_003 = New VBLibrary.VB6CommandButton()
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
        Me.txRegiao = New VBLibrary.VB6TextBox()
        Me.txComarca = New VBLibrary.VB6TextBox()
        Me.txReclamante = New VBLibrary.VB6TextBox()
        Me.txEmpresa = New VBLibrary.VB6TextBox()
        Me.txFilial = New VBLibrary.VB6TextBox()
        Me.txtCodOutorgante = New VBLibrary.VB6TextBox()
        Me.cmdOutorgante = New VBLibrary.VB6CommandButton()
        Me.txtCodPreposto = New VBLibrary.VB6TextBox()
        Me.cmdPreposto = New VBLibrary.VB6CommandButton()
        Me.txVaraJunta = New VBLibrary.VB6TextBox()
        Me.txtCodigoVara = New VBLibrary.VB6TextBox()
        Me.cmdVara = New VBLibrary.VB6CommandButton()
        Me.txCodAdvRecte = New VBLibrary.VB6TextBox()
        Me.txCodAdvDefesa = New VBLibrary.VB6TextBox()
        Me.txCodJuiz = New VBLibrary.VB6TextBox()
        Me.cmdJuiz = New VBLibrary.VB6CommandButton()
        Me.Label30 = New VBLibrary.VB6Label()
        Me.lblRegiao = New VBLibrary.VB6Label()
        Me.lblComarca = New VBLibrary.VB6Label()
        Me.Label24 = New VBLibrary.VB6Label()
        Me.lblReclamante = New VBLibrary.VB6Label()
        Me.Label26 = New VBLibrary.VB6Label()
        Me.lblEmpresa = New VBLibrary.VB6Label()
        Me.Label23 = New VBLibrary.VB6Label()
        Me.lblFilial = New VBLibrary.VB6Label()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.lblDenOutorgante = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.lblDenPreposto = New VBLibrary.VB6Label()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.lblAdvRecte = New VBLibrary.VB6Label()
        Me.lblAdvDefesa = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.lblJuiz = New VBLibrary.VB6Label()
        Me.Frame6 = New VBLibrary.VB6Frame()
        Me.txValorDepRecursais = New VBLibrary.VB6TextBox()
        Me.lblDepRecursais = New VBLibrary.VB6Label()
        Me.txProvisao = New VBLibrary.VB6TextBox()
        Me.txValorLiquidado = New VBLibrary.VB6TextBox()
        Me.txValorCustas = New VBLibrary.VB6TextBox()
        Me.txValorEstimado = New VBLibrary.VB6TextBox()
        Me.TxGrauRisco = New VBLibrary.VB6TextBox()
        Me.txValorINSS = New VBLibrary.VB6TextBox()
        Me.txValorFGTS = New VBLibrary.VB6TextBox()
        Me.txValorEstimPedido = New VBLibrary.VB6TextBox()
        Me.txJuros = New VBLibrary.VB6TextBox()
        Me.Label31 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.lblTotal = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.lblJuros = New VBLibrary.VB6Label()
        Me.fraEventosFuturos = New VBLibrary.VB6Frame()
        Me.opChance_000 = New VBLibrary.VB6OptionButton()
        Me.opChance_001 = New VBLibrary.VB6OptionButton()
        Me.opChance_002 = New VBLibrary.VB6OptionButton()
        Me.fraDesfechoLide = New VBLibrary.VB6Frame()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.opProbabilidade_002 = New VBLibrary.VB6OptionButton()
        Me.opProbabilidade_001 = New VBLibrary.VB6OptionButton()
        Me.opProbabilidade_000 = New VBLibrary.VB6OptionButton()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.opSituacao_001 = New VBLibrary.VB6OptionButton()
        Me.opSituacao_000 = New VBLibrary.VB6OptionButton()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.opIntegracao_001 = New VBLibrary.VB6OptionButton()
        Me.opIntegracao_000 = New VBLibrary.VB6OptionButton()
        Me.txReclamacao = New VBLibrary.VB6TextBox()
        Me.cmdPedidos = New VBLibrary.VB6CommandButton()
        Me.cmdFases = New VBLibrary.VB6CommandButton()
        Me.cmdReclamentes = New VBLibrary.VB6CommandButton()
        Me.txDataEncerramento = New VBLibrary.VB6MaskEdBox()
        Me.txDataEntrada = New VBLibrary.VB6MaskEdBox()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label0 = New VBLibrary.VB6Label()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.FrameFiltro.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.frBuscaAlfa.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.FrameEmail.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.fraEventosFuturos.SuspendLayout()
        Me.fraDesfechoLide.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.SuspendLayout()
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(488, 88)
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
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(860, 49)
        Me.picTitulo.TabIndex = 28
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
        Me.lblTitulo.Size = New System.Drawing.Size(118, 13)
        Me.lblTitulo.TabIndex = 29
        Me.lblTitulo.Text = "Processos Judiciais"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(159, 13)
        Me.lblSubtitulo.TabIndex = 30
        Me.lblSubtitulo.Text = "Cadastro de Processos Judiciais"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(860, 39)
        Me.CRTBAR1.TabIndex = 31
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Enabled = False
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(0, 98)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(854, 493)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 32
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.FrameFiltro)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdFiltro)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(846, 465)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cadastro"
        '
        'FrameFiltro
        '
        Me.FrameFiltro.BackColor = System.Drawing.SystemColors.Control
        Me.FrameFiltro.Controls.Add(Me.cmdRestaura)
        Me.FrameFiltro.Controls.Add(Me.Frame9)
        Me.FrameFiltro.Controls.Add(Me.Frame8)
        Me.FrameFiltro.Controls.Add(Me.frBuscaAlfa)
        Me.FrameFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameFiltro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameFiltro.Location = New System.Drawing.Point(274, 108)
        Me.FrameFiltro.Name = "FrameFiltro"
        Me.FrameFiltro.Size = New System.Drawing.Size(313, 241)
        Me.FrameFiltro.TabIndex = 53
        Me.FrameFiltro.Visible = False
        '
        'cmdRestaura
        '
        Me.cmdRestaura.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRestaura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestaura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRestaura.Location = New System.Drawing.Point(238, 211)
        Me.cmdRestaura.Name = "cmdRestaura"
        Me.cmdRestaura.Size = New System.Drawing.Size(64, 23)
        Me.cmdRestaura.TabIndex = 68
        Me.cmdRestaura.Text = "Restaura"
        Me.cmdRestaura.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.txeProcesso)
        Me.Frame9.Controls.Add(Me.cmdBuscaProcesso)
        Me.Frame9.Controls.Add(Me.Label19)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(16, 157)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(285, 45)
        Me.Frame9.TabIndex = 64
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Busca por Processo"
        '
        'txeProcesso
        '
        Me.txeProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeProcesso.Location = New System.Drawing.Point(72, 16)
        Me.txeProcesso.MaxLength = 30
        Me.txeProcesso.Name = "txeProcesso"
        Me.txeProcesso.Size = New System.Drawing.Size(133, 20)
        Me.txeProcesso.TabIndex = 67
        '
        'cmdBuscaProcesso
        '
        Me.cmdBuscaProcesso.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaProcesso.Enabled = False
        Me.cmdBuscaProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaProcesso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaProcesso.Location = New System.Drawing.Point(212, 15)
        Me.cmdBuscaProcesso.Name = "cmdBuscaProcesso"
        Me.cmdBuscaProcesso.Size = New System.Drawing.Size(61, 22)
        Me.cmdBuscaProcesso.TabIndex = 66
        Me.cmdBuscaProcesso.Text = "&Busca"
        Me.cmdBuscaProcesso.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(19, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 13)
        Me.Label19.TabIndex = 65
        Me.Label19.Text = "Processo"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.cmdBuscaCPF)
        Me.Frame8.Controls.Add(Me.txeArgumentoCPF)
        Me.Frame8.Controls.Add(Me.Label18)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(16, 108)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(285, 45)
        Me.Frame8.TabIndex = 60
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Busca por CPF"
        '
        'cmdBuscaCPF
        '
        Me.cmdBuscaCPF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaCPF.Enabled = False
        Me.cmdBuscaCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaCPF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaCPF.Location = New System.Drawing.Point(212, 15)
        Me.cmdBuscaCPF.Name = "cmdBuscaCPF"
        Me.cmdBuscaCPF.Size = New System.Drawing.Size(61, 22)
        Me.cmdBuscaCPF.TabIndex = 62
        Me.cmdBuscaCPF.Text = "&Busca"
        Me.cmdBuscaCPF.UseVisualStyleBackColor = False
        '
        'txeArgumentoCPF
        '
        Me.txeArgumentoCPF.AllowPromptAsInput = False
        Me.txeArgumentoCPF.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskIncludeLiterals
        Me.txeArgumentoCPF.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeArgumentoCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeArgumentoCPF.HidePromptOnLeave = True
        Me.txeArgumentoCPF.Location = New System.Drawing.Point(72, 16)
        Me.txeArgumentoCPF.Mask = "###\.###\.###\-##"
        Me.txeArgumentoCPF.Name = "txeArgumentoCPF"
        Me.txeArgumentoCPF.ResetOnPrompt = False
        Me.txeArgumentoCPF.ResetOnSpace = False
        Me.txeArgumentoCPF.Size = New System.Drawing.Size(121, 20)
        Me.txeArgumentoCPF.TabIndex = 63
        Me.txeArgumentoCPF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(43, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 13)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "CPF"
        '
        'frBuscaAlfa
        '
        Me.frBuscaAlfa.BackColor = System.Drawing.SystemColors.Control
        Me.frBuscaAlfa.Controls.Add(Me.optArgum_001)
        Me.frBuscaAlfa.Controls.Add(Me.optArgum_000)
        Me.frBuscaAlfa.Controls.Add(Me.txArgumento)
        Me.frBuscaAlfa.Controls.Add(Me.cmdBuscaNome)
        Me.frBuscaAlfa.Controls.Add(Me.Label17)
        Me.frBuscaAlfa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frBuscaAlfa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frBuscaAlfa.Location = New System.Drawing.Point(16, 14)
        Me.frBuscaAlfa.Name = "frBuscaAlfa"
        Me.frBuscaAlfa.Size = New System.Drawing.Size(285, 89)
        Me.frBuscaAlfa.TabIndex = 54
        Me.frBuscaAlfa.TabStop = False
        Me.frBuscaAlfa.Text = "Busca p/ nome"
        '
        'optArgum_001
        '
        Me.optArgum_001.BackColor = System.Drawing.SystemColors.Control
        Me.optArgum_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArgum_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArgum_001.Location = New System.Drawing.Point(12, 36)
        Me.optArgum_001.Name = "optArgum_001"
        Me.optArgum_001.Size = New System.Drawing.Size(181, 17)
        Me.optArgum_001.TabIndex = 56
        Me.optArgum_001.TabStop = True
        Me.optArgum_001.Text = "Argumento em qualquer posição"
        Me.optArgum_001.UseVisualStyleBackColor = False
        '
        'optArgum_000
        '
        Me.optArgum_000.BackColor = System.Drawing.SystemColors.Control
        Me.optArgum_000.Checked = True
        Me.optArgum_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArgum_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArgum_000.Location = New System.Drawing.Point(12, 16)
        Me.optArgum_000.Name = "optArgum_000"
        Me.optArgum_000.Size = New System.Drawing.Size(145, 17)
        Me.optArgum_000.TabIndex = 55
        Me.optArgum_000.TabStop = True
        Me.optArgum_000.Text = "Iniciando pelo argumento"
        Me.optArgum_000.UseVisualStyleBackColor = False
        '
        'txArgumento
        '
        Me.txArgumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txArgumento.Location = New System.Drawing.Point(72, 56)
        Me.txArgumento.MaxLength = 15
        Me.txArgumento.Name = "txArgumento"
        Me.txArgumento.Size = New System.Drawing.Size(133, 20)
        Me.txArgumento.TabIndex = 59
        '
        'cmdBuscaNome
        '
        Me.cmdBuscaNome.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaNome.Enabled = False
        Me.cmdBuscaNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaNome.Location = New System.Drawing.Point(212, 55)
        Me.cmdBuscaNome.Name = "cmdBuscaNome"
        Me.cmdBuscaNome.Size = New System.Drawing.Size(61, 22)
        Me.cmdBuscaNome.TabIndex = 58
        Me.cmdBuscaNome.Text = "&Busca"
        Me.cmdBuscaNome.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(12, 59)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 13)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "Argumento"
        '
        'cmdFiltro
        '
        Me.cmdFiltro.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFiltro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFiltro.Location = New System.Drawing.Point(280, 12)
        Me.cmdFiltro.Name = "cmdFiltro"
        Me.cmdFiltro.Size = New System.Drawing.Size(81, 22)
        Me.cmdFiltro.TabIndex = 37
        Me.cmdFiltro.Text = "Filtro"
        Me.cmdFiltro.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opOrdemExib_001)
        Me.Frame2.Controls.Add(Me.opOrdemExib_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(401, 4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(247, 35)
        Me.Frame2.TabIndex = 38
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Ordem Exibição"
        '
        'opOrdemExib_001
        '
        Me.opOrdemExib_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdemExib_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdemExib_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdemExib_001.Location = New System.Drawing.Point(117, 14)
        Me.opOrdemExib_001.Name = "opOrdemExib_001"
        Me.opOrdemExib_001.Size = New System.Drawing.Size(111, 16)
        Me.opOrdemExib_001.TabIndex = 40
        Me.opOrdemExib_001.TabStop = True
        Me.opOrdemExib_001.Text = "Data de Entrada"
        Me.opOrdemExib_001.UseVisualStyleBackColor = False
        '
        'opOrdemExib_000
        '
        Me.opOrdemExib_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdemExib_000.Checked = True
        Me.opOrdemExib_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdemExib_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdemExib_000.Location = New System.Drawing.Point(17, 14)
        Me.opOrdemExib_000.Name = "opOrdemExib_000"
        Me.opOrdemExib_000.Size = New System.Drawing.Size(83, 16)
        Me.opOrdemExib_000.TabIndex = 39
        Me.opOrdemExib_000.TabStop = True
        Me.opOrdemExib_000.Text = "Processo"
        Me.opOrdemExib_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.opSitProc_002)
        Me.Frame1.Controls.Add(Me.opSitProc_001)
        Me.Frame1.Controls.Add(Me.opSitProc_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(245, 35)
        Me.Frame1.TabIndex = 33
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Processos"
        '
        'opSitProc_002
        '
        Me.opSitProc_002.BackColor = System.Drawing.SystemColors.Control
        Me.opSitProc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSitProc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSitProc_002.Location = New System.Drawing.Point(183, 14)
        Me.opSitProc_002.Name = "opSitProc_002"
        Me.opSitProc_002.Size = New System.Drawing.Size(59, 15)
        Me.opSitProc_002.TabIndex = 36
        Me.opSitProc_002.TabStop = True
        Me.opSitProc_002.Text = "Todos"
        Me.opSitProc_002.UseVisualStyleBackColor = False
        '
        'opSitProc_001
        '
        Me.opSitProc_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSitProc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSitProc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSitProc_001.Location = New System.Drawing.Point(87, 14)
        Me.opSitProc_001.Name = "opSitProc_001"
        Me.opSitProc_001.Size = New System.Drawing.Size(87, 15)
        Me.opSitProc_001.TabIndex = 35
        Me.opSitProc_001.TabStop = True
        Me.opSitProc_001.Text = "Encerrados"
        Me.opSitProc_001.UseVisualStyleBackColor = False
        '
        'opSitProc_000
        '
        Me.opSitProc_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSitProc_000.Checked = True
        Me.opSitProc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSitProc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSitProc_000.Location = New System.Drawing.Point(15, 14)
        Me.opSitProc_000.Name = "opSitProc_000"
        Me.opSitProc_000.Size = New System.Drawing.Size(67, 15)
        Me.opSitProc_000.TabIndex = 34
        Me.opSitProc_000.TabStop = True
        Me.opSitProc_000.Text = "Abertos"
        Me.opSitProc_000.UseVisualStyleBackColor = False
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
        Me.grGrid.Cols = 3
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
        Me.grGrid.Location = New System.Drawing.Point(4, 44)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(842, 411)
        Me.grGrid.TabIndex = 44
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdDocumentos)
        Me.SSTab1_TabPage1.Controls.Add(Me.FrameEmail)
        Me.SSTab1_TabPage1.Controls.Add(Me.txNumero)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdemails)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkCnjTst_001)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkCnjTst_000)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdAdvReclam)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdMotivoRel)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdAdvDefesa)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame7)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame6)
        Me.SSTab1_TabPage1.Controls.Add(Me.fraEventosFuturos)
        Me.SSTab1_TabPage1.Controls.Add(Me.fraDesfechoLide)
        Me.SSTab1_TabPage1.Controls.Add(Me.txReclamacao)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPedidos)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdFases)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdReclamentes)
        Me.SSTab1_TabPage1.Controls.Add(Me.txDataEncerramento)
        Me.SSTab1_TabPage1.Controls.Add(Me.txDataEntrada)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label3)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label2)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label0)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(846, 465)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Edição"
        '
        'cmdDocumentos
        '
        Me.cmdDocumentos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDocumentos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDocumentos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDocumentos.Location = New System.Drawing.Point(271, 440)
        Me.cmdDocumentos.Name = "cmdDocumentos"
        Me.cmdDocumentos.Size = New System.Drawing.Size(98, 21)
        Me.cmdDocumentos.TabIndex = 137
        Me.cmdDocumentos.Text = "Documentos"
        Me.cmdDocumentos.UseVisualStyleBackColor = False
        '
        'FrameEmail
        '
        Me.FrameEmail.BackColor = System.Drawing.SystemColors.Control
        Me.FrameEmail.Controls.Add(Me.cmdsaiemail)
        Me.FrameEmail.Controls.Add(Me.txemail5)
        Me.FrameEmail.Controls.Add(Me.txemail4)
        Me.FrameEmail.Controls.Add(Me.txemail3)
        Me.FrameEmail.Controls.Add(Me.txemail2)
        Me.FrameEmail.Controls.Add(Me.txemail1)
        Me.FrameEmail.Controls.Add(Me.Label32)
        Me.FrameEmail.Controls.Add(Me.Label29)
        Me.FrameEmail.Controls.Add(Me.Label28)
        Me.FrameEmail.Controls.Add(Me.Label27)
        Me.FrameEmail.Controls.Add(Me.Label25)
        Me.FrameEmail.Controls.Add(Me.Label21)
        Me.FrameEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameEmail.Location = New System.Drawing.Point(308, 112)
        Me.FrameEmail.Name = "FrameEmail"
        Me.FrameEmail.Size = New System.Drawing.Size(317, 197)
        Me.FrameEmail.TabIndex = 123
        Me.FrameEmail.TabStop = False
        Me.FrameEmail.Text = "E-mails Relacionados ao Processo"
        Me.FrameEmail.Visible = False
        '
        'cmdsaiemail
        '
        Me.cmdsaiemail.BackColor = System.Drawing.SystemColors.Control
        Me.cmdsaiemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdsaiemail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdsaiemail.Location = New System.Drawing.Point(226, 162)
        Me.cmdsaiemail.Name = "cmdsaiemail"
        Me.cmdsaiemail.Size = New System.Drawing.Size(80, 21)
        Me.cmdsaiemail.TabIndex = 134
        Me.cmdsaiemail.Text = "Fechar"
        Me.cmdsaiemail.UseVisualStyleBackColor = False
        '
        'txemail5
        '
        Me.txemail5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txemail5.Location = New System.Drawing.Point(70, 128)
        Me.txemail5.MaxLength = 100
        Me.txemail5.Name = "txemail5"
        Me.txemail5.Size = New System.Drawing.Size(235, 20)
        Me.txemail5.TabIndex = 132
        Me.txemail5.TabStop = False
        '
        'txemail4
        '
        Me.txemail4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txemail4.Location = New System.Drawing.Point(70, 102)
        Me.txemail4.MaxLength = 100
        Me.txemail4.Name = "txemail4"
        Me.txemail4.Size = New System.Drawing.Size(235, 20)
        Me.txemail4.TabIndex = 130
        Me.txemail4.TabStop = False
        '
        'txemail3
        '
        Me.txemail3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txemail3.Location = New System.Drawing.Point(70, 76)
        Me.txemail3.MaxLength = 100
        Me.txemail3.Name = "txemail3"
        Me.txemail3.Size = New System.Drawing.Size(235, 20)
        Me.txemail3.TabIndex = 128
        Me.txemail3.TabStop = False
        '
        'txemail2
        '
        Me.txemail2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txemail2.Location = New System.Drawing.Point(70, 50)
        Me.txemail2.MaxLength = 100
        Me.txemail2.Name = "txemail2"
        Me.txemail2.Size = New System.Drawing.Size(235, 20)
        Me.txemail2.TabIndex = 126
        Me.txemail2.TabStop = False
        '
        'txemail1
        '
        Me.txemail1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txemail1.Location = New System.Drawing.Point(70, 24)
        Me.txemail1.MaxLength = 100
        Me.txemail1.Name = "txemail1"
        Me.txemail1.Size = New System.Drawing.Size(235, 20)
        Me.txemail1.TabIndex = 124
        Me.txemail1.TabStop = False
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(8, 154)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(214, 33)
        Me.Label32.TabIndex = 135
        Me.Label32.Text = "Os campos desta janela serão salvos pela operação de salvamento da tela principal"& _
    "."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(24, 131)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(44, 13)
        Me.Label29.TabIndex = 133
        Me.Label29.Text = "E-mail 5"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(24, 105)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 131
        Me.Label28.Text = "E-mail 4"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(24, 79)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(44, 13)
        Me.Label27.TabIndex = 129
        Me.Label27.Text = "E-mail 3"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(24, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(44, 13)
        Me.Label25.TabIndex = 127
        Me.Label25.Text = "E-mail 2"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(24, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 13)
        Me.Label21.TabIndex = 125
        Me.Label21.Text = "E-mail 1"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txNumero
        '
        Me.txNumero.AllowPromptAsInput = False
        Me.txNumero.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskIncludeLiterals
        Me.txNumero.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNumero.HidePromptOnLeave = True
        Me.txNumero.Location = New System.Drawing.Point(244, 9)
        Me.txNumero.Name = "txNumero"
        Me.txNumero.ResetOnPrompt = False
        Me.txNumero.ResetOnSpace = False
        Me.txNumero.Size = New System.Drawing.Size(222, 20)
        Me.txNumero.TabIndex = 0
        Me.txNumero.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cmdemails
        '
        Me.cmdemails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdemails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdemails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdemails.Location = New System.Drawing.Point(137, 440)
        Me.cmdemails.Name = "cmdemails"
        Me.cmdemails.Size = New System.Drawing.Size(124, 21)
        Me.cmdemails.TabIndex = 122
        Me.cmdemails.Text = "E-mails Relacionados"
        Me.cmdemails.UseVisualStyleBackColor = False
        '
        'chkCnjTst_001
        '
        Me.chkCnjTst_001.BackColor = System.Drawing.SystemColors.Control
        Me.chkCnjTst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCnjTst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCnjTst_001.Location = New System.Drawing.Point(64, 12)
        Me.chkCnjTst_001.Name = "chkCnjTst_001"
        Me.chkCnjTst_001.Size = New System.Drawing.Size(47, 17)
        Me.chkCnjTst_001.TabIndex = 121
        Me.chkCnjTst_001.Text = "TST"
        Me.chkCnjTst_001.UseVisualStyleBackColor = False
        '
        'chkCnjTst_000
        '
        Me.chkCnjTst_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkCnjTst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCnjTst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCnjTst_000.Location = New System.Drawing.Point(12, 12)
        Me.chkCnjTst_000.Name = "chkCnjTst_000"
        Me.chkCnjTst_000.Size = New System.Drawing.Size(47, 17)
        Me.chkCnjTst_000.TabIndex = 120
        Me.chkCnjTst_000.Text = "CNJ"
        Me.chkCnjTst_000.UseVisualStyleBackColor = False
        '
        'cmdAdvReclam
        '
        Me.cmdAdvReclam.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdvReclam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvReclam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdvReclam.Location = New System.Drawing.Point(417, 440)
        Me.cmdAdvReclam.Name = "cmdAdvReclam"
        Me.cmdAdvReclam.Size = New System.Drawing.Size(80, 21)
        Me.cmdAdvReclam.TabIndex = 23
        Me.cmdAdvReclam.Text = "Adv. Reclam."
        Me.cmdAdvReclam.UseVisualStyleBackColor = False
        '
        'cmdMotivoRel
        '
        Me.cmdMotivoRel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMotivoRel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotivoRel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMotivoRel.Location = New System.Drawing.Point(8, 440)
        Me.cmdMotivoRel.Name = "cmdMotivoRel"
        Me.cmdMotivoRel.Size = New System.Drawing.Size(124, 21)
        Me.cmdMotivoRel.TabIndex = 22
        Me.cmdMotivoRel.Text = "Motivo de Relevância"
        Me.cmdMotivoRel.UseVisualStyleBackColor = False
        '
        'cmdAdvDefesa
        '
        Me.cmdAdvDefesa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdvDefesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvDefesa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdvDefesa.Location = New System.Drawing.Point(501, 440)
        Me.cmdAdvDefesa.Name = "cmdAdvDefesa"
        Me.cmdAdvDefesa.Size = New System.Drawing.Size(82, 21)
        Me.cmdAdvDefesa.TabIndex = 24
        Me.cmdAdvDefesa.Text = "Adv. Defesa"
        Me.cmdAdvDefesa.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.cmdPlist_003)
        Me.Frame7.Controls.Add(Me.cmdPlist_002)
        Me.Frame7.Controls.Add(Me.txRegiao)
        Me.Frame7.Controls.Add(Me.txComarca)
        Me.Frame7.Controls.Add(Me.txReclamante)
        Me.Frame7.Controls.Add(Me.txEmpresa)
        Me.Frame7.Controls.Add(Me.txFilial)
        Me.Frame7.Controls.Add(Me.txtCodOutorgante)
        Me.Frame7.Controls.Add(Me.cmdOutorgante)
        Me.Frame7.Controls.Add(Me.txtCodPreposto)
        Me.Frame7.Controls.Add(Me.cmdPreposto)
        Me.Frame7.Controls.Add(Me.txVaraJunta)
        Me.Frame7.Controls.Add(Me.txtCodigoVara)
        Me.Frame7.Controls.Add(Me.cmdVara)
        Me.Frame7.Controls.Add(Me.txCodAdvRecte)
        Me.Frame7.Controls.Add(Me.txCodAdvDefesa)
        Me.Frame7.Controls.Add(Me.txCodJuiz)
        Me.Frame7.Controls.Add(Me.cmdJuiz)
        Me.Frame7.Controls.Add(Me.Label30)
        Me.Frame7.Controls.Add(Me.lblRegiao)
        Me.Frame7.Controls.Add(Me.lblComarca)
        Me.Frame7.Controls.Add(Me.Label24)
        Me.Frame7.Controls.Add(Me.lblReclamante)
        Me.Frame7.Controls.Add(Me.Label26)
        Me.Frame7.Controls.Add(Me.lblEmpresa)
        Me.Frame7.Controls.Add(Me.Label23)
        Me.Frame7.Controls.Add(Me.lblFilial)
        Me.Frame7.Controls.Add(Me.Label20)
        Me.Frame7.Controls.Add(Me.Label16)
        Me.Frame7.Controls.Add(Me.lblDenOutorgante)
        Me.Frame7.Controls.Add(Me.Label4)
        Me.Frame7.Controls.Add(Me.lblDenPreposto)
        Me.Frame7.Controls.Add(Me.Label15)
        Me.Frame7.Controls.Add(Me.Label9)
        Me.Frame7.Controls.Add(Me.Label10)
        Me.Frame7.Controls.Add(Me.lblAdvRecte)
        Me.Frame7.Controls.Add(Me.lblAdvDefesa)
        Me.Frame7.Controls.Add(Me.Label12)
        Me.Frame7.Controls.Add(Me.lblJuiz)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(8, 272)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(833, 155)
        Me.Frame7.TabIndex = 86
        Me.Frame7.TabStop = False
        '
        'cmdPlist_003
        '
        Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_003.DisabledPicture = CType(resources.GetObject("cmdPlist_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_003.Location = New System.Drawing.Point(711, 99)
        Me.cmdPlist_003.Name = "cmdPlist_003"
        Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"), System.Drawing.Image)
        Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_003.TabIndex = 19
        Me.cmdPlist_003.Text = "..."
        Me.cmdPlist_003.UseVisualStyleBackColor = False
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.DisabledPicture = CType(resources.GetObject("cmdPlist_002.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(486, 99)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 21)
        Me.cmdPlist_002.TabIndex = 18
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'txRegiao
        '
        Me.txRegiao.Enabled = False
        Me.txRegiao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRegiao.Location = New System.Drawing.Point(656, 99)
        Me.txRegiao.MaxLength = 5
        Me.txRegiao.Name = "txRegiao"
        Me.txRegiao.Size = New System.Drawing.Size(53, 20)
        Me.txRegiao.TabIndex = 112
        Me.txRegiao.TabStop = False
        '
        'txComarca
        '
        Me.txComarca.Enabled = False
        Me.txComarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txComarca.Location = New System.Drawing.Point(430, 100)
        Me.txComarca.MaxLength = 5
        Me.txComarca.Name = "txComarca"
        Me.txComarca.Size = New System.Drawing.Size(53, 20)
        Me.txComarca.TabIndex = 109
        Me.txComarca.TabStop = False
        '
        'txReclamante
        '
        Me.txReclamante.Enabled = False
        Me.txReclamante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txReclamante.Location = New System.Drawing.Point(104, 49)
        Me.txReclamante.MaxLength = 5
        Me.txReclamante.Name = "txReclamante"
        Me.txReclamante.Size = New System.Drawing.Size(53, 20)
        Me.txReclamante.TabIndex = 94
        Me.txReclamante.TabStop = False
        '
        'txEmpresa
        '
        Me.txEmpresa.Enabled = False
        Me.txEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txEmpresa.Location = New System.Drawing.Point(430, 49)
        Me.txEmpresa.MaxLength = 5
        Me.txEmpresa.Name = "txEmpresa"
        Me.txEmpresa.Size = New System.Drawing.Size(53, 20)
        Me.txEmpresa.TabIndex = 97
        Me.txEmpresa.TabStop = False
        '
        'txFilial
        '
        Me.txFilial.Enabled = False
        Me.txFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFilial.Location = New System.Drawing.Point(656, 49)
        Me.txFilial.MaxLength = 5
        Me.txFilial.Name = "txFilial"
        Me.txFilial.Size = New System.Drawing.Size(53, 20)
        Me.txFilial.TabIndex = 100
        Me.txFilial.TabStop = False
        '
        'txtCodOutorgante
        '
        Me.txtCodOutorgante.Enabled = False
        Me.txtCodOutorgante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodOutorgante.Location = New System.Drawing.Point(430, 124)
        Me.txtCodOutorgante.Name = "txtCodOutorgante"
        Me.txtCodOutorgante.Size = New System.Drawing.Size(53, 20)
        Me.txtCodOutorgante.TabIndex = 118
        '
        'cmdOutorgante
        '
        Me.cmdOutorgante.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOutorgante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOutorgante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOutorgante.Location = New System.Drawing.Point(486, 124)
        Me.cmdOutorgante.Name = "cmdOutorgante"
        Me.cmdOutorgante.Size = New System.Drawing.Size(24, 21)
        Me.cmdOutorgante.TabIndex = 21
        Me.cmdOutorgante.Text = "..."
        Me.cmdOutorgante.UseVisualStyleBackColor = False
        '
        'txtCodPreposto
        '
        Me.txtCodPreposto.Enabled = False
        Me.txtCodPreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodPreposto.Location = New System.Drawing.Point(104, 124)
        Me.txtCodPreposto.Name = "txtCodPreposto"
        Me.txtCodPreposto.Size = New System.Drawing.Size(53, 20)
        Me.txtCodPreposto.TabIndex = 115
        '
        'cmdPreposto
        '
        Me.cmdPreposto.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreposto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPreposto.Location = New System.Drawing.Point(161, 123)
        Me.cmdPreposto.Name = "cmdPreposto"
        Me.cmdPreposto.Size = New System.Drawing.Size(24, 22)
        Me.cmdPreposto.TabIndex = 20
        Me.cmdPreposto.Text = "..."
        Me.cmdPreposto.UseVisualStyleBackColor = False
        '
        'txVaraJunta
        '
        Me.txVaraJunta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVaraJunta.Location = New System.Drawing.Point(189, 73)
        Me.txVaraJunta.MaxLength = 20
        Me.txVaraJunta.Name = "txVaraJunta"
        Me.txVaraJunta.Size = New System.Drawing.Size(521, 20)
        Me.txVaraJunta.TabIndex = 104
        '
        'txtCodigoVara
        '
        Me.txtCodigoVara.Enabled = False
        Me.txtCodigoVara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoVara.Location = New System.Drawing.Point(104, 73)
        Me.txtCodigoVara.Name = "txtCodigoVara"
        Me.txtCodigoVara.Size = New System.Drawing.Size(53, 20)
        Me.txtCodigoVara.TabIndex = 103
        '
        'cmdVara
        '
        Me.cmdVara.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVara.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVara.Location = New System.Drawing.Point(161, 72)
        Me.cmdVara.Name = "cmdVara"
        Me.cmdVara.Size = New System.Drawing.Size(24, 22)
        Me.cmdVara.TabIndex = 16
        Me.cmdVara.Text = "..."
        Me.cmdVara.UseVisualStyleBackColor = False
        '
        'txCodAdvRecte
        '
        Me.txCodAdvRecte.Enabled = False
        Me.txCodAdvRecte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodAdvRecte.Location = New System.Drawing.Point(104, 22)
        Me.txCodAdvRecte.MaxLength = 5
        Me.txCodAdvRecte.Name = "txCodAdvRecte"
        Me.txCodAdvRecte.Size = New System.Drawing.Size(53, 20)
        Me.txCodAdvRecte.TabIndex = 88
        Me.txCodAdvRecte.TabStop = False
        '
        'txCodAdvDefesa
        '
        Me.txCodAdvDefesa.Enabled = False
        Me.txCodAdvDefesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodAdvDefesa.Location = New System.Drawing.Point(430, 22)
        Me.txCodAdvDefesa.MaxLength = 5
        Me.txCodAdvDefesa.Name = "txCodAdvDefesa"
        Me.txCodAdvDefesa.Size = New System.Drawing.Size(53, 20)
        Me.txCodAdvDefesa.TabIndex = 91
        Me.txCodAdvDefesa.TabStop = False
        '
        'txCodJuiz
        '
        Me.txCodJuiz.Enabled = False
        Me.txCodJuiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodJuiz.Location = New System.Drawing.Point(104, 99)
        Me.txCodJuiz.MaxLength = 5
        Me.txCodJuiz.Name = "txCodJuiz"
        Me.txCodJuiz.Size = New System.Drawing.Size(53, 20)
        Me.txCodJuiz.TabIndex = 106
        Me.txCodJuiz.TabStop = False
        '
        'cmdJuiz
        '
        Me.cmdJuiz.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJuiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJuiz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJuiz.Location = New System.Drawing.Point(161, 98)
        Me.cmdJuiz.Name = "cmdJuiz"
        Me.cmdJuiz.Size = New System.Drawing.Size(24, 22)
        Me.cmdJuiz.TabIndex = 17
        Me.cmdJuiz.Text = "..."
        Me.cmdJuiz.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(613, 102)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 13)
        Me.Label30.TabIndex = 111
        Me.Label30.Text = "Região"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRegiao
        '
        Me.lblRegiao.BackColor = System.Drawing.SystemColors.Control
        Me.lblRegiao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegiao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRegiao.Location = New System.Drawing.Point(736, 104)
        Me.lblRegiao.Name = "lblRegiao"
        Me.lblRegiao.Size = New System.Drawing.Size(93, 13)
        Me.lblRegiao.TabIndex = 113
        Me.lblRegiao.Text = "Região"
        '
        'lblComarca
        '
        Me.lblComarca.BackColor = System.Drawing.SystemColors.Control
        Me.lblComarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComarca.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblComarca.Location = New System.Drawing.Point(510, 102)
        Me.lblComarca.Name = "lblComarca"
        Me.lblComarca.Size = New System.Drawing.Size(119, 15)
        Me.lblComarca.TabIndex = 110
        Me.lblComarca.Text = "Comarca"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(379, 103)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 13)
        Me.Label24.TabIndex = 108
        Me.Label24.Text = "Comarca"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReclamante
        '
        Me.lblReclamante.BackColor = System.Drawing.SystemColors.Control
        Me.lblReclamante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReclamante.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblReclamante.Location = New System.Drawing.Point(159, 52)
        Me.lblReclamante.Name = "lblReclamante"
        Me.lblReclamante.Size = New System.Drawing.Size(201, 13)
        Me.lblReclamante.TabIndex = 95
        Me.lblReclamante.Text = "Nome Reclamante"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(380, 52)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 13)
        Me.Label26.TabIndex = 96
        Me.Label26.Text = "Empresa"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEmpresa
        '
        Me.lblEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.lblEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpresa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEmpresa.Location = New System.Drawing.Point(485, 52)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(137, 13)
        Me.lblEmpresa.TabIndex = 98
        Me.lblEmpresa.Text = "Empresa Reclamada"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(7, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(95, 13)
        Me.Label23.TabIndex = 93
        Me.Label23.Text = "Nome Reclamante"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFilial
        '
        Me.lblFilial.BackColor = System.Drawing.SystemColors.Control
        Me.lblFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFilial.Location = New System.Drawing.Point(710, 52)
        Me.lblFilial.Name = "lblFilial"
        Me.lblFilial.Size = New System.Drawing.Size(115, 13)
        Me.lblFilial.TabIndex = 101
        Me.lblFilial.Text = "Filial Reclamada"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(626, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 13)
        Me.Label20.TabIndex = 99
        Me.Label20.Text = "Filial"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(368, 127)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 117
        Me.Label16.Text = "Outorgante"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDenOutorgante
        '
        Me.lblDenOutorgante.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenOutorgante.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDenOutorgante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenOutorgante.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenOutorgante.Location = New System.Drawing.Point(509, 128)
        Me.lblDenOutorgante.Name = "lblDenOutorgante"
        Me.lblDenOutorgante.Size = New System.Drawing.Size(317, 13)
        Me.lblDenOutorgante.TabIndex = 119
        Me.lblDenOutorgante.Text = "Outorgante"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(53, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Preposto"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDenPreposto
        '
        Me.lblDenPreposto.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenPreposto.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDenPreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenPreposto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenPreposto.Location = New System.Drawing.Point(186, 127)
        Me.lblDenPreposto.Name = "lblDenPreposto"
        Me.lblDenPreposto.Size = New System.Drawing.Size(175, 13)
        Me.lblDenPreposto.TabIndex = 116
        Me.lblDenPreposto.Text = "Preposto"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(22, 76)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 102
        Me.Label15.Text = "Código da Vara"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(13, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "Adv. Reclamante"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(362, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "Adv. Defesa"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAdvRecte
        '
        Me.lblAdvRecte.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdvRecte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvRecte.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAdvRecte.Location = New System.Drawing.Point(160, 25)
        Me.lblAdvRecte.Name = "lblAdvRecte"
        Me.lblAdvRecte.Size = New System.Drawing.Size(207, 13)
        Me.lblAdvRecte.TabIndex = 90
        Me.lblAdvRecte.Text = "Adv. Reclamante"
        '
        'lblAdvDefesa
        '
        Me.lblAdvDefesa.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdvDefesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvDefesa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAdvDefesa.Location = New System.Drawing.Point(485, 25)
        Me.lblAdvDefesa.Name = "lblAdvDefesa"
        Me.lblAdvDefesa.Size = New System.Drawing.Size(331, 13)
        Me.lblAdvDefesa.TabIndex = 92
        Me.lblAdvDefesa.Text = "Adv. Defesa"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(77, 102)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 105
        Me.Label12.Text = "Juiz"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblJuiz
        '
        Me.lblJuiz.BackColor = System.Drawing.SystemColors.Control
        Me.lblJuiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJuiz.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblJuiz.Location = New System.Drawing.Point(186, 102)
        Me.lblJuiz.Name = "lblJuiz"
        Me.lblJuiz.Size = New System.Drawing.Size(193, 13)
        Me.lblJuiz.TabIndex = 107
        Me.lblJuiz.Text = "Juiz"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.txValorDepRecursais)
        Me.Frame6.Controls.Add(Me.lblDepRecursais)
        Me.Frame6.Controls.Add(Me.txProvisao)
        Me.Frame6.Controls.Add(Me.txValorLiquidado)
        Me.Frame6.Controls.Add(Me.txValorCustas)
        Me.Frame6.Controls.Add(Me.txValorEstimado)
        Me.Frame6.Controls.Add(Me.TxGrauRisco)
        Me.Frame6.Controls.Add(Me.txValorINSS)
        Me.Frame6.Controls.Add(Me.txValorFGTS)
        Me.Frame6.Controls.Add(Me.txValorEstimPedido)
        Me.Frame6.Controls.Add(Me.txJuros)
        Me.Frame6.Controls.Add(Me.Label31)
        Me.Frame6.Controls.Add(Me.Label13)
        Me.Frame6.Controls.Add(Me.Label8)
        Me.Frame6.Controls.Add(Me.Label5)
        Me.Frame6.Controls.Add(Me.Label22)
        Me.Frame6.Controls.Add(Me.Label6)
        Me.Frame6.Controls.Add(Me.Label7)
        Me.Frame6.Controls.Add(Me.Label11)
        Me.Frame6.Controls.Add(Me.lblTotal)
        Me.Frame6.Controls.Add(Me.Label1)
        Me.Frame6.Controls.Add(Me.Label14)
        Me.Frame6.Controls.Add(Me.lblJuros)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(114, 168)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(727, 99)
        Me.Frame6.TabIndex = 72
        Me.Frame6.TabStop = False
        '
        'txValorDepRecursais
        '
        Me.txValorDepRecursais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorDepRecursais.Location = New System.Drawing.Point(88, 72)
        Me.txValorDepRecursais.MaxLength = 18
        Me.txValorDepRecursais.Multiline = True
        Me.txValorDepRecursais.Name = "txValorDepRecursais"
        Me.txValorDepRecursais.ReadOnly = True
        Me.txValorDepRecursais.Size = New System.Drawing.Size(87, 19)
        Me.txValorDepRecursais.TabIndex = 139
        Me.txValorDepRecursais.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDepRecursais
        '
        Me.lblDepRecursais.BackColor = System.Drawing.SystemColors.Control
        Me.lblDepRecursais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepRecursais.ForeColor = System.Drawing.Color.Blue
        Me.lblDepRecursais.Location = New System.Drawing.Point(4, 75)
        Me.lblDepRecursais.Name = "lblDepRecursais"
        Me.lblDepRecursais.Size = New System.Drawing.Size(82, 13)
        Me.lblDepRecursais.TabIndex = 140
        Me.lblDepRecursais.Text = "Dep. Recursais"
        '
        'txProvisao
        '
        Me.txProvisao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txProvisao.Location = New System.Drawing.Point(300, 16)
        Me.txProvisao.MaxLength = 18
        Me.txProvisao.Multiline = True
        Me.txProvisao.Name = "txProvisao"
        Me.txProvisao.Size = New System.Drawing.Size(87, 19)
        Me.txProvisao.TabIndex = 9
        Me.txProvisao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValorLiquidado
        '
        Me.txValorLiquidado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorLiquidado.Location = New System.Drawing.Point(476, 18)
        Me.txValorLiquidado.MaxLength = 18
        Me.txValorLiquidado.Multiline = True
        Me.txValorLiquidado.Name = "txValorLiquidado"
        Me.txValorLiquidado.Size = New System.Drawing.Size(87, 19)
        Me.txValorLiquidado.TabIndex = 10
        Me.txValorLiquidado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValorCustas
        '
        Me.txValorCustas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorCustas.Location = New System.Drawing.Point(629, 44)
        Me.txValorCustas.MaxLength = 18
        Me.txValorCustas.Multiline = True
        Me.txValorCustas.Name = "txValorCustas"
        Me.txValorCustas.Size = New System.Drawing.Size(86, 19)
        Me.txValorCustas.TabIndex = 15
        Me.txValorCustas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValorEstimado
        '
        Me.txValorEstimado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorEstimado.Location = New System.Drawing.Point(88, 16)
        Me.txValorEstimado.MaxLength = 18
        Me.txValorEstimado.Multiline = True
        Me.txValorEstimado.Name = "txValorEstimado"
        Me.txValorEstimado.Size = New System.Drawing.Size(87, 19)
        Me.txValorEstimado.TabIndex = 8
        Me.txValorEstimado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxGrauRisco
        '
        Me.TxGrauRisco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxGrauRisco.Location = New System.Drawing.Point(300, 44)
        Me.TxGrauRisco.Name = "TxGrauRisco"
        Me.TxGrauRisco.Size = New System.Drawing.Size(87, 20)
        Me.TxGrauRisco.TabIndex = 13
        Me.TxGrauRisco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValorINSS
        '
        Me.txValorINSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorINSS.Location = New System.Drawing.Point(629, 16)
        Me.txValorINSS.MaxLength = 18
        Me.txValorINSS.Multiline = True
        Me.txValorINSS.Name = "txValorINSS"
        Me.txValorINSS.Size = New System.Drawing.Size(87, 19)
        Me.txValorINSS.TabIndex = 11
        Me.txValorINSS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValorFGTS
        '
        Me.txValorFGTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorFGTS.Location = New System.Drawing.Point(475, 44)
        Me.txValorFGTS.MaxLength = 18
        Me.txValorFGTS.Multiline = True
        Me.txValorFGTS.Name = "txValorFGTS"
        Me.txValorFGTS.Size = New System.Drawing.Size(87, 19)
        Me.txValorFGTS.TabIndex = 14
        Me.txValorFGTS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValorEstimPedido
        '
        Me.txValorEstimPedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorEstimPedido.Location = New System.Drawing.Point(88, 44)
        Me.txValorEstimPedido.Name = "txValorEstimPedido"
        Me.txValorEstimPedido.Size = New System.Drawing.Size(87, 20)
        Me.txValorEstimPedido.TabIndex = 12
        Me.txValorEstimPedido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txJuros
        '
        Me.txJuros.Enabled = False
        Me.txJuros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txJuros.Location = New System.Drawing.Point(300, 73)
        Me.txJuros.Name = "txJuros"
        Me.txJuros.Size = New System.Drawing.Size(87, 20)
        Me.txJuros.TabIndex = 82
        Me.txJuros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(250, 19)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 13)
        Me.Label31.TabIndex = 74
        Me.Label31.Text = "Provisão"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(394, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 13)
        Me.Label13.TabIndex = 75
        Me.Label13.Text = "Valor Liquidado"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(588, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "Custas"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(10, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Valor da Inicial"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(223, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 13)
        Me.Label22.TabIndex = 79
        Me.Label22.Text = "Grau de Risco"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(594, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "INSS"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(438, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 80
        Me.Label7.Text = "FGTS"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(591, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 84
        Me.Label11.Text = "Total"
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotal.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotal.Location = New System.Drawing.Point(630, 73)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(86, 19)
        Me.lblTotal.TabIndex = 85
        Me.lblTotal.Text = "Label12"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(52, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Risco"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(266, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 81
        Me.Label14.Text = "Juros"
        '
        'lblJuros
        '
        Me.lblJuros.AutoSize = True
        Me.lblJuros.BackColor = System.Drawing.SystemColors.Control
        Me.lblJuros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJuros.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblJuros.Location = New System.Drawing.Point(424, 76)
        Me.lblJuros.Name = "lblJuros"
        Me.lblJuros.Size = New System.Drawing.Size(104, 13)
        Me.lblJuros.TabIndex = 83
        Me.lblJuros.Text = "Percentual de Juros:"
        '
        'fraEventosFuturos
        '
        Me.fraEventosFuturos.BackColor = System.Drawing.SystemColors.Control
        Me.fraEventosFuturos.Controls.Add(Me.opChance_000)
        Me.fraEventosFuturos.Controls.Add(Me.opChance_001)
        Me.fraEventosFuturos.Controls.Add(Me.opChance_002)
        Me.fraEventosFuturos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEventosFuturos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraEventosFuturos.Location = New System.Drawing.Point(8, 168)
        Me.fraEventosFuturos.Name = "fraEventosFuturos"
        Me.fraEventosFuturos.Size = New System.Drawing.Size(100, 99)
        Me.fraEventosFuturos.TabIndex = 7
        Me.fraEventosFuturos.TabStop = False
        Me.fraEventosFuturos.Text = "Eventos Futuros"
        '
        'opChance_000
        '
        Me.opChance_000.BackColor = System.Drawing.SystemColors.Control
        Me.opChance_000.Checked = True
        Me.opChance_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opChance_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opChance_000.Location = New System.Drawing.Point(8, 21)
        Me.opChance_000.Name = "opChance_000"
        Me.opChance_000.Size = New System.Drawing.Size(71, 17)
        Me.opChance_000.TabIndex = 69
        Me.opChance_000.TabStop = True
        Me.opChance_000.Text = "Provável"
        Me.opChance_000.UseVisualStyleBackColor = False
        '
        'opChance_001
        '
        Me.opChance_001.BackColor = System.Drawing.SystemColors.Control
        Me.opChance_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opChance_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opChance_001.Location = New System.Drawing.Point(8, 48)
        Me.opChance_001.Name = "opChance_001"
        Me.opChance_001.Size = New System.Drawing.Size(72, 17)
        Me.opChance_001.TabIndex = 70
        Me.opChance_001.TabStop = True
        Me.opChance_001.Text = "Possível"
        Me.opChance_001.UseVisualStyleBackColor = False
        '
        'opChance_002
        '
        Me.opChance_002.BackColor = System.Drawing.SystemColors.Control
        Me.opChance_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opChance_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opChance_002.Location = New System.Drawing.Point(8, 76)
        Me.opChance_002.Name = "opChance_002"
        Me.opChance_002.Size = New System.Drawing.Size(68, 17)
        Me.opChance_002.TabIndex = 71
        Me.opChance_002.TabStop = True
        Me.opChance_002.Text = "Remota"
        Me.opChance_002.UseVisualStyleBackColor = False
        '
        'fraDesfechoLide
        '
        Me.fraDesfechoLide.BackColor = System.Drawing.SystemColors.Control
        Me.fraDesfechoLide.Controls.Add(Me.Frame3)
        Me.fraDesfechoLide.Controls.Add(Me.Frame4)
        Me.fraDesfechoLide.Controls.Add(Me.Frame5)
        Me.fraDesfechoLide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraDesfechoLide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDesfechoLide.Location = New System.Drawing.Point(8, 104)
        Me.fraDesfechoLide.Name = "fraDesfechoLide"
        Me.fraDesfechoLide.Size = New System.Drawing.Size(840, 61)
        Me.fraDesfechoLide.TabIndex = 45
        Me.fraDesfechoLide.TabStop = False
        Me.fraDesfechoLide.Text = " Desfecho da Lide "
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opProbabilidade_002)
        Me.Frame3.Controls.Add(Me.opProbabilidade_001)
        Me.Frame3.Controls.Add(Me.opProbabilidade_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(12, 12)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(313, 36)
        Me.Frame3.TabIndex = 4
        Me.Frame3.TabStop = False
        '
        'opProbabilidade_002
        '
        Me.opProbabilidade_002.BackColor = System.Drawing.SystemColors.Control
        Me.opProbabilidade_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opProbabilidade_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opProbabilidade_002.Location = New System.Drawing.Point(232, 13)
        Me.opProbabilidade_002.Name = "opProbabilidade_002"
        Me.opProbabilidade_002.Size = New System.Drawing.Size(63, 17)
        Me.opProbabilidade_002.TabIndex = 48
        Me.opProbabilidade_002.TabStop = True
        Me.opProbabilidade_002.Text = "Remota"
        Me.opProbabilidade_002.UseVisualStyleBackColor = False
        '
        'opProbabilidade_001
        '
        Me.opProbabilidade_001.BackColor = System.Drawing.SystemColors.Control
        Me.opProbabilidade_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opProbabilidade_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opProbabilidade_001.Location = New System.Drawing.Point(128, 12)
        Me.opProbabilidade_001.Name = "opProbabilidade_001"
        Me.opProbabilidade_001.Size = New System.Drawing.Size(70, 17)
        Me.opProbabilidade_001.TabIndex = 47
        Me.opProbabilidade_001.TabStop = True
        Me.opProbabilidade_001.Text = "Possível"
        Me.opProbabilidade_001.UseVisualStyleBackColor = False
        '
        'opProbabilidade_000
        '
        Me.opProbabilidade_000.BackColor = System.Drawing.SystemColors.Control
        Me.opProbabilidade_000.Checked = True
        Me.opProbabilidade_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opProbabilidade_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opProbabilidade_000.Location = New System.Drawing.Point(8, 13)
        Me.opProbabilidade_000.Name = "opProbabilidade_000"
        Me.opProbabilidade_000.Size = New System.Drawing.Size(73, 17)
        Me.opProbabilidade_000.TabIndex = 46
        Me.opProbabilidade_000.TabStop = True
        Me.opProbabilidade_000.Text = "Provável"
        Me.opProbabilidade_000.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.opSituacao_001)
        Me.Frame4.Controls.Add(Me.opSituacao_000)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(385, 12)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(203, 36)
        Me.Frame4.TabIndex = 5
        Me.Frame4.TabStop = False
        '
        'opSituacao_001
        '
        Me.opSituacao_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSituacao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSituacao_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSituacao_001.Location = New System.Drawing.Point(84, 13)
        Me.opSituacao_001.Name = "opSituacao_001"
        Me.opSituacao_001.Size = New System.Drawing.Size(110, 17)
        Me.opSituacao_001.TabIndex = 50
        Me.opSituacao_001.TabStop = True
        Me.opSituacao_001.Text = "Risco de Perda"
        Me.opSituacao_001.UseVisualStyleBackColor = False
        '
        'opSituacao_000
        '
        Me.opSituacao_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSituacao_000.Checked = True
        Me.opSituacao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSituacao_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSituacao_000.Location = New System.Drawing.Point(12, 13)
        Me.opSituacao_000.Name = "opSituacao_000"
        Me.opSituacao_000.Size = New System.Drawing.Size(60, 17)
        Me.opSituacao_000.TabIndex = 49
        Me.opSituacao_000.TabStop = True
        Me.opSituacao_000.Text = "Êxito"
        Me.opSituacao_000.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.opIntegracao_001)
        Me.Frame5.Controls.Add(Me.opIntegracao_000)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(660, 12)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(168, 36)
        Me.Frame5.TabIndex = 6
        Me.Frame5.TabStop = False
        '
        'opIntegracao_001
        '
        Me.opIntegracao_001.BackColor = System.Drawing.SystemColors.Control
        Me.opIntegracao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opIntegracao_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opIntegracao_001.Location = New System.Drawing.Point(81, 14)
        Me.opIntegracao_001.Name = "opIntegracao_001"
        Me.opIntegracao_001.Size = New System.Drawing.Size(72, 17)
        Me.opIntegracao_001.TabIndex = 52
        Me.opIntegracao_001.TabStop = True
        Me.opIntegracao_001.Text = "Em parte"
        Me.opIntegracao_001.UseVisualStyleBackColor = False
        '
        'opIntegracao_000
        '
        Me.opIntegracao_000.BackColor = System.Drawing.SystemColors.Control
        Me.opIntegracao_000.Checked = True
        Me.opIntegracao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opIntegracao_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opIntegracao_000.Location = New System.Drawing.Point(12, 13)
        Me.opIntegracao_000.Name = "opIntegracao_000"
        Me.opIntegracao_000.Size = New System.Drawing.Size(65, 17)
        Me.opIntegracao_000.TabIndex = 51
        Me.opIntegracao_000.TabStop = True
        Me.opIntegracao_000.Text = "Integral"
        Me.opIntegracao_000.UseVisualStyleBackColor = False
        '
        'txReclamacao
        '
        Me.txReclamacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txReclamacao.Location = New System.Drawing.Point(8, 36)
        Me.txReclamacao.MaxLength = 1450
        Me.txReclamacao.Multiline = True
        Me.txReclamacao.Name = "txReclamacao"
        Me.txReclamacao.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
        Me.txReclamacao.Size = New System.Drawing.Size(831, 64)
        Me.txReclamacao.TabIndex = 3
        '
        'cmdPedidos
        '
        Me.cmdPedidos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPedidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPedidos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPedidos.Location = New System.Drawing.Point(588, 440)
        Me.cmdPedidos.Name = "cmdPedidos"
        Me.cmdPedidos.Size = New System.Drawing.Size(82, 21)
        Me.cmdPedidos.TabIndex = 25
        Me.cmdPedidos.Text = "&Pedidos"
        Me.cmdPedidos.UseVisualStyleBackColor = False
        '
        'cmdFases
        '
        Me.cmdFases.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFases.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFases.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFases.Location = New System.Drawing.Point(761, 440)
        Me.cmdFases.Name = "cmdFases"
        Me.cmdFases.Size = New System.Drawing.Size(80, 21)
        Me.cmdFases.TabIndex = 27
        Me.cmdFases.Text = "&Fases"
        Me.cmdFases.UseVisualStyleBackColor = False
        '
        'cmdReclamentes
        '
        Me.cmdReclamentes.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReclamentes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReclamentes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReclamentes.Location = New System.Drawing.Point(675, 440)
        Me.cmdReclamentes.Name = "cmdReclamentes"
        Me.cmdReclamentes.Size = New System.Drawing.Size(82, 21)
        Me.cmdReclamentes.TabIndex = 26
        Me.cmdReclamentes.Text = "&Reclamantes"
        Me.cmdReclamentes.UseVisualStyleBackColor = False
        '
        'txDataEncerramento
        '
        Me.txDataEncerramento.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskIncludeLiterals
        Me.txDataEncerramento.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataEncerramento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataEncerramento.HidePromptOnLeave = True
        Me.txDataEncerramento.Location = New System.Drawing.Point(762, 9)
        Me.txDataEncerramento.Mask = "##/##/####"
        Me.txDataEncerramento.Name = "txDataEncerramento"
        Me.txDataEncerramento.ResetOnPrompt = False
        Me.txDataEncerramento.ResetOnSpace = False
        Me.txDataEncerramento.Size = New System.Drawing.Size(77, 20)
        Me.txDataEncerramento.TabIndex = 2
        Me.txDataEncerramento.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataEntrada
        '
        Me.txDataEntrada.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskIncludeLiterals
        Me.txDataEntrada.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataEntrada.HidePromptOnLeave = True
        Me.txDataEntrada.Location = New System.Drawing.Point(588, 9)
        Me.txDataEntrada.Mask = "##/##/####"
        Me.txDataEntrada.Name = "txDataEntrada"
        Me.txDataEntrada.ResetOnPrompt = False
        Me.txDataEntrada.ResetOnSpace = False
        Me.txDataEntrada.Size = New System.Drawing.Size(81, 20)
        Me.txDataEntrada.TabIndex = 1
        Me.txDataEntrada.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(686, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Encerramento"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(516, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Data Entrada"
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.BackColor = System.Drawing.SystemColors.Control
        Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(135, 12)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(106, 13)
        Me.Label0.TabIndex = 41
        Me.Label0.Text = "Número do Processo"
        '
        'f77CadProcesso
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(860, 593)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 170200000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadProcesso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Processos"
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.FrameFiltro.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.frBuscaAlfa.ResumeLayout(False)
        Me.frBuscaAlfa.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.FrameEmail.ResumeLayout(False)
        Me.FrameEmail.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.fraEventosFuturos.ResumeLayout(False)
        Me.fraDesfechoLide.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
