' Runs the commands of the process registration form. It can switch the mask of the process number
' between two digit layouts, and it opens child forms for lawyers, phases, claimants, reasons and
' request history. Each of those forms receives the process number and a mode value of 0, 1 or 2
' taken from the two chkCnjTst boxes. Lookup forms for court, judge, representative and grantor
' report back through their Selecao events, which fill code and name fields here. The shared
' picklist PL1 is set up in cmdPlist_Click, which sets the hourglass pointer; PL1_Change or
' PL1_TrapError writes the result and restores the pointer.
Imports CR77Lib
Imports CR77LibLogin
Imports VBLibrary

Partial Friend Class f77CadProcesso
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Controls declared here rather than in the designer part, so Form_Load can reset and show
    ''' them.
    ''' </summary>
    Public WithEvents lblTotal As VBLibrary.VB6Label
    Public WithEvents lblJuros As VBLibrary.VB6Label
    Public WithEvents cmdDocumentos As VBLibrary.VB6CommandButton
    Public WithEvents FrameEmail As VBLibrary.VB6Frame
    Public WithEvents txemail5 As VBLibrary.VB6TextBox
    Public WithEvents txemail4 As VBLibrary.VB6TextBox
    Public WithEvents txemail3 As VBLibrary.VB6TextBox
    Public WithEvents txemail2 As VBLibrary.VB6TextBox
    Public WithEvents txemail1 As VBLibrary.VB6TextBox
    Public WithEvents txValorDepRecursais As VBLibrary.VB6TextBox
    Public WithEvents lblDepRecursais As VBLibrary.VB6Label

    ''' <summary>
    ''' Child forms are held WithEvents so that their Selecao events reach the handlers below;
    ''' Form_Load creates each one, and most buttons replace it with a fresh instance.
    ''' </summary>
    Dim WithEvents fCadAdv As f77CadAdvogado
    Dim WithEvents fCadVara As f77CadVara
    Dim WithEvents fCadJuiz As f77CadJuiz
    Dim WithEvents fCadPreposto As f77CadPreposto
    Dim WithEvents fCadOutorgante As f77CadOutorgante
    Dim WithEvents fCadReclamante As f77CadReclamante
    Dim WithEvents fCadProcFase As f77CadProcFase
    Dim WithEvents fCadMotivoRelv As f77CadMotivoRelv
    Dim WithEvents fCadHistPedidos As f77CadHistPedidos

    Dim WithEvents fCadAdvRec As F77CadAdvRec
    Dim WithEvents fCadAdvDef As f77CadAdvDef

    ''' <summary>
    ''' Makes the two checkboxes mutually exclusive while still allowing both to be unchecked. Index
    ''' 0 applies the 20-digit comma mask and any other index applies the 17-digit dash mask.
    ''' Unchecking either box removes the mask entirely.
    ''' </summary>
    Private Sub chkCnjTst_Click(ByRef Index As Short)
        If Index = 0 Then
            ' Checking box 0 clears box 1 and then re-asserts box 0, so exactly one stays checked
            ' after the click.
            If chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
                chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbUnchecked ' desmarca o último CheckBox
                chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked
            End If

            If chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
                txNumero.Mask = "#######,##,####,#,##,####"
                ' Selects the whole current text so the next keystrokes replace it under the new
                ' mask.
                txNumero.SelStart = 0
                txNumero.SelLength = VB6Methods.Len6(txNumero.Text)
                ' SetFocus on a disabled control raises a runtime error in VB6, hence the guard.
                If txNumero.Enabled Then
                    txNumero.SetFocus()
                End If
            Else
                txNumero.Mask = ""
            End If
        Else
            ' Mirror of the branch above, with the roles of the two boxes swapped.
            If chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbUnchecked ' desmarca o primeiro CheckBox
                chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked
            End If

            If chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                txNumero.Mask = "#####-####-###-##-##-#"
                txNumero.SelStart = 0
                txNumero.SelLength = VB6Methods.Len6(txNumero.Text)
                If txNumero.Enabled Then
                    txNumero.SetFocus()
                End If
            Else
                txNumero.Mask = ""
            End If
        End If
    End Sub

    Private Sub cmdDocumentos_Click() Handles cmdDocumentos.Click

        ' Opens the document form modally with Show(1), so this handler resumes only after it
        ' closes.
        With New f77CadDocumentoNew
            .NroProcesso = txNumero.Text
            .CR_TipoDocumento = 1 '== Nessa fase do sistema apenas Documentos que compoem o processo são
            'disponibilizados.
            .Show(1) 'Abrindo o showdialog para permitir que o form façe a chamada do Documentação Externa
        End With


    End Sub

    Private Sub cmdemails_Click() Handles cmdemails.Click
        ' Toggles the e-mail frame; cmdsaiemail only ever hides it.
        If FrameEmail.Visible = False Then
            FrameEmail.Visible = True
        Else
            FrameEmail.Visible = False
        End If
    End Sub

    Private Sub cmdsaiemail_Click() Handles cmdsaiemail.Click
        FrameEmail.Visible = False
    End Sub

    ''' <summary>
    ''' Creates the child forms, binds the database class and connection to oCadProc and oCadPed,
    ''' and blanks every code and name field before sLimpaTela runs.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        J_ConfiguraTeclasDeAtalho(Me)

        fCadAdv = New f77CadAdvogado
        fCadJuiz = New f77CadJuiz
        fCadVara = New f77CadVara
        fCadPreposto = New f77CadPreposto
        fCadOutorgante = New f77CadOutorgante
        fCadReclamante = New f77CadReclamante
        fCadProcFase = New f77CadProcFase
        fCadMotivoRelv = New f77CadMotivoRelv
        fCadHistPedidos = New f77CadHistPedidos

        fCadAdvRec = New F77CadAdvRec

        ' lista de cadastro da apresentacao da defesa 
        fCadAdvDef = New f77CadAdvDef

        Me.Icon = FMDI.Icon 'icone :INICIO DA PROGRAMAÇÃO
        ' Top and Left are assigned afterwards, so the form's last positioning in Load puts it at
        ' 50,50.
        J_SetLeftPos(Me, 0)

        Me.Top = 50
        Me.Left = 50

        ' Privilege level for this screen is taken from P_Priv.Processo on every load.
        sUsrPrivInd = P_Priv.Processo 'privilegios

        ' Starts on the first tab and disables the second, leaving its caption as "...".
        SSTab1.Tab = 0 'deixa uma tab apenas
        Me.SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False
        lblTotal.Caption = ""
        lblAdvRecte.Caption = ""
        lblAdvDefesa.Caption = ""
        lblJuiz.Caption = ""

        lblComarca.Caption = ""
        lblEmpresa.Caption = ""
        lblFilial.Caption = ""
        lblReclamante.Caption = ""
        lblRegiao.Caption = ""
        lblDenPreposto.Caption = ""
        lblDenOutorgante.Caption = ""

        txProvisao.Text = ""
        TxGrauRisco.Text = ""
        txReclamante.Text = ""
        txEmpresa.Text = ""
        txFilial.Text = ""
        txComarca.Text = ""
        txRegiao.Text = ""

        txemail1.Text = ""
        txemail2.Text = ""
        txemail3.Text = ""
        txemail4.Text = ""
        txemail5.Text = ""

        'percentual juros carrega o valor da tabela de opções
        lblJuros.Caption = J_Opcoes.PercentualJuros & " %"

        ' Both data objects share the global connection, so they must be bound before anything
        ' uses them.
        With oCadProc
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

        With oCadPed
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

        sLimpaTela()

        cmdDocumentos.Visible = True
        lblDepRecursais.Visible = True
        txValorDepRecursais.Visible = True
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets one failing Unload6 pass without stopping the remaining cleanup.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
        'descarrega forumlários de modo que fique agilidade
        VB6Methods.Unload6(fCadProcFase)
        VB6Methods.Unload6(fCadReclamante)
        VB6Methods.Unload6(fCadHistPedidos)
        VB6Methods.Unload6(fCadMotivoRelv)
        ' The judge, court and lawyer forms are released only by clearing their references below;
        ' the representative and grantor forms are not touched here.
        VB6Methods.Unload6(fCadAdvRec)
        VB6Methods.Unload6(fCadAdvDef)


        J_SetLeftPos(Me, 1)

        'cadastro objetos
        oCadProc = Nothing
        oProc = Nothing

        fCadAdv = Nothing
        fCadJuiz = Nothing
        fCadVara = Nothing
    End Sub

    ''' <summary>
    ''' Each click builds a new lawyer form before validation, so the previous reference is dropped
    ''' even when the number is blank. Trim makes a number of only spaces count as missing. The mode
    ''' passed is 1 when box 0 is checked, 2 when box 1 is checked, and 0 otherwise.
    ''' </summary>
    Private Sub cmdAdvReclam_Click() Handles cmdAdvReclam.Click
        fCadAdvRec = New F77CadAdvRec

        If Trim(txNumero.Text) = "" Then
            VB6Methods.MsgBox6("Falta número do Processo!", MsgBoxStyle.Critical, "Crítica")
        Else
            ' Load6 runs before the properties are set, so the child's load logic sees default
            ' values; Exibe is called only after NumeroProcesso and TipoCnjTst are in place.
            VB6Methods.Load6(fCadAdvRec)
            ' Set the item NumeroProcesso with the value txNumero.Text
            fCadAdvRec.NumeroProcesso = txNumero.Text

            ' Se marcado o CheckBox de Conjeto de Teste
            If chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
                ' Carrega sempre como tipo diferente de zero
                fCadAdvRec.TipoCnjTst = 1
            ElseIf chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadAdvRec.TipoCnjTst = 2
            Else
                ' Recupera do Banco apenas se for no oficial
                fCadAdvRec.TipoCnjTst = 0
            End If

            fCadAdvRec.Exibe(False)
        End If
    End Sub


    ''' <summary>
    ''' Same sequence as cmdAdvReclam_Click, applied to the defence lawyer form.
    ''' </summary>
    Private Sub cmdAdvDefesa_Click() Handles cmdAdvDefesa.Click
        fCadAdvDef = New f77CadAdvDef

        If Trim(txNumero.Text) = "" Then
            VB6Methods.MsgBox6("Falta número do Processo!", MsgBoxStyle.Critical, "Crítica")
        Else
            VB6Methods.Load6(fCadAdvDef)

            ' Set the item NumeroProcesso with the value txNumero.Text
            fCadAdvDef.NumeroProcesso = txNumero.Text

            ' Se marcado o CheckBox de Conjeto de Teste
            If chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
                ' Carrega sempre como tipo diferente de zero
                fCadAdvDef.TipoCnjTst = 1
            ElseIf chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadAdvDef.TipoCnjTst = 2
            Else
                ' Recupera do Banco apenas se for no oficial
                fCadAdvDef.TipoCnjTst = 0
            End If
            fCadAdvDef.Exibe(False)
        End If
    End Sub

    ''' <summary>
    ''' Filter mode 2 reads its argument through GetTextBoxValue, unlike the name and process
    ''' searches, which pass the raw Text.
    ''' </summary>
    Private Sub cmdBuscaCPF_Click() Handles cmdBuscaCPF.Click
        sCarregaGradeFiltro(2, CRLib80.CRBiblioteca.GetTextBoxValue(txeArgumentoCPF))
        ' Clears the argument and hides the filter frame after every search, whatever the search
        ' returns.
        txeArgumentoCPF.Text = ""
        FrameFiltro.Visible = False
    End Sub

    Private Sub cmdBuscaNome_Click() Handles cmdBuscaNome.Click
        ' The option button picks filter mode 0 or 1 for the same name argument.
        If optArgum(0).Value Then
            sCarregaGradeFiltro(0, txArgumento.Text)
        Else
            sCarregaGradeFiltro(1, txArgumento.Text)
        End If
        txArgumento.Text = ""
        FrameFiltro.Visible = False
    End Sub

    Private Sub cmdBuscaProcesso_Click() Handles cmdBuscaProcesso.Click
        ' Filter mode 3 searches by the typed process number.
        sCarregaGradeFiltro(3, txeProcesso.Text)
        txeProcesso.Text = ""
        FrameFiltro.Visible = False
    End Sub


    ''' <summary>
    ''' Toggles the filter frame: the first click shows it and the next click hides it.
    ''' </summary>
    Private Sub cmdFiltro_Click() Handles cmdFiltro.Click
        If FrameFiltro.Visible = False Then
            FrameFiltro.Visible = True
            Exit Sub
        End If
        FrameFiltro.Visible = False
    End Sub

    ''' <summary>
    ''' Unloads any earlier grantor form and opens a new one with True; its choice comes back
    ''' through fCadOutorgante_Selecao.
    ''' </summary>
    Private Sub cmdOutorgante_Click() Handles cmdOutorgante.Click
        VB6Methods.Unload6(fCadOutorgante)
        fCadOutorgante = New f77CadOutorgante()
        fCadOutorgante.Exibe(True, 0)
    End Sub

    ''' <summary>
    ''' Same pattern as the other detail buttons, but the history form also receives nQtdMeses as
    ''' its month count.
    ''' </summary>
    Private Sub cmdPedidos_Click() Handles cmdPedidos.Click
        fCadHistPedidos = New f77CadHistPedidos

        If Trim(txNumero.Text) = "" Then
            VB6Methods.MsgBox6("Falta número do Processo!", MsgBoxStyle.Critical, "Crítica")
        Else
            VB6Methods.Load6(fCadHistPedidos)
            ' Set the item NumeroProcesso with the value txNumero.Text
            fCadHistPedidos.NumeroProcesso = txNumero.Text
            fCadHistPedidos.QuandidadeMeses = nQtdMeses

            ' Se marcado o CheckBox de Conjeto de Teste
            If chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadHistPedidos.TipoCnjTst = 1
            ElseIf chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadHistPedidos.TipoCnjTst = 2
            Else
                ' Recupera do Banco apenas se for no oficial
                fCadHistPedidos.TipoCnjTst = 0
            End If

            fCadHistPedidos.Exibe(False)
        End If
    End Sub

    ''' <summary>
    ''' Same validate, load, configure and Exibe sequence, applied to the reason form.
    ''' </summary>
    Private Sub cmdMotivoRel_Click() Handles cmdMotivoRel.Click
        fCadMotivoRelv = New f77CadMotivoRelv

        If Trim(txNumero.Text) = "" Then
            VB6Methods.MsgBox6("Falta número do Processo!", MsgBoxStyle.Critical, "Crítica")
        Else
            VB6Methods.Load6(fCadMotivoRelv)
            ' Set the item NumeroProcesso with the value txNumero.Text
            fCadMotivoRelv.NumeroProcesso = txNumero.Text

            ' Se marcado o CheckBox de Conjeto de Teste
            If chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadMotivoRelv.TipoCnjTst = 1
            ElseIf chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadMotivoRelv.TipoCnjTst = 2
            Else
                ' Recupera do Banco apenas se for no oficial
                fCadMotivoRelv.TipoCnjTst = 0
            End If

            fCadMotivoRelv.Exibe(False)
        End If
    End Sub

    ''' <summary>
    ''' Passes picklist errors to oErr and resets the pointer, because the hourglass set in
    ''' cmdPlist_Click would otherwise remain.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Configures PL1 for the field chosen by Index and stores that index in Indice, so PL1_Change
    ''' knows which text box and label to fill. Indexes 0 and 1 use type 2 with a key field; indexes
    ''' 2 and 3 switch to type 3 with no Campo1. Any other index keeps type 2 and sets no title or
    ''' SQL.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao

            .Tipo = CRPLst80.crEnumTipoPickList.pePickList2
            .Indice = Index

            Select Case Index
                Case 0 'Empresa Reclamante
                    .Titulo = "Empresa Reclamante"
                    .Campo1 = "empCodEmpresa"
                    .Sql = "EMPRESA"
                Case 1 'Filial Reclamante
                    .Titulo = "Filial Reclamante"
                    .Campo1 = "filNroFilial"
                    .Sql = "FILIAL"
                Case 2 'Comarca Reclamante
                    .Tipo = CRPLst80.crEnumTipoPickList.pePickList3
                    .Titulo = "Comarca"
                    .Sql = "COMARCA"
                Case 3 'Região
                    .Tipo = CRPLst80.crEnumTipoPickList.pePickList3
                    .Titulo = "Região"
                    .Sql = "REGIAO"
            End Select

            .Ativa()
        End With
    End Sub

    ''' <summary>
    ''' When Status is False the matching code and name pair is cleared; otherwise Retorno1 goes to
    ''' the code box and Retorno2 to the label. An Indice outside 0 to 3 changes no field, but the
    ''' pointer is still reset.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status = False Then
            Select Case Indice
                Case 0 'Empresa Reclamante
                    txEmpresa.Text = ""
                    lblEmpresa.Caption = ""
                Case 1 'Filial Reclamante
                    txFilial.Text = ""
                    lblFilial.Caption = ""
                Case 2 'Comarca Reclamante
                    txComarca.Text = ""
                    lblComarca.Caption = ""
                Case 3 'Região
                    txRegiao.Text = ""
                    lblRegiao.Caption = ""
            End Select
        Else
            Select Case Indice
                Case 0 'Empresa Reclamante
                    txEmpresa.Text = PL1.Retorno1
                    lblEmpresa.Caption = PL1.Retorno2
                Case 1 'Filial Reclamante
                    txFilial.Text = PL1.Retorno1
                    lblFilial.Caption = PL1.Retorno2
                Case 2 'Comarca Reclamante
                    txComarca.Text = PL1.Retorno1
                    lblComarca.Caption = PL1.Retorno2
                Case 3 'Região
                    'recebe sigla da regiao
                    txRegiao.Text = PL1.Retorno1
                    lblRegiao.Caption = PL1.Retorno2
            End Select
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Recreates the representative lookup each time; the result arrives in fCadPreposto_Selecao.
    ''' </summary>
    Private Sub cmdPreposto_Click() Handles cmdPreposto.Click
        VB6Methods.Unload6(fCadPreposto)
        fCadPreposto = New f77CadPreposto()
        fCadPreposto.Exibe(True, 0)
    End Sub


    ''' <summary>
    ''' Reloads the full grid without a filter and hides the filter frame.
    ''' </summary>
    Private Sub cmdRestaura_Click() Handles cmdRestaura.Click
        sCarregaGrade()
        FrameFiltro.Visible = False
    End Sub

    ''' <summary>
    ''' Recreates the court lookup; the chosen court fills txtCodigoVara, which cmdJuiz_Click later
    ''' reads.
    ''' </summary>
    Private Sub cmdVara_Click() Handles cmdVara.Click
        VB6Methods.Unload6(fCadVara)
        fCadVara = New f77CadVara
        fCadVara.Exibe(True, 0)
    End Sub

    ''' <summary>
    ''' Copies the chosen judge's code and name into the form; both branches of fJuizRec assign the
    ''' same values.
    ''' </summary>
    Private Sub fCadJuiz_Selecao(ByVal Juiz As o77Juiz) Handles fCadJuiz.Selecao
        'selecao juiz
        If fJuizRec = True Then

            txCodJuiz.Text = Juiz.Codigo
            lblJuiz.Caption = Juiz.Nome
        Else
            txCodJuiz.Text = Juiz.Codigo
            lblJuiz.Caption = Juiz.Nome
        End If
    End Sub

    ''' <summary>
    ''' With a positive CodPessoa, the name comes from the person lookup. It is written only when
    ''' Retorno is 0, so on any other return the label keeps its previous text. Otherwise the
    ''' representative's own NomeExtenso is used.
    ''' </summary>
    Private Sub fCadPreposto_Selecao(ByVal Objeto As o77Preposto) Handles fCadPreposto.Selecao
        'selecao preposto
        txtCodPreposto.Text = Objeto.CodPreposto

        Dim cod_pessoa As Integer
        cod_pessoa = Objeto.CodPessoa

        If Objeto.CodPessoa > 0 Then
            Dim loMatrExterna As oMatrExterna
            loMatrExterna = New oMatrExterna

            With loMatrExterna
                .BD = HSIS.BDConexao
                .TipoBanco = HSIS.BDClasse
                .CodPessoa = cod_pessoa
                .BuscaPessoa()
                If .Retorno = 0 Then
                    lblDenPreposto.Caption = loMatrExterna.NomeExtenso
                End If
            End With

            loMatrExterna = Nothing

        Else
            lblDenPreposto.Caption = Objeto.NomeExtenso
        End If
    End Sub

    ''' <summary>
    ''' Writes the grantor code and its full name.
    ''' </summary>
    Private Sub fCadOutorgante_Selecao(ByVal Objeto As o77Outorgante) Handles fCadOutorgante.Selecao
        'selecao outorgante
        txtCodOutorgante.Text = Objeto.CodOutorgante
        lblDenOutorgante.Caption = Objeto.NomeExtenso
    End Sub

    ''' <summary>
    ''' Fills the court code and its name; the code then limits the judge lookup.
    ''' </summary>
    Private Sub fCadVara_Selecao(ByVal Vara As o77Vara) Handles fCadVara.Selecao
        'selecao vara
        txtCodigoVara.Text = Vara.CodigoVara
        txVaraJunta.Text = Vara.Denominacao
    End Sub

    ''' <summary>
    ''' Opens the phases form with the same blank-number check and mode mapping, calling Exibe with
    ''' an extra 0 argument.
    ''' </summary>
    Private Sub cmdFases_Click() Handles cmdFases.Click
        'Item Fases do Processo
        fCadProcFase = New f77CadProcFase

        If Trim(txNumero.Text) = "" Then
            VB6Methods.MsgBox6("Falta número do Processo!", MsgBoxStyle.Critical, "Crítica")
        Else
            VB6Methods.Load6(fCadProcFase)

            fCadProcFase.NumeroProcesso = txNumero.Text

            If chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadProcFase.TipoCnjTst = 1
            ElseIf chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadProcFase.TipoCnjTst = 2
            Else
                fCadProcFase.TipoCnjTst = 0
            End If
            fCadProcFase.Exibe(False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Sets fJuizRec before showing the lookup and passes the court code through Val, so empty or
    ''' non-numeric text gives 0 and "12A" gives 12.
    ''' </summary>
    Private Sub cmdJuiz_Click() Handles cmdJuiz.Click
        VB6Methods.Unload6(fCadJuiz)
        fCadJuiz = New f77CadJuiz
        fJuizRec = True
        fCadJuiz.Exibe(True, 0, Val(txtCodigoVara.Text))
    End Sub

    ''' <summary>
    ''' Same validate, load, configure and Exibe sequence, applied to the claimant form.
    ''' </summary>
    Private Sub cmdReclamentes_Click() Handles cmdReclamentes.Click
        'reclamantes
        fCadReclamante = New f77CadReclamante

        If Trim(txNumero.Text) = "" Then
            VB6Methods.MsgBox6("Falta número do Processo!", MsgBoxStyle.Critical, "Crítica")
        Else
            VB6Methods.Load6(fCadReclamante)
            'set no nnumero do processo
            fCadReclamante.NumeroProcesso = txNumero.Text

            If chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadReclamante.TipoCnjTst = 1
            ElseIf chkCnjTst(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                fCadReclamante.TipoCnjTst = 2
            Else
                fCadReclamante.TipoCnjTst = 0
            End If

            fCadReclamante.Exibe(False)
        End If
    End Sub

End Class
