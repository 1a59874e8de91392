''' <summary>
''' Start-up of the module: the session (HSIS), the sign-in and the company chosen.
''' </summary>
Public Module CR77LibLogin

    ''' <summary>
    ''' Filled in CR_f77Inicializa: the profile is set from the settings first, and only then does
    ''' CR_LoginInterno run with that user id.
    ''' </summary>
    Public oLogin As New CRLgnMgr80.CRGerenciadorLogin

    ''' <summary>The session values; usable before CR_f77Inicializa.</summary>
    Public Class HSIS
        ''' <summary>
        ''' Nothing until CR_f77Inicializa opens it. CR_fAbreSQL, the screens' commands and the
        ''' person selector all run on this one connection.
        ''' </summary>
        Public Shared BDConexao As ADODB.Connection
        ''' <summary>
        ''' Comes from the BDClasse setting, "2" by default, and is handed on to CRLib80.CRConexao,
        ''' oSQL and the person selector.
        ''' </summary>
        Public Shared BDClasse As Short
        Public Shared BDCnxString As String = ""
        Public Shared CodEmpresa As String = ""
        Public Shared NomeEmpresa As String = ""
        Public Shared CustomID As String = ""
        ''' <summary>
        ''' Used as the slot of CR_vModulo, as the filter of SIS_CUSTOMIZACAO and in the update
        ''' check.
        ''' </summary>
        Public Shared NroModulo As Short = 17
        Public Shared UsrNome As String = ""
        Public Shared UsrNivel As Short
        Public Shared UsrNomeNivel As String = ""
        Public Shared UsrPrivilegioNivel As String = ""
        Public Shared NroEstacao As Short
        Public Shared NomeEstacao As String = Environment.MachineName
        Public Shared GeraTrilha As Boolean
        ''' <summary>
        ''' Part of the registry key and sent to the update check, so each version keeps its own
        ''' title setting.
        ''' </summary>
        Public Shared VERSAO As String = "777"
        Public Shared DiretorioTemp As String = System.IO.Path.GetTempPath()
        ''' <summary>
        ''' Stays Nothing until the property is first read, so the registry is read only once and
        ''' later reads return the cached value.
        ''' </summary>
        Private Shared mMostraTituloTBar As Boolean?

        ''' <summary>Kept in the user's registry; setting it also updates the open screens.</summary>
        Public Shared Property MostraTituloTBar As Boolean
            Get
                If Not mMostraTituloTBar.HasValue Then
                    ' Any stored value other than "0" means True. If the key is missing, GetValue
                    ' gives Nothing and CStr turns that into "". If the value is missing, the
                    ' default "1" is used. Both cases therefore show the title.
                    mMostraTituloTBar = CStr(Microsoft.Win32.Registry.GetValue(fChaveRegistro(), "MostraTitulo", "1")) <> "0"
                End If
                Return mMostraTituloTBar.Value
            End Get
            Set(ByVal Value As Boolean)
                mMostraTituloTBar = Value
                ' A failed registry write, or a form with no MostraTituloTBar method for
                ' CallByName, is skipped. The cached value is already set and the remaining forms
                ' are still updated.
                On Error Resume Next
                Microsoft.Win32.Registry.SetValue(fChaveRegistro(), "MostraTitulo", If(Value, "1", "0"))
                For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
                    CallByName(frm, "MostraTituloTBar", CallType.Method, Value)
                Next
            End Set
        End Property

        Private Shared Function fChaveRegistro() As String
            Return "HKEY_CURRENT_USER\Software\Mitadex\" & VERSAO
        End Function
    End Class

    ''' <summary>
    ''' Filled by fBuscaChaveClienteNaMitadex and read by fVerificaChaveCripto, so the key search
    ''' must run before the check.
    ''' </summary>
    Private mChaveCliente As String = ""

    ''' <summary>
    ''' Reads the settings, opens the database, signs the user of the settings in and fills HSIS
    ''' and the globals. False stops the start (the error is shown).
    ''' </summary>
    Public Function CR_f77Inicializa(ByVal pPrevInstance As Short, ByVal pComando As String, ByVal pModo As Short) As Boolean
        ' Any failure below jumps to L_ERRO, where the error is shown and False is returned. This
        ' includes a connection that will not open, or a numeric setting such as BDClasse that
        ' CShort cannot convert.
        On Error GoTo L_ERRO
        If pPrevInstance <> 0 Then
            CR_fMensagem("O módulo já está em execução nesta estação.", MsgBoxStyle.Exclamation, "Inicialização")
            Return False
        End If

        ' The connection is opened before the rest of the start-up, because the sign-in, the audit
        ' and every later query use it.
        HSIS.BDCnxString = CR_fConfig("BDConexao")
        HSIS.BDClasse = CShort(CR_fConfig("BDClasse", "2"))
        HSIS.BDConexao = New ADODB.Connection
        HSIS.BDConexao.ConnectionString = HSIS.BDCnxString
        HSIS.BDConexao.Open()
        CRLib80.CRConexao.Conexao = HSIS.BDConexao
        CRLib80.CRConexao.Classe = HSIS.BDClasse
        oSQL.CR_ClasseBD = HSIS.BDClasse
        ' The builder parses the same string ADO got. Each of the three keys becomes "" when the
        ' string does not contain it.
        Dim cs As New System.Data.Common.DbConnectionStringBuilder
        cs.ConnectionString = HSIS.BDCnxString
        Dim v As Object = Nothing
        CR_oRegConexao.FonteDados = If(cs.TryGetValue("Database", v), CStr(v), "")
        CR_oRegConexao.UserID = If(cs.TryGetValue("User ID", v), CStr(v), "")
        CR_oRegConexao.UserPWD = If(cs.TryGetValue("Password", v), CStr(v), "")
        ' FMDI is late-bound and is used here and for Timer1, so CR_s76SetMDI must have run before
        ' this function.
        FMDI.stBar.Panels(1).Text = CR_oRegConexao.FonteDados

        With oLogin.CR_Perfil
            .CR_UserID = CR_fConfig("Usuario")
            .CR_UserNivel = CShort(CR_fConfig("UsuarioNivel", "1"))
            .CR_UserNomeNivel = CR_fConfig("UsuarioNomeNivel")
            .CR_UserPrivilegioNivel = CR_fConfig("UsuarioPrivilegio")
        End With
        Dim Pfl As CRLgnMgr80.CRPerfil = oLogin.CR_LoginInterno(oLogin.CR_Perfil.CR_UserID)
        ' A missing profile or an empty user id stops the start before any session value is
        ' filled.
        If Pfl Is Nothing OrElse Pfl.CR_UserID = "" Then
            CR_fMensagem("Usuário não identificado (chave Usuario das configurações).", MsgBoxStyle.Critical, "Inicialização")
            Return False
        End If
        HSIS.UsrNome = Pfl.CR_UserID
        HSIS.UsrNivel = Pfl.CR_UserNivel
        HSIS.UsrNomeNivel = Pfl.CR_UserNomeNivel
        HSIS.UsrPrivilegioNivel = Pfl.CR_UserPrivilegioNivel

        HSIS.CustomID = CR_fConfig("CustomID")
        HSIS.NroEstacao = CShort(CR_fConfig("NroEstacao", "1"))
        HSIS.GeraTrilha = CR_fConfig("GeraTrilha", "1") = "1"
        ' ReDim to 17 gives slots 0 to 17, so the module's own slot exists. The other slots stay
        ' empty.
        ReDim CR_vModulo(HSIS.NroModulo)
        CR_vModulo(HSIS.NroModulo).Nome = "Processos Judiciais"
        oSegMgr.CR_UserID = HSIS.UsrNome
        oAudit.CR_aUserID = UCase(HSIS.UsrNome)

        ' Both limits default to 0 when the settings are missing. The two flags below are reset on
        ' every start.
        I_TempoMaxInatividade = CShort(CR_fConfig("TempoMaxInatividade", "0"))
        I_RestricaoHorario = CShort(CR_fConfig("RestricaoHorario", "0"))
        I_ProcGeracaoAtivo = 0
        I_ModBloqInatRestAcesso = False
        FMDI.Timer1.Interval = 1000
        FMDI.Timer1.Enabled = True

        ' Recorded only on the success path. L_ERRO is reached only by an error, because Return
        ' True comes first.
        oAudit.CR_Registra("Entrada no módulo")
        Return True
L_ERRO:
        J_sExibeMsg(Err, "Inicialização")
        Return False
    End Function

    ''' <summary>The update check: the answer of the update service for this module and version.</summary>
    Public Function CR_f77VerificaAtualizacao() As Short
        Return CRAtualizacao.ServidorAtualizacao.VerificaAtualizacao(HSIS.NroModulo, HSIS.VERSAO)
    End Function

    ''' <summary>Fills FMDI.cbEmpresa with "code - name" of the companies (EMPRESA).</summary>
    Public Function CR_f76CarregaEmpresasUsuario() As Boolean
        On Error GoTo L_ERRO
        ' Every row of EMPRESA is listed; there is no filter by user.
        Dim rs As ADODB.Recordset = CR_fAbreSQL("SELECT empCodEmpresa, empNomeEmpresa FROM EMPRESA ORDER BY empCodEmpresa")
        ' Clearing first keeps a second call from duplicating the items.
        FMDI.cbEmpresa.Clear()
        Do While Not rs.EOF
            FMDI.cbEmpresa.AddItem(Trim("" & rs.Fields("empCodEmpresa").Value) & " - " & Trim("" & rs.Fields("empNomeEmpresa").Value))
            rs.MoveNext()
        Loop
        rs.Close()
        Return True
L_ERRO:
        J_sExibeMsg(Err, "Carga das Empresas")
        Return False
    End Function

    ''' <summary>Starts the company in HSIS.CodEmpresa: the company codes of its tables and the module options.</summary>
    Public Function CR_f77IniciaEmpresa() As Boolean
        On Error GoTo L_ERRO
        ' CR_fValorSQL returns "" when there is no row, so a code that is not in EMPRESA stops
        ' here before any global is changed.
        If CR_fValorSQL("SELECT empCodEmpresa FROM EMPRESA WHERE empCodEmpresa = ?", HSIS.CodEmpresa) = "" Then
            CR_fMensagem("Empresa não encontrada: " & HSIS.CodEmpresa, MsgBoxStyle.Critical, "Seleção de Empresa")
            Return False
        End If
        ' Both the lotação and cargo companies take the session company.
        P_EmpLotac = HSIS.CodEmpresa
        P_EmpCargo = HSIS.CodEmpresa
        oModObj.CR_CodEmpresa = HSIS.CodEmpresa
        ' Options are loaded last, after oModObj already has the company code.
        J_sCarregaOpcoes()
        Return True
L_ERRO:
        J_sExibeMsg(Err, "Seleção de Empresa")
        Return False
    End Function

    ''' <summary>Asks the licence server for the client's key and licensed version (gVersaoLicenca).</summary>
    Public Function fBuscaChaveClienteNaMitadex() As Boolean
        Dim sVersao As String = ""
        ' gVersaoLicenca takes whatever sVersao holds after the call.
        fBuscaChaveClienteNaMitadex = CRLicenca.ServidorLicenca.BuscaChaveCliente(HSIS.CustomID, mChaveCliente, sVersao)
        gVersaoLicenca = sVersao
    End Function

    ''' <summary>Has the licence server check the client's key.</summary>
    Public Function fVerificaChaveCripto() As Boolean
        Return CRLicenca.ServidorLicenca.VerificaChave(mChaveCliente)
    End Function

End Module
