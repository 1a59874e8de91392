Imports System.Reflection
Imports System.Windows.Forms
Imports PrcJud
Imports VBLibrary.VB6Methods

' The main window opened as the program opens it (Load6 runs MDIForm_Load), with the messages and the
' sign-in answered by the test; closing restores the session that the other tests share.
Public MustInherit Class MdiTeste
    Implements IDisposable
    ''' <summary>
    ''' The window under test: set by Abre or directly by a test, and closed by Fecha unless it is
    ''' already gone.
    ''' </summary>
    Friend f As MDIProcJudiciais
    ''' <summary>
    ''' Every prompt passed to the message-box hook, in order; tests read the last one or one by
    ''' index.
    ''' </summary>
    Protected ReadOnly Msgs As New List(Of String)
    ''' <summary>
    ''' The answer every message box gets. No declines yes/no prompts such as the exit question;
    ''' Fecha switches it to Yes.
    ''' </summary>
    Protected Resposta As MsgBoxResult = MsgBoxResult.No
    ''' <summary>
    ''' Whether sign-in succeeds: False makes the login hook return Nothing, which the program
    ''' treats as a cancelled sign-in.
    ''' </summary>
    Protected Entra As Boolean = True
    ''' <summary>
    ''' The profile the sign-in returns; Nothing passes through the one the login hands in.
    ''' </summary>
    Protected Perfil As CRLgnMgr80.CRPerfil
    ''' <summary>
    ''' xUnit builds one instance per test, so these are the shared connections and main-window
    ''' reference as they stood before this test; Dispose puts them back, which matters because
    ''' closing the window leaves HSIS.BDConexao as Nothing.
    ''' </summary>
    Private ReadOnly cnx As ADODB.Connection = HSIS.BDConexao, cnxLib As ADODB.Connection = CRLib80.CRConexao.Conexao, mdi As Object = FMDI

    Public Sub New()
        MsgBoxResponde = Function(p, b, t)
                             Msgs.Add(p)
                             Return Resposta
                         End Function
        ' t and p are the login's arguments; p is the profile it offers.
        CRLgnMgr80.CRGerenciadorLogin.Responde = Function(t, p) If(Entra, If(Perfil, p), Nothing)
        ' Marks input as just now, so the inactivity check cannot lock the window as soon as it
        ' opens.
        Ocioso(0)
    End Sub

    ' Opens the main window and picks the company whose line starts with pEmpresa ("" picks none).
    Protected Sub Abre(Optional ByVal pEmpresa As String = "0001")
        f = New MDIProcJudiciais
        ' FindString gives the first entry that starts with the text, or -1 when none does, and -1
        ' leaves no company selected.
        Load6(f)
        If pEmpresa <> "" Then f.cbEmpresa.SelectedIndex = f.cbEmpresa.FindString(pEmpresa)
    End Sub

    Protected Sub Fecha()
        ' Sair and CancelarNoLoginEncerra close the window themselves, so there is nothing left to
        ' close.
        If f Is Nothing OrElse f.IsDisposed Then Return
        ' Timer1 is stopped first so that it cannot tick while the window is being unloaded.
        f.Timer1.Enabled = False
        ' Answers Yes to the exit question that unloading asks.
        Resposta = MsgBoxResult.Yes
        Unload6(f)
        f.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Fecha()
        ' Restores what the constructor captured and the session's user fields, then clears both
        ' hooks so that no later test sees this instance's answers.
        HSIS.BDConexao = cnx : CRLib80.CRConexao.Conexao = cnxLib : FMDI = mdi
        HSIS.UsrNivel = 0 : HSIS.UsrNome = "" : HSIS.UsrPrivilegioNivel = "" : HSIS.CodEmpresa = "0001"
        MsgBoxResponde = Nothing : CRLgnMgr80.CRGerenciadorLogin.Responde = Nothing
    End Sub

    ' The user's last input pSegundos ago.
    Protected Shared Sub Ocioso(ByVal pSegundos As Integer)
        ' Sets the stub's private last-input tick by reflection, so the field name must match the
        ' stub. For example, Ocioso(61) sets it 61000 ms before now; with a limit of 1, 50 seconds
        ' does not lock and 61 seconds does.
        GetType(VisualBasic6_Support.Win32Support).GetField("mLastInput", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Environment.TickCount - pSegundos * 1000)
    End Sub

    ' Runs the window's events until pCond holds (at most pSegundos).
    Protected Shared Function Espera(ByVal pCond As Func(Of Boolean), Optional ByVal pSegundos As Double = 5) As Boolean
        ' Polls every 50 ms while pumping messages, so the window's timers fire on this thread. It
        ' returns the final state, so a test can assert False after waiting the full time.
        Dim fim = Now.AddSeconds(pSegundos)
        Do Until pCond() OrElse Now > fim
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return pCond()
    End Function

    ' Acts on the next window titled pTitulo… once it shows, as the user would.
    Protected Shared Sub NoDialogo(ByVal pTitulo As String, ByVal pAcao As Action(Of Form))
        ' A modal dialog blocks the PerformClick that opens it, so the action is armed beforehand.
        ' A Windows Forms timer still ticks inside the modal loop.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Finds the first visible open form whose title starts with
                               ' pTitulo; until one appears, each tick does nothing.
                               Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.Text.StartsWith(pTitulo))
                               If d Is Nothing Then Return
                               ' The timer is disposed before acting, so the action runs only
                               ' once.
                               t.Dispose()
                               pAcao(d)
                           End Sub
        t.Start()
    End Sub

    ' A click on the main toolbar's button pChave (the strip's ItemClicked, as the mouse raises it).
    Protected Sub Clica(ByVal pChave As String)
        ' Toolbar items carry their key in Tag between a CR and an LF; First throws if no item has
        ' that key.
        Dim it = f.Toolbar_Control.Items.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag).Contains(vbCr & pChave & vbLf))
        ' ToolStrip's OnItemClicked is protected, so it is invoked by reflection to raise the
        ' strip's ItemClicked the way a mouse click does.
        GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Toolbar_Control, {New ToolStripItemClickedEventArgs(it)})
    End Sub

    Protected Shared Function Trilha(ByVal pTexto As String) As Integer
        ' Tests compare the count before and after an action, so audit rows left by earlier runs
        ' do not matter.
        Return CInt(Q("SELECT COUNT(*) FROM SIS_TRILHA_AUDITORIA WHERE Texto = '" & pTexto & "'"))
    End Function
End Class

' The main window's own jobs: Arquivo, Opções, Ajuda, the toolbar and the locks.
<Collection("db")>
Public Class MdiTests
    Inherits MdiTeste

    ' Cadastro > Juízes, a screen of the window.
    Private Function AbreTela() As Form
        ' Cadastro item 003 opens Juízes as an MDI child, and the active child is that new screen.
        f.mnuCadOpc_003.PerformClick()
        Return f.ActiveMdiChild
    End Function

    <Fact>
    Public Sub SelecaoDeEmpresa()
        Abre()
        Dim t = AbreTela()
        ' With a screen open, the company choice is refused; after unloading it, the toolbar's
        ' EMPRESA shows the picker and disables Cadastros.
        f.mnuArqOpc_000.PerformClick()
        Assert.StartsWith("Feche todas as janelas", Msgs.Last)
        Assert.False(f.picSelEmp.Visible)
        Unload6(t)
        Clica("EMPRESA")
        Assert.True(f.picSelEmp.Visible)
        Assert.False(f.mnuCadastros.Enabled)
        f.cmdFechaPic.PerformClick()
        Assert.False(f.picSelEmp.Visible)
    End Sub

    <Fact>
    Public Sub AlteraASenha()
        Abre()
        Dim n = Trilha("Troca de Senha")
        ' A failed sign-in leaves the password unchanged and writes no audit row; a successful one
        ' writes exactly one.
        Entra = False
        f.mnuArqOpc_002.PerformClick()
        Assert.Equal(n, Trilha("Troca de Senha"))
        Entra = True
        f.mnuArqOpc_002.PerformClick()
        Assert.Equal(n + 1, Trilha("Troca de Senha"))
    End Sub

    <Fact>
    Public Sub BloqueiaEDesbloqueia()
        Abre()
        Dim t = AbreTela()
        ' Locking is refused while a screen is open. Once locked, Tag turns "B" and the item
        ' offers unlocking.
        f.mnuArqOpc_003.PerformClick()
        Assert.Equal("Feche todas as telas para bloquear o Módulo!", Msgs.Last)
        Assert.Equal("ATIVO", f.stBar.Panels(3).Text)
        Unload6(t)
        f.mnuArqOpc_003.PerformClick()
        Assert.Equal({"BLOQUEADO", "B", "&Desbloqueia Módulo..."}, {f.stBar.Panels(3).Text, f.mnuArqOpc_003.Tag, f.mnuArqOpc_003.Text})
        Assert.False(f.mnuArqOpc_000.Enabled Or f.mnuCadastros.Enabled)
        ' Even with Yes as the answer, exit is refused while the window is locked.
        Resposta = MsgBoxResult.Yes
        f.mnuArqOpc_006.PerformClick()
        Assert.Equal("Desbloqueie o Módulo para encerrar!", Msgs.Last)
        Assert.False(f.IsDisposed)
        ' Unlocking needs a sign-in: a failed one keeps it locked, and a good one sets Tag to "D"
        ' and re-enables the menus.
        Entra = False
        f.mnuArqOpc_003.PerformClick()
        Assert.Equal("BLOQUEADO", f.stBar.Panels(3).Text)
        Entra = True
        f.mnuArqOpc_003.PerformClick()
        Assert.Equal({"ATIVO", "D"}, {f.stBar.Panels(3).Text, f.mnuArqOpc_003.Tag})
        Assert.True(f.mnuArqOpc_000.Enabled And f.mnuCadastros.Enabled)
    End Sub

    <Fact>
    Public Sub MostraTitulosDaToolbar()
        Abre()
        Dim t = AbreTela()
        Dim antes = HSIS.MostraTituloTBar
        Try
            f.mnuArqOpc_004.PerformClick()
            ' The menu check and the session flag flip together, and the registry value stores the
            ' new state as "1" or "0".
            Assert.Equal({Not antes, Not antes}, {f.mnuArqOpc_004.Checked, HSIS.MostraTituloTBar})
            Assert.Equal(If(antes, "0", "1"), Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Mitadex\777", "MostraTitulo", ""))
            ' The open screen's own toolbar follows the setting: its SAI item shows text only
            ' while titles are on.
            Dim sai = CType(t.Controls.Find("CRTBAR1", True)(0).Controls(0), ToolStrip).Items("SAI")
            Assert.Equal(If(antes, ToolStripItemDisplayStyle.Image, ToolStripItemDisplayStyle.ImageAndText), sai.DisplayStyle)
        Finally
            ' Only the session flag is restored; the registry value and the menu check keep the
            ' flipped state.
            HSIS.MostraTituloTBar = antes
        End Try
    End Sub

    <Fact>
    Public Sub Sair()
        Abre()
        ' Resposta is still No, so the exit question is declined and the window stays open.
        Clica("SAI")
        Assert.Equal("Deseja encerrar o módulo?", Msgs.Last)
        Assert.False(f.IsDisposed)
        Resposta = MsgBoxResult.Yes
        f.mnuArqOpc_006.PerformClick()
        ' The close is awaited with Espera; once it is done, the session connection is Nothing.
        Assert.True(Espera(Function() f.IsDisposed))
        Assert.Null(HSIS.BDConexao)
    End Sub

    <Fact>
    Public Sub OpcoesDoModulo()
        Abre()
        ' The dialog's grid row whose first cell is "1" gets 9 in its third cell, then the dialog
        ' is accepted.
        NoDialogo("Opções do Módulo", Sub(d)
                                          Dim g = d.Controls.OfType(Of DataGridView).First()
                                          g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "1").Cells(2).Value = "9"
                                          CType(d.AcceptButton, Button).PerformClick()
                                      End Sub)
        Try
            f.mnuOpcoes_000.PerformClick()
            Assert.Equal(9S, J_Opcoes.DiasVencimentoPrazos)
        Finally
            ' Only the stored value is reset to 5; J_Opcoes keeps 9 until it is loaded again.
            Cnx.Execute("UPDATE SIS_OPCAO_MODULO SET Valor = '5' WHERE NroModulo = 17 AND NroOpcao = 1")
        End Try
    End Sub

    <Fact>
    Public Sub AjudaESobre()
        Abre()
        Clica("AJUDA")
        ' With no help file, the message names the missing CRCpj77.chm at its end.
        Assert.StartsWith("Arquivo de ajuda não encontrado", Msgs.Last)
        Assert.EndsWith("CRCpj77.chm", Msgs.Last)
        Dim usuario = ""
        NoDialogo("Informações da Sessão", Sub(d)
                                               usuario = d.Controls.Find("lblUsuario", True)(0).Text
                                               CType(d.Controls.Find("cmdOK", True)(0), Button).PerformClick()
                                           End Sub)
        f.mnuAjuOpc_002.PerformClick()
        Assert.Equal("admin", usuario)
    End Sub

    <Fact>
    Public Sub CalendarioECadastrosDaToolbar()
        Abre()
        Dim dia = Today.AddDays(3)
        NoDialogo("Calendário", Sub(d)
                                    ' The calendar dialog returns the picked day, three days
                                    ' ahead, in I_dArgRet as dd/MM/yyyy.
                                    d.Controls.OfType(Of MonthCalendar).First().SetDate(dia)
                                    CType(d.AcceptButton, Button).PerformClick()
                                End Sub)
        Clica("CALENDAR")
        Assert.Equal(Format(dia, "dd/MM/yyyy"), I_dArgRet)
        For Each k In {"ADVOGADO", "ESCRITORIO", "PROCESSO"}
            Clica(k)
        Next
        ' Names are sorted, so the three toolbar screens may open in any order.
        Assert.Equal({"f77CadAdvogado", "f77CadEscritAdvocacia", "f77CadProcesso"}, f.MdiChildren.Select(Function(c) c.Name).OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub CalculadoraEGravador()
        ' Test doubles of the two outside programs, first on the path: each leaves a file when started.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "prcjud_mdi_prog")
        IO.Directory.CreateDirectory(dir)
        For Each p In {"calc.exe", "GravaTela.exe"}
            ' The doubles are shell scripts with a shebang, made executable with chmod and found
            ' through a ':'-separated PATH, so this test needs a Unix-like system.
            IO.File.WriteAllText(IO.Path.Combine(dir, p), "#!/bin/sh" & vbLf & "touch '" & dir & "/" & p & ".ok'" & vbLf)
            Process.Start("chmod", "+x " & IO.Path.Combine(dir, p)).WaitForExit()
            ' Removes any marker file left by an earlier run.
            IO.File.Delete(IO.Path.Combine(dir, p & ".ok"))
        Next
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
        Dim calc As New Form With {.Text = "Calculadora"}
        Try
            Abre()
            Clica("CALC")
            Assert.True(Espera(Function() IO.File.Exists(IO.Path.Combine(dir, "calc.exe.ok"))))
            IO.File.Delete(IO.Path.Combine(dir, "calc.exe.ok"))
            ' With a window titled "Calculadora" already open, a second CALC starts no new
            ' calculator: by the time the recorder's marker shows up, no new calculator marker has
            ' appeared.
            calc.Show()
            Application.DoEvents()
            Clica("CALC")
            Clica("GRAVATELA")
            Assert.True(Espera(Function() IO.File.Exists(IO.Path.Combine(dir, "GravaTela.exe.ok"))))
            Assert.False(IO.File.Exists(IO.Path.Combine(dir, "calc.exe.ok")))
            Assert.True(f.Toolbar_Button99.Available)
            ' Option 26 of module 9 set to 1 hides button 99 the next time the window opens; it is
            ' set back to 0 in Finally.
            Cnx.Execute("UPDATE SIS_OPCAO_MODULO SET Valor = '1' WHERE NroModulo = 9 AND NroOpcao = 26")
            Fecha()
            Abre()
            Assert.False(f.Toolbar_Button99.Available)
        Finally
            calc.Dispose()
            Environment.SetEnvironmentVariable("PATH", path)
            Cnx.Execute("UPDATE SIS_OPCAO_MODULO SET Valor = '0' WHERE NroModulo = 9 AND NroOpcao = 26")
        End Try
    End Sub

    <Fact>
    Public Sub InatividadeBloqueiaEDesbloqueia()
        Abre()
        Dim t = AbreTela()
        Dim bloq = Trilha("Módulo bloqueado por limite do tempo de inatividade"), desbloq = Trilha("Módulo desbloqueado")
        ' A limit of 1 together with the idle times of 50 and 61 seconds places the threshold
        ' between them.
        I_TempoMaxInatividade = 1
        Entra = False
        Ocioso(50)
        Assert.False(Espera(Function() f.stBar.Panels(3).Text = "BLOQUEADO", 1.5))
        Ocioso(61)
        Assert.True(Espera(Function() f.stBar.Panels(3).Text = "BLOQUEADO"))
        ' While locked, the open screen and Sair are disabled, and one audit row is written.
        Assert.False(t.Enabled Or f.mnuArqOpc_006.Enabled)
        Assert.Equal(bloq + 1, Trilha("Módulo bloqueado por limite do tempo de inatividade"))
        ' Fresh input and a good sign-in unlock the window without the test clicking anything,
        ' writing one "Módulo desbloqueado" row.
        Ocioso(0)
        Entra = True
        Assert.True(Espera(Function() f.stBar.Panels(3).Text = "ATIVO"))
        Assert.True(t.Enabled And f.mnuArqOpc_006.Enabled)
        Assert.Equal(desbloq + 1, Trilha("Módulo desbloqueado"))
    End Sub

    <Fact>
    Public Sub HorarioRestritoBloqueia()
        Perfil = New CRLgnMgr80.CRPerfil With {.CR_UserID = "restrito", .CR_UserNivel = 1}
        Abre()
        Dim n = Trilha("Módulo bloqueado por entrada em horário restrito")
        I_RestricaoHorario = 1
        ' With no idle limit, only the hour restriction can lock the window.
        I_TempoMaxInatividade = 0
        Entra = False
        ' Outside the restricted hours and with no idle limit, nothing locks.
        Assert.False(Espera(Function() f.stBar.Panels(3).Text = "BLOQUEADO", 1.5))
        ' Weekday gives 1 for Sunday through 7 for Saturday, so this writes 2 for Sunday, 3 for
        ' Monday and 1 for Saturday. The range 00:00 to 23:59 covers the day.
        Cnx.Execute("INSERT INTO SIS_RESTRICAO_HORARIO (rhoCodUsuario, rhoDiaSemana, rhoHoraInicio, rhoHoraFim) VALUES ('restrito', " & (Weekday(Today) Mod 7 + 1) & ", '00:00', '23:59')")
        Try
            Assert.True(Espera(Function() f.stBar.Panels(3).Text = "BLOQUEADO"))
            Assert.Equal(n + 1, Trilha("Módulo bloqueado por entrada em horário restrito"))
        Finally
            Cnx.Execute("DELETE FROM SIS_RESTRICAO_HORARIO WHERE rhoCodUsuario = 'restrito'")
        End Try
    End Sub

    <Fact>
    Public Sub Customizacoes()
        Dim ok = IO.Path.Combine(IO.Path.GetTempPath(), "prcjud_custom.ok")
        IO.File.Delete(ok)
        ' Two customizations for module 17. The second runs a shell command that leaves a marker
        ' file.
        Cnx.Execute("INSERT INTO SIS_CUSTOMIZACAO VALUES (17, 1, 'Primeira', 'true'), (17, 2, 'Segunda', 'touch " & ok & "')")
        Try
            Abre()
            ' Menu entries take the captions in the order of the rows' second column.
            Assert.Equal({"Primeira", "Segunda"}, {f.mnuCustomOpc(0).Caption, f.mnuCustomOpc(1).Caption})
            f.mnuCustomOpc(1).PerformClick()
            Assert.True(Espera(Function() IO.File.Exists(ok)))
        Finally
            ' Deletes every customization row, not only the two added here.
            Cnx.Execute("DELETE FROM SIS_CUSTOMIZACAO")
        End Try
    End Sub
End Class
