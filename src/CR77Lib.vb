Imports System.Configuration

''' <summary>
''' Globals of the module: the library objects shared by every screen, the session values read at
''' start-up and the helpers the screens call bare or as CR77Lib.x.
''' </summary>
Public Module CR77Lib

    Public oErr As New CRErro80.CRErro
    Public oLib As New CRLib80.CRBiblioteca
    Public oSQL As New CRSql80.CRSql
    Public oModObj As New o77ModObj
    Public oSegMgr As New CRSegMgr80.CRGerenciadorSeguranca
    Public oAudit As New CRAudit80.CRTrilhaAuditoria
    Public oFAD As New CROpcMgr80.CROpcoesModulo
    Public oRegistry As New CRLib80.CRRegistro
    Public oCalend As New CRLib80.CRCalendario
    Public oProgresso As CRLib80.CRProgresso
    Public CR_oRegConexao As TD_RegConexao
    Public CR_vModulo() As TD_Modulo

    Public P_EmpLotac As String = ""
    Public P_EmpCargo As String = ""
    Public gVersaoLicenca As String = ""
    Public EmailAudiencias As String = ""
    Public DiasPrazoAud As Short

    Public I_LogrCep As TD_LogrCep
    Public I_dArgRet As Object
    Public I_AprovAdmissao As Short
    Public I_TempoAnterior As Short
    Public I_TempoMaxInatividade As Short
    Public I_RestricaoHorario As Short
    Public I_ProcGeracaoAtivo As Short
    Public I_ModBloqInatRestAcesso As Boolean

    Public Const crMsgBox As Short = MsgBoxStyle.Critical
    Public Const crHKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const crUsrNvlAdmin As Short = 0
    Public Const crPrivInclusao As CRSegMgr80.crEnumPrivilegios = CRSegMgr80.crEnumPrivilegios.crPrivAlteracao
    Public Const crPrivAlteracao As CRSegMgr80.crEnumPrivilegios = CRSegMgr80.crEnumPrivilegios.crPrivAlteracao
    Public Const PRV_IMPRESSAO As CRSegMgr80.crEnumPrivilegios = CRSegMgr80.crEnumPrivilegios.crImprimir
    Public Const reTodos As CRPLst80.crEnumTipoPickList = CRPLst80.crEnumTipoPickList.PL_Padrao

    ''' <summary>A setting of App.config, or pPadrao when it is missing.</summary>
    Friend Function CR_fConfig(ByVal pChave As String, Optional ByVal pPadrao As String = "") As String
        Dim s As String = ConfigurationManager.AppSettings(pChave)
        Return If(String.IsNullOrEmpty(s), pPadrao, s)
    End Function

    ''' <summary>Runs pSql on the session's connection, the ? marks taking pValores in order.</summary>
    Friend Function CR_fAbreSQL(ByVal pSql As String, ParamArray pValores() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = HSIS.BDConexao
        cmd.CommandText = pSql
        For Each v In pValores
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
        Next
        Return cmd.Execute()
    End Function

    ''' <summary>The first column of the first row of pSql as text, "" when there is no row.</summary>
    Friend Function CR_fValorSQL(ByVal pSql As String, ParamArray pValores() As Object) As String
        Dim rs As ADODB.Recordset = CR_fAbreSQL(pSql, pValores)
        CR_fValorSQL = If(rs.EOF, "", Trim("" & rs.Fields(0).Value))
        rs.Close()
    End Function

    ''' <summary>A message through the error display (style as MsgBox); returns the button.</summary>
    Friend Function CR_fMensagem(ByVal pTexto As String, ByVal pEstilo As Integer, ByVal pTitulo As String) As Integer
        Return oErr.CR_ExibeErros(0, pTexto, pEstilo, pTitulo, 0)
    End Function

    ''' <summary>
    ''' True when the privilege string grants pNivel (administrators always). With pMsg 0 a
    ''' refusal is told to the user; with 1 it is silent.
    ''' </summary>
    Public Function CR_f76ChecaUsrPriv(ByVal pPrivilegio As String, ByVal pNivel As CRSegMgr80.crEnumPrivilegios, ByVal pMsg As Short) As Boolean
        CR_f76ChecaUsrPriv = HSIS.UsrNivel = crUsrNvlAdmin OrElse CRSegMgr80.CRGerenciadorSeguranca.CR_fTemPrivilegio(pPrivilegio, pNivel)
        If Not CR_f76ChecaUsrPriv And pMsg = 0 Then
            CR_fMensagem("Usuário sem privilégio para esta operação.", MsgBoxStyle.Exclamation, "Acesso")
        End If
    End Function

    ''' <summary>
    ''' The report file in the reports folder: the internal name as given, or the external name
    ''' (with the client's CustomID appended when pTipo is 2) plus ".rpt".
    ''' </summary>
    Public Function CR_f76MontaNomeExterno(ByVal pNome As String, ByVal pInterno As Boolean, ByVal pTipo As Short) As String
        If Not pInterno Then pNome = pNome & If(pTipo = 2, HSIS.CustomID, "") & ".rpt"
        Return System.IO.Path.Combine(CR_fConfig("PastaRelatorios", AppDomain.CurrentDomain.BaseDirectory), pNome)
    End Function

    ''' <summary>F1 on the form opens the module's help at the form's topic (its name).</summary>
    Public Sub setaHelpContextID(ByVal pForm As System.Windows.Forms.Form)
        Dim hp As New System.Windows.Forms.HelpProvider
        hp.HelpNamespace = VBLibrary.App6.HelpFile
        hp.SetHelpKeyword(pForm, pForm.Name)
        hp.SetHelpNavigator(pForm, System.Windows.Forms.HelpNavigator.KeywordIndex)
        hp.SetShowHelp(pForm, True)
    End Sub

    Public Function CR_f76SetCaminhoAjuda(ByVal pArquivo As String) As String
        Return System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pArquivo)
    End Function

    Public Sub CR_s77ObtemAjuda(ByVal pArquivo As String)
        If System.IO.File.Exists(pArquivo) Then
            System.Windows.Forms.Help.ShowHelp(CType(FMDI, System.Windows.Forms.Control), pArquivo)
        Else
            CR_fMensagem("Arquivo de ajuda não encontrado: " & pArquivo, MsgBoxStyle.Exclamation, "Ajuda")
        End If
    End Sub

    ''' <summary>
    ''' Street, district, city and state of a CEP (table CEP_LOGRADOURO). A CEP of a whole city
    ''' has no street: the street typed (pLogradouro) is kept.
    ''' </summary>
    Public Function CR_f77BuscaLogradouro(ByVal pLogradouro As String, ByVal pCEP As String, ByRef pLogrCep As TD_LogrCep) As Boolean
        If Trim(pCEP) = "" Then Return False
        Dim rs As ADODB.Recordset = CR_fAbreSQL("SELECT cepLogradouro, cepBairro, cepCidade, cepUF FROM CEP_LOGRADOURO WHERE cepCodigo = ?", Trim(pCEP))
        If rs.EOF Then
            CR_fMensagem("CEP não encontrado.", MsgBoxStyle.Exclamation, "Busca de Logradouro")
        Else
            pLogrCep.NoLogr = Trim("" & rs.Fields("cepLogradouro").Value)
            If pLogrCep.NoLogr = "" Then pLogrCep.NoLogr = pLogradouro
            pLogrCep.Bairro = Trim("" & rs.Fields("cepBairro").Value)
            pLogrCep.Cidade = Trim("" & rs.Fields("cepCidade").Value)
            pLogrCep.UnidFed = Trim("" & rs.Fields("cepUF").Value)
            CR_f77BuscaLogradouro = True
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' The module's customizations (table SIS_CUSTOMIZACAO) as items of the Customizações menu: the
    ''' title as caption, the command as Tag. Returns how many were loaded.
    ''' </summary>
    Public Function CR_f77CarregaCustomizacoes() As Short
        Dim rs As ADODB.Recordset = CR_fAbreSQL("SELECT Titulo, Comando FROM SIS_CUSTOMIZACAO WHERE NroModulo = ? ORDER BY NroItem", HSIS.NroModulo)
        Dim n As Short = 0
        Do While Not rs.EOF
            If n > 0 Then FMDI.mnuCustomOpc.Load(n)
            FMDI.mnuCustomOpc(n).Caption = "" & rs.Fields("Titulo").Value
            FMDI.mnuCustomOpc(n).Tag = "" & rs.Fields("Comando").Value
            n = n + 1S
            rs.MoveNext()
        Loop
        rs.Close()
        Return n
    End Function

    ''' <summary>Runs a customization: its Tag is the command line of the program it starts.</summary>
    Public Sub CR_s77ExecutaCustomizacao(ByVal pNroModulo As Short, ByVal pTag As String)
        If Trim(pTag) = "" Then Exit Sub
        Try
            Shell(pTag, AppWinStyle.NormalFocus)
        Catch ex As Exception
            CR_fMensagem("Customização não executada: " & pTag & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Customizações")
        End Try
    End Sub

    ''' <summary>The customizations are outside programs and leave no temporary files here.</summary>
    Public Sub CR_s77FechaCustomizacoes()
    End Sub

    ''' <summary>
    ''' Mails the hearings due within DiasPrazoAud days to the addresses in EmailAudiencias
    ''' (separated by ";" or ","), as a file in the pickup folder of the settings.
    ''' </summary>
    Public Sub CR_s77EnviaEmail(ByVal pForm As Object, ByVal pCodAssinatura As Integer, ByVal pHabilitado As Short, ByVal pTipoEmail As Short, ByVal pAutomatico As Boolean, ByVal pAnexo As String, ByVal pCodTipoEmail As String)
        Dim oEmail As New o77CadastroEmail
        Dim sCorpo As String = ""
        Try
            With oEmail
                .CodTipoEmail = pCodTipoEmail
                .CodAssinatura = pCodAssinatura
                .Habilitado = pHabilitado
                .TipoEmail = pTipoEmail
                .Automatico = If(pAutomatico, 1, 0)
                .AnexoEmail = pAnexo
                .Descricao = "Audiências vencendo em até " & DiasPrazoAud & " dias"
                .TextoEmail1 = HSIS.CodEmpresa & " - " & HSIS.NomeEmpresa
                .TextoEmail2 = .Descricao & " (a partir de " & Format(Today, "dd/MM/yyyy") & "):"
                For Each l In oModObj.CR_fListaAudiencias(HSIS.CodEmpresa, DiasPrazoAud)
                    .TextoEmail3 &= Join(l, " - ") & vbCrLf
                Next
                If .TextoEmail3 = "" Then Exit Sub
                sCorpo = .TextoEmail1 & vbCrLf & vbCrLf & .TextoEmail2 & vbCrLf & .TextoEmail3
            End With
            Dim pasta As String = CR_fConfig("PastaEmail", System.IO.Path.Combine(System.IO.Path.GetTempPath(), "prcjud_email"))
            System.IO.Directory.CreateDirectory(pasta)
            Using msg As New System.Net.Mail.MailMessage()
                msg.From = New System.Net.Mail.MailAddress(CR_fConfig("EmailRemetente", "prcjud@localhost"))
                For Each s In EmailAudiencias.Split(New Char() {";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                    If Trim(s) <> "" Then msg.To.Add(Trim(s))
                Next
                msg.Subject = oEmail.Descricao
                msg.Body = sCorpo
                If oEmail.AnexoEmail <> "" Then msg.Attachments.Add(New System.Net.Mail.Attachment(oEmail.AnexoEmail))
                Using smtp As New System.Net.Mail.SmtpClient("localhost")
                    smtp.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
                    smtp.PickupDirectoryLocation = pasta
                    smtp.Send(msg)
                End Using
            End Using
            oAudit.CR_Registra("E-mail de audiências/Envio: " & Left(EmailAudiencias, 200))
        Catch ex As Exception
            J_sExibeMsg(Err, "Envio de E-mail")
        End Try
    End Sub

End Module
