''' <summary>
''' Holds shared state and helper routines for loading options, looking up record names, placing
''' forms in a cascade, checking access and showing errors. J_sCarregaOpcoes copies option group 17
''' into J_Opcoes. J_fVerificaAcesso builds the temporary P_Rec table, applies the user's privilege
''' for each resource, records them in P_Priv and disables the FMDI menus and toolbar buttons the
''' user may not use. Each name lookup loads one record by code through an o77 catalogue bound to
''' HSIS.BDClasse and HSIS.BDConexao, returns one text field and reports failures through
''' J_sExibeMsg. J_SetLeftPos raises J_TPos and J_LPos on each load and lowers them on each unload,
''' so load and unload calls should come in matching pairs.
''' </summary>
Module J_CPJ

    ''' <summary>
    ''' Filled by J_sCarregaOpcoes; its fields keep their defaults until that routine has run.
    ''' </summary>
    Public J_Opcoes As TD_Opcoes
    ''' <summary>
    ''' Written by J_fVerificaAcesso and kept after it returns, unlike P_Rec; an entry is only
    ''' written when the check reaches it while its group is not blocked, except PROCESSO, which is
    ''' always written.
    ''' </summary>
    Public P_Priv As TD_Privilegio
    ''' <summary>
    ''' Scratch table of 21 resources, indices 0 to 20, built and erased inside J_fVerificaAcesso,
    ''' so it holds no data outside that call.
    ''' </summary>
    Public P_Rec() As TD_Recurso
    ''' <summary>
    ''' J_SetLeftPos compares pModo only with J_Load, so J_Unload or any other value takes the
    ''' unload branch.
    ''' </summary>
    Public Const J_Load As Short = 0
    Public Const J_Unload As Short = 1
    ''' <summary>
    ''' Running cascade offsets shared by every form that calls J_SetLeftPos; each form that is open
    ''' and not yet unloaded accounts for 180 of the value.
    ''' </summary>
    Public J_LPos As Single
    Public J_TPos As Single
    ''' <summary>
    ''' Set from the PROCESSO privilege during J_fVerificaAcesso; it is left unchanged when the user
    ''' is level 0 or the resource list comes back empty.
    ''' </summary>
    Public I_sPrivilegiosCustom As String = ""

    Public oOpcMgr As New CROpcMgr80.CRGerenciadorOpcoes

    ''' <summary>
    ''' Bound to the ANSI entry point ShellExecuteA, so the String arguments are marshalled as ANSI;
    ''' under the Win32 contract a return value above 32 means success.
    ''' </summary>
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' Reads slots 0 through 6 of option group 17 into J_Opcoes. Each oFAD call overwrites the
    ''' shared sOpcao just before the assignment that uses it, so each call must stay next to its
    ''' assignment. On Error Resume Next lets the remaining fields load when one step raises an
    ''' error.
    ''' </summary>
    Public Sub J_sCarregaOpcoes()

        On Error Resume Next

        Dim sOpcao As String = ""

        oFAD.CR_fGetOpcaoModulo(17, 0, sOpcao)

        With J_Opcoes
            ' PercentualJuros gets the raw text, with no Val or Trim applied.
            .PercentualJuros = sOpcao
            oFAD.CR_fGetOpcaoModulo(17, 1, sOpcao)
            ' Val keeps the leading number and gives 0 for text with no leading number: "15" gives
            ' 15, "15 dias" gives 15 and an empty option gives 0.
            .DiasVencimentoPrazos = Val(sOpcao)
            oFAD.CR_fGetOpcaoModulo(17, 2, sOpcao)
            .DiasVencimentoAudiencias = Val(sOpcao)
            oFAD.CR_fGetOpcaoModulo(17, 3, sOpcao)
            ' Address options are trimmed, so a value made only of spaces becomes an empty string.
            .EmailPrepostoAudiencias = Trim(sOpcao)
            oFAD.CR_fGetOpcaoModulo(17, 4, sOpcao)
            .EmailPrepostoAudiencias02 = Trim(sOpcao)
            oFAD.CR_fGetOpcaoModulo(17, 5, sOpcao)
            .EmailPrepostoAudiencias03 = Trim(sOpcao)
            oFAD.CR_fGetOpcaoModulo(17, 6, sOpcao)
            .EmailPrepostoAudiencias04 = Trim(sOpcao)
        End With

    End Sub

    ''' <summary>
    ''' Returns the Nome of the judge with code pCodigo, or an empty string. The result is set to
    ''' empty first, so the code-0 exit, a missing record and a failed load all return empty.
    ''' </summary>
    Public Function J_fNomeJuiz(ByVal pCodigo As Short) As String

        On Error GoTo L_ERRO

        Dim oCadJuiz As New o77CadJuiz
        Dim oJuiz As o77Juiz

        J_fNomeJuiz = ""

        ' Code 0 returns at once without opening the catalogue.
        If pCodigo = 0 Then Exit Function

        With oCadJuiz
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
            ' BDClasse and BDConexao must be set before Carrega; the loaded record is then read
            ' back as item 1 of Juizes.
            .Carrega(pCodigo, 0)
            oJuiz = .Juizes(1)

            If Not oJuiz Is Nothing Then
                J_fNomeJuiz = oJuiz.Nome
            End If
        End With

' The normal path and the error handler both end here, where the catalogue and record references
' are released.
L_SAIDA:
        oCadJuiz = Nothing
        oJuiz = Nothing

        Exit Function

L_ERRO:

        ' Err() passes the active error, so its number, description and source reach the message.
        ' Resume L_SAIDA then clears the error and leaves through the cleanup block.
        J_sExibeMsg(Err(), "Busca Nome Juiz")

        Resume L_SAIDA
        Resume

    End Function
    ''' <summary>
    ''' On load, both offsets grow by 180 and the form is moved to them. On unload, they shrink by
    ''' 180 and no form is moved. Starting from 0, two loads place the second form at 360,360.
    ''' Unloading it brings the offsets back to 180, so the next load again lands at 360.
    ''' </summary>
    Public Sub J_SetLeftPos(ByRef pTela As VBLibrary.VB6Form, ByVal pModo As Short)

        If pModo = J_Load Then

            J_TPos = J_TPos + 180
            J_LPos = J_LPos + 180

            pTela.Top = J_TPos
            pTela.Left = J_LPos

        Else

            ' pTela is not moved here; only the shared offsets are rolled back, so an unload with
            ' no matching load pushes them below 0.
            J_TPos = J_TPos - 180
            J_LPos = J_LPos - 180

        End If

    End Sub
    ''' <summary>
    ''' Applies the user's privileges to FMDI. Returns True for level-0 users without changing
    ''' anything, False when the resource search returns an empty list, and True otherwise. Under On
    ''' Error Resume Next, a failing menu or toolbar lookup is skipped and the loop carries on.
    ''' </summary>
    Public Function J_fVerificaAcesso() As Boolean

        On Error Resume Next

        Dim nBloqueio As Short
        Dim nFunc As Short

        Dim oRec As New CRSegMgr80.RecursoSistema

        J_fVerificaAcesso = True

        ' Level 0 skips every check and leaves all menus and buttons as they are.
        If HSIS.UsrNivel = 0 Then
            GoTo JFVA_SAIDA
        End If

        ' Every slot starts at the user's general privilege level, so a resource the search does
        ' not return keeps that level as its default.
        ReDim P_Rec(20)
        For nFunc = 0 To 20
            P_Rec(nFunc).Privilegio = HSIS.UsrPrivilegioNivel
            VBLibrary.VB6Methods.DoEvents6()
        Next

        VBLibrary.VB6Methods.DoEvents6()

        ' The index order of these codes drives the blocking chain in the final loop: each
        ' top-level entry must come before the entries it gates.
        P_Rec(0).CodRecurso = "CADASTRO"
        P_Rec(1).CodRecurso = "ADVOG"
        P_Rec(2).CodRecurso = "ESCRIT"
        P_Rec(3).CodRecurso = "ENDER"
        P_Rec(4).CodRecurso = "JUIZES"
        P_Rec(5).CodRecurso = "MOTJUD"
        P_Rec(6).CodRecurso = "MOTDEP"
        P_Rec(7).CodRecurso = "TPFASE"
        P_Rec(8).CodRecurso = "PROCESSO"
        P_Rec(9).CodRecurso = "RELAT"
        P_Rec(10).CodRecurso = "RESPROC"
        P_Rec(11).CodRecurso = "PROCIMP"
        P_Rec(12).CodRecurso = "OCORRJP"
        P_Rec(13).CodRecurso = "BLOQBEN"
        P_Rec(14).CodRecurso = "PROGAUD"
        P_Rec(15).CodRecurso = "RELESP"
        P_Rec(16).CodRecurso = "VARAS"
        P_Rec(17).CodRecurso = "PREPOSTOS"
        P_Rec(18).CodRecurso = "OUTORGANTE"
        P_Rec(19).CodRecurso = "PRAZOPROC"
        P_Rec(20).CodRecurso = "PROCPREP"

        ' The search is scoped by HSIS.CustomID, HSIS.NroModulo and the user name.
        With oRec
            .CustomID = HSIS.CustomID
            .NroModulo = HSIS.NroModulo
            .CodUsuario = HSIS.UsrNome
            ' Starts a search over all resources. Retorno then reports crListaVazia, or crOK with
            ' ItemID and PrivilegioIndividual filled in, or any other state, which ends the walk.
            .BuscaRecurso(CRSegMgr80.crEnumModoBusca.crBuscaTodos)

            ' An empty list denies access: the function returns False before any menu is changed.
            If .Retorno = CRSegMgr80.crEnumResultBusca.crListaVazia Then

                J_fVerificaAcesso = False
                GoTo JFVA_SAIDA

            Else

                ' Walks the results with BuscaProximo until Retorno is no longer crOK. An ItemID
                ' outside the 21 codes is ignored, and a later duplicate overwrites the earlier
                ' privilege.
                Do While .Retorno = CRSegMgr80.crEnumResultBusca.crOK

                    Select Case .ItemID
                        Case "CADASTRO"
                            P_Rec(0).Privilegio = .PrivilegioIndividual
                        Case "ADVOG"
                            P_Rec(1).Privilegio = .PrivilegioIndividual
                        Case "ESCRIT"
                            P_Rec(2).Privilegio = .PrivilegioIndividual
                        Case "ENDER"
                            P_Rec(3).Privilegio = .PrivilegioIndividual
                        Case "JUIZES"
                            P_Rec(4).Privilegio = .PrivilegioIndividual
                        Case "MOTJUD"
                            P_Rec(5).Privilegio = .PrivilegioIndividual
                        Case "MOTDEP"
                            P_Rec(6).Privilegio = .PrivilegioIndividual
                        Case "TPFASE"
                            P_Rec(7).Privilegio = .PrivilegioIndividual
                        Case "PROCESSO"
                            P_Rec(8).Privilegio = .PrivilegioIndividual
                        Case "RELAT"
                            P_Rec(9).Privilegio = .PrivilegioIndividual
                        Case "RESPROC"
                            P_Rec(10).Privilegio = .PrivilegioIndividual
                        Case "PROCIMP"
                            P_Rec(11).Privilegio = .PrivilegioIndividual
                        Case "OCORRJP"
                            P_Rec(12).Privilegio = .PrivilegioIndividual
                        Case "BLOQBEN"
                            P_Rec(13).Privilegio = .PrivilegioIndividual
                        Case "PROGAUD"
                            P_Rec(14).Privilegio = .PrivilegioIndividual
                        Case "RELESP"
                            P_Rec(15).Privilegio = .PrivilegioIndividual
                        Case "VARAS"
                            P_Rec(16).Privilegio = .PrivilegioIndividual
                        Case "PREPOSTOS"
                            P_Rec(17).Privilegio = .PrivilegioIndividual
                        Case "OUTORGANTE"
                            P_Rec(18).Privilegio = .PrivilegioIndividual
                        Case "PRAZOPROC"
                            P_Rec(19).Privilegio = .PrivilegioIndividual
                        Case "PROCPREP"
                            P_Rec(20).Privilegio = .PrivilegioIndividual
                    End Select

                    .BuscaProximo(CRSegMgr80.crEnumModoBusca.crBuscaTodos)
                    VBLibrary.VB6Methods.DoEvents6()

                Loop

            End If

        End With

        ' Runs in index order, and nBloqueio carries the result of the last top-level entry to the
        ' entries after it. CADASTRO at 0 gates 1 to 7, and RELAT at 9 gates 10 to 20, which
        ' include VARAS, PREPOSTOS and OUTORGANTE at 16 to 18. So when RELAT is denied, VARAS is
        ' skipped whatever CADASTRO allows.
        For nFunc = 0 To 20

            Select Case P_Rec(nFunc).CodRecurso

                Case "CADASTRO"
                    ' A top-level gate: without execute rights the whole menu is disabled and
                    ' nBloqueio is set, so the sub-entries that follow are skipped.
                    If Not CR_f76ChecaUsrPriv(P_Rec(nFunc).Privilegio, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                        FMDI.mnuCadastros.Enabled = False
                        nBloqueio = 1
                    Else
                        nBloqueio = 0
                    End If

                ' When blocked, P_Priv.CadAdv is left unset and only the ADVOGADO toolbar button
                ' is disabled; ESCRIT below works the same way with ESCRITORIO.
                Case "ADVOG"
                    If nBloqueio = 0 Then
                        P_Priv.CadAdv = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadAdv, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(0).Enabled = False
                            CType(FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("ADVOGADO").Enabled = False
                        End If
                    Else
                        CType(FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("ADVOGADO").Enabled = False
                    End If

                Case "ESCRIT"
                    If nBloqueio = 0 Then
                        P_Priv.CadEscrit = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadEscrit, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(1).Enabled = False
                            CType(FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("ESCRITORIO").Enabled = False
                        End If
                    Else
                        CType(FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("ESCRITORIO").Enabled = False
                    End If

                ' ENDER and the other sub-entries with no toolbar button do nothing at all while
                ' blocked.
                Case "ENDER"
                    If nBloqueio = 0 Then
                        P_Priv.CadEnder = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadEnder, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(2).Enabled = False
                        End If
                    End If

                Case "JUIZES"
                    If nBloqueio = 0 Then
                        P_Priv.CadJuizes = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadJuizes, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(3).Enabled = False
                        End If
                    End If

                Case "MOTJUD"
                    If nBloqueio = 0 Then
                        P_Priv.CadMotAud = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadMotAud, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(5).Enabled = False
                        End If
                    End If

                Case "MOTDEP"
                    If nBloqueio = 0 Then
                        P_Priv.CadMotDep = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadMotDep, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(6).Enabled = False
                        End If
                    End If

                Case "TPFASE"
                    If nBloqueio = 0 Then
                        P_Priv.CadTpFase = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadTpFase, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(7).Enabled = False
                        End If
                    End If

                Case "VARAS"
                    If nBloqueio = 0 Then
                        P_Priv.CadVaras = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadVaras, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(8).Enabled = False
                        End If
                    End If

                Case "PREPOSTOS"
                    If nBloqueio = 0 Then
                        P_Priv.CadPreposto = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadPreposto, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(10).Enabled = False
                        End If
                    End If

                Case "OUTORGANTE"
                    If nBloqueio = 0 Then
                        P_Priv.CadOutorgante = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.CadOutorgante, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                            FMDI.mnuCadOpc(11).Enabled = False
                        End If
                    End If

                ' PROCESSO is recorded whatever CADASTRO decided, and its privilege is also copied
                ' into I_sPrivilegiosCustom.
                Case "PROCESSO"
                    P_Priv.Processo = P_Rec(nFunc).Privilegio
                    I_sPrivilegiosCustom = P_Priv.Processo
                    If Not CR_f76ChecaUsrPriv(P_Priv.Processo, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                        FMDI.mnuProcessos.Enabled = False
                        CType(FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("PROCESSO").Enabled = False
                        nBloqueio = 1
                    Else
                        nBloqueio = 0
                    End If

                ' RELAT is checked for crExecutar, while the report entries it gates are checked
                ' for crImprimir.
                Case "RELAT"
                    If Not CR_f76ChecaUsrPriv(P_Rec(nFunc).Privilegio, CRSegMgr80.crEnumPrivilegios.crExecutar, 1) Then
                        FMDI.mnuRelat.Enabled = False
                        nBloqueio = 1
                    Else
                        nBloqueio = 0
                    End If

                Case "RESPROC"
                    If nBloqueio = 0 Then
                        P_Priv.RelResProc = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.RelResProc, CRSegMgr80.crEnumPrivilegios.crImprimir, 1) Then
                            FMDI.mnuRelOpc(0).Enabled = False
                        End If
                    End If

                Case "PROCIMP"
                    If nBloqueio = 0 Then
                        P_Priv.RelProcImp = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.RelProcImp, CRSegMgr80.crEnumPrivilegios.crImprimir, 1) Then
                            FMDI.mnuRelOpc(1).Enabled = False
                        End If
                    End If

                Case "OCORRJP"
                    If nBloqueio = 0 Then
                        P_Priv.RelOcorr = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.RelOcorr, CRSegMgr80.crEnumPrivilegios.crImprimir, 1) Then
                            FMDI.mnuRelOpc(2).Enabled = False
                        End If
                    End If

                Case "BLOQBEN"
                    If nBloqueio = 0 Then
                        P_Priv.RelBloqBen = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.RelBloqBen, CRSegMgr80.crEnumPrivilegios.crImprimir, 1) Then
                            FMDI.mnuRelOpc(3).Enabled = False
                        End If
                    End If

                Case "PROGAUD"
                    If nBloqueio = 0 Then
                        P_Priv.RelProgAud = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.RelProgAud, CRSegMgr80.crEnumPrivilegios.crImprimir, 1) Then
                            FMDI.mnuRelOpc(4).Enabled = False
                        End If
                    End If

                Case "PRAZOPROC"
                    If nBloqueio = 0 Then
                        P_Priv.RelPrazoProc = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.RelPrazoProc, CRSegMgr80.crEnumPrivilegios.crImprimir, 1) Then
                            FMDI.mnuRelOpc(5).Enabled = False
                        End If
                    End If

                Case "PROCPREP"
                    If nBloqueio = 0 Then
                        P_Priv.RelProcuracaoPreposicao = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.RelProcuracaoPreposicao, CRSegMgr80.crEnumPrivilegios.crImprimir, 1) Then
                            FMDI.mnuRelOpc(6).Enabled = False
                        End If
                    End If

                Case "RELESP"
                    If nBloqueio = 0 Then
                        P_Priv.RelatEsp = P_Rec(nFunc).Privilegio
                        If Not CR_f76ChecaUsrPriv(P_Priv.RelatEsp, CRSegMgr80.crEnumPrivilegios.crImprimir, 1) Then
                            FMDI.mnuRelOpc(9).Enabled = False
                        End If
                    End If

            End Select

            VBLibrary.VB6Methods.DoEvents6()

        Next nFunc

        ' This line is reached after the loop even when statements inside it raised errors,
        ' because errors are skipped.
        J_fVerificaAcesso = True

JFVA_SAIDA:

        oRec = Nothing

        ' P_Rec is cleared on every exit path. What lasts after the call is P_Priv,
        ' I_sPrivilegiosCustom and the enabled state of FMDI's controls.
        VBLibrary.VB6ArrayMethods.Erase6(P_Rec)

    End Function
    ''' <summary>
    ''' Shows an error through oErr.CR_ExibeErros, passing the title and the error source joined
    ''' into one text. With Titulo "Busca Nome Juiz" and Source "Cad", the text passed is "Busca
    ''' Nome Juiz [Cad]".
    ''' </summary>
    Public Function J_sExibeMsg(ByVal objErr As ErrObject, ByVal Titulo As String)

        Dim intBotao As Short, strMsg As String

        Dim nHELP As Short

        Dim strSource As String = ""

        ' The help flag is 1 only when HelpFile equals "HUMANUS"; any other value gives 0.
        If objErr.HelpFile = "HUMANUS" Then
            nHELP = 1
        Else
            nHELP = 0
        End If

        strSource = Titulo & " [" & objErr.Source & "]"

        intBotao = oErr.CR_ExibeErros(objErr.Number, objErr.Description, 16, strSource, nHELP)

    End Function
    ''' <summary>
    ''' Returns the RazaoSocial of office pArg, or empty for code 0, for no match, or after a
    ''' reported error. Here Carrega takes only the code, while the judge and lawyer lookups also
    ''' pass a second argument of 0.
    ''' </summary>
    Public Function J_fNomeEscritorio(ByVal pArg As Short) As String

        On Error GoTo L_ERRO

        Dim oCadEscrit As New o77CadEscritAdvocacia
        Dim oEscrit As o77EscritAdvocacia

        J_fNomeEscritorio = ""

        If pArg = 0 Then Exit Function

        With oCadEscrit
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
            .Carrega(pArg)

            oEscrit = .Escritorios(1)

            If Not oEscrit Is Nothing Then
                J_fNomeEscritorio = oEscrit.RazaoSocial
            End If
        End With

L_SAIDA:

        oCadEscrit = Nothing
        oEscrit = Nothing

        Exit Function

L_ERRO:

        J_sExibeMsg(Err(), "Busca Nome Escritório")

        Resume L_SAIDA

    End Function
    ''' <summary>
    ''' Returns the Denominacao of item 1 of TiposFase loaded for pCodigo, or empty when nothing
    ''' loads or after the error message. Every code, 0 included, reaches Carrega.
    ''' </summary>
    Public Function J_fNomeFase(ByVal pCodigo As Short) As String

        On Error GoTo L_ERRO

        Dim oCadTpFase As New o77CadTipoFase
        Dim oTpFase As o77TipoFase

        J_fNomeFase = ""

        With oCadTpFase
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
            .Carrega(pCodigo)
            oTpFase = .TiposFase(1)

            If Not oTpFase Is Nothing Then
                J_fNomeFase = oTpFase.Denominacao
            End If
        End With

L_SAIDA:

        oTpFase = Nothing

        Exit Function

L_ERRO:

        J_sExibeMsg(Err(), "Busca Nome Fase")

        Resume L_SAIDA

    End Function
    ''' <summary>
    ''' Follows the same steps as J_fNomeJuiz: code 0 returns empty at once; otherwise
    ''' Carrega(pCodigo, 0) loads the record and the Nome of item 1 of Advogados is returned.
    ''' </summary>
    Public Function J_fNomeAdvogado(ByVal pCodigo As Short) As String

        On Error GoTo L_ERRO

        Dim oCadAdvogado As New o77CadAdvogado
        Dim oAdvogado As o77Advogado

        J_fNomeAdvogado = ""

        If pCodigo = 0 Then Exit Function

        With oCadAdvogado
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
            .Carrega(pCodigo, 0)
            oAdvogado = .Advogados(1)

            If Not oAdvogado Is Nothing Then
                J_fNomeAdvogado = oAdvogado.Nome
            End If
        End With

L_SAIDA:

        oCadAdvogado = Nothing
        oAdvogado = Nothing

        Exit Function

L_ERRO:

        J_sExibeMsg(Err(), "Busca Nome Advogado")

        Resume L_SAIDA

    End Function

    ''' <summary>
    ''' Returns the Denominacao of item 1 of MotivosAudiencia loaded for pCodigo. Any code, 0
    ''' included, goes to Carrega, and empty is returned when nothing loads or after the error
    ''' message.
    ''' </summary>
    Public Function J_fMotivoAudiencia(ByVal pCodigo As Short) As String

        On Error GoTo L_ERRO

        Dim oCadMotivoAudiencia As New o77CadMotivoAudiencia, oMotivoAudiencia As o77MotivoAudiencia

        J_fMotivoAudiencia = ""

        With oCadMotivoAudiencia
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
            .Carrega(pCodigo)

            oMotivoAudiencia = .MotivosAudiencia(1)

            If Not oMotivoAudiencia Is Nothing Then
                J_fMotivoAudiencia = oMotivoAudiencia.Denominacao
            End If
        End With

L_SAIDA:

        oMotivoAudiencia = Nothing

        Exit Function

L_ERRO:

        J_sExibeMsg(Err(), "Busca Nome Motivo Audiência")

        Resume L_SAIDA

    End Function


    ''' <summary>
    ''' Returns the Denominacao of item 1 of MotivosDeposito loaded for pCodigo, following the same
    ''' steps and empty-result rules as J_fMotivoAudiencia.
    ''' </summary>
    Public Function J_fMotivoDeposito(ByVal pCodigo As Short) As String

        On Error GoTo L_ERRO

        Dim oCadMotivoDeposito As New o77CadMotivoDeposito, oMotivoDeposito As o77MotivoDeposito

        J_fMotivoDeposito = ""

        With oCadMotivoDeposito
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
            .Carrega(pCodigo)

            oMotivoDeposito = .MotivosDeposito(1)

            If Not oMotivoDeposito Is Nothing Then
                J_fMotivoDeposito = oMotivoDeposito.Denominacao
            End If
        End With

L_SAIDA:

        oMotivoDeposito = Nothing

        Exit Function

L_ERRO:

        J_sExibeMsg(Err(), "Busca Nome Motivo Depósito")

        Resume L_SAIDA

    End Function

End Module
