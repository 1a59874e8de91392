Imports System.Linq
Imports PrcJud

' Start-up: the settings, the sign-in, the companies, the chosen company with its rights and warnings.
<Collection("db")>
Public Class InicioTests
    Inherits MdiTeste

    <Fact>
    Public Sub AdministradorEscolheEmpresa()
        ' Perfil is Nothing here, so the sign-in hook hands back the profile it was given, which
        ' signs in as "admin".
        Abre()
        Assert.Equal({"admin", "0001 - Empresa Exemplo Ltda"}, {HSIS.UsrNome, f.cbEmpresa.Text})
        ' Panel 2 shows the company as code-name with no spaces; panel 3 shows the lock state.
        Assert.Equal({"0001-Empresa Exemplo Ltda", "ATIVO"}, {f.stBar.Panels(2).Text, f.stBar.Panels(3).Text})
        Assert.False(f.picSelEmp.Visible)
        ' Items 4 and 9 of the Cadastro menu and item 8 of Relatórios are not checked. And (not
        ' AndAlso) evaluates all three parts.
        Assert.True({0S, 1S, 2S, 3S, 5S, 6S, 7S, 8S, 10S, 11S}.All(Function(i) f.mnuCadOpc(i).Enabled) And {0S, 1S, 2S, 3S, 4S, 5S, 6S, 7S, 9S}.All(Function(i) f.mnuRelOpc(i).Enabled) And f.mnuProcessos.Enabled)
        ' The administrator gets restriction type 0; the level-1 user in the next test gets 1.
        Assert.Equal(0S, oModObj.CR_TipoRestricao)
        ' The chosen company is kept in the machine-wide registry for the next start.
        Assert.Equal("0001", Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Mitadex\777\UltimaSelecao", "Empresa", ""))
    End Sub

    ' Cancelar at sign-in: the message, then the program ends with no window left.
    <Fact>
    Public Sub CancelarNoLoginEncerra()
        ' With Entra False, the sign-in hook returns Nothing, as a Cancelar would. Application.Run
        ' returns only once the window has closed.
        Entra = False
        f = New MDIProcJudiciais
        Windows.Forms.Application.Run(f)
        Assert.True(f.IsDisposed)
        ' Single also proves that no other message was shown before the program ended.
        Assert.StartsWith("Usuário não identificado", Msgs.Single())
    End Sub

    <Fact>
    Public Sub UsuarioComPermissoesParciais()
        ' A level-1 profile replaces the one the sign-in passes in.
        Perfil = New CRLgnMgr80.CRPerfil With {.CR_UserID = "usuario", .CR_UserNivel = 1}
        Abre()
        ' The privilege strings "124" and "14" are compared as they come from the database.
        Assert.Equal({"usuario", "124", "14"}, {HSIS.UsrNome, P_Priv.Processo, P_Priv.CadMotAud})
        Assert.Equal({True, True, False, True}, {f.mnuCadOpc(0).Enabled, f.mnuCadOpc(5).Enabled, f.mnuCadOpc(6).Enabled, f.mnuProcessos.Enabled})
        Assert.Equal({True, False, False, False, False}, {f.mnuRelOpc(0).Enabled, f.mnuRelOpc(2).Enabled, f.mnuRelOpc(3).Enabled, f.mnuRelOpc(6).Enabled, f.mnuRelOpc(9).Enabled})
        Assert.Equal(1S, oModObj.CR_TipoRestricao)
    End Sub

    ' Company T06 has a deadline and a hearing inside the 5-day window and one of each outside it.
    <Fact>
    Public Sub AvisosDeVencimentoEEmail()
        ' The folder's files are listed first, so the new e-mail is the one file that Except
        ' leaves.
        Dim pasta = CR_fConfig("PastaEmail")
        IO.Directory.CreateDirectory(pasta)
        Dim antes = IO.Directory.GetFiles(pasta)
        ' The deadlines fall 3 and 10 days ahead and the hearings 2 and 20 days ahead; options 3
        ' and 4 of module 17 hold the two recipients.
        For Each s In {"INSERT INTO EMPRESA (empCodEmpresa, empNomeEmpresa) VALUES ('T06', 'Avisos')",
                       "INSERT INTO CPJ_PROCESSO (Numero, CodEmpresa) VALUES ('T06-1', 'T06')",
                       "INSERT INTO CPJ_PROCESSO_PRAZO (CodProcesso, TipoFase, DataFase, CodigoPrazo, DataPublicacao, DataVencimento) VALUES ('T06-1', 1, CURDATE(), '1', CURDATE(), CURDATE() + INTERVAL 3 DAY), ('T06-1', 1, CURDATE(), '2', CURDATE(), CURDATE() + INTERVAL 10 DAY)",
                       "INSERT INTO CPJ_FASE_AUDIENCIA (Processo, CodFase, DataFase, DataAudiencia, HoraAudiencia) VALUES ('T06-1', 1, CURDATE(), CURDATE() + INTERVAL 2 DAY, '09:00'), ('T06-1', 1, CURDATE(), CURDATE() + INTERVAL 20 DAY, '10:00')",
                       "UPDATE SIS_OPCAO_MODULO SET Valor = 'preposto@exemplo.com.br;' WHERE NroModulo = 17 AND NroOpcao = 3",
                       "UPDATE SIS_OPCAO_MODULO SET Valor = 'outro@exemplo.com.br' WHERE NroModulo = 17 AND NroOpcao = 4"}
            Cnx.Execute(s)
        Next
        Try
            ' A 5-day window sees the 3-day deadline (1) and a 2-day window does not (0); a 5-day
            ' window sees the 2-day hearing and a 1-day window does not.
            Assert.Equal({1S, 0S, 1S, 0S}, {oModObj.CR_fVerifVctoPrazos("T06", 5, 1), oModObj.CR_fVerifVctoPrazos("T06", 2, 1), oModObj.CR_fVerifVctoAudiencias("T06", 5, 1), oModObj.CR_fVerifVctoAudiencias("T06", 1, 1)})
            Abre("T06")
            ' Opening the company shows two warnings, deadlines before hearings, both for 5 days,
            ' the value MdiTests resets option 1 of module 17 to.
            Assert.Equal(2, Msgs.Count)
            Assert.StartsWith("Há prazos de processos vencendo dentro de 5 dias!", Msgs(0))
            Assert.StartsWith("Há audiências vencendo dentro de 5 dias!", Msgs(1))
            Dim eml = IO.File.ReadAllText(IO.Directory.GetFiles(pasta).Except(antes).Single())
            Assert.Contains("preposto@exemplo.com.br", eml)
            Assert.Contains("outro@exemplo.com.br", eml)
            ' The body starts after the first blank line (CRLF CRLF, hence +4) and is Base64 of
            ' UTF-8 text.
            Dim corpo = Text.Encoding.UTF8.GetString(Convert.FromBase64String(eml.Substring(eml.IndexOf(vbCrLf & vbCrLf) + 4).Trim()))
            ' Only the hearing inside the window is listed, as process - date - time; the 20-day
            ' one is left out.
            Assert.Contains("T06-1 - " & Format(Today.AddDays(2), "dd/MM/yyyy") & " - 09:00", corpo)
            Assert.DoesNotContain(Format(Today.AddDays(20), "dd/MM/yyyy"), corpo)
        Finally
            ' Removes the seeded rows and sets both recipient options to empty, whether or not the
            ' assertions passed.
            For Each s In {"DELETE FROM EMPRESA WHERE empCodEmpresa = 'T06'", "DELETE FROM CPJ_PROCESSO WHERE Numero = 'T06-1'",
                           "DELETE FROM CPJ_PROCESSO_PRAZO WHERE CodProcesso = 'T06-1'", "DELETE FROM CPJ_FASE_AUDIENCIA WHERE Processo = 'T06-1'",
                           "UPDATE SIS_OPCAO_MODULO SET Valor = '' WHERE NroModulo = 17 AND NroOpcao IN (3, 4)"}
                Cnx.Execute(s)
            Next
        End Try
    End Sub
End Class
