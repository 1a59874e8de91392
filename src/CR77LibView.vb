Imports System.Windows.Forms

''' <summary>
''' The main window (FMDI) and the window helpers of the module.
''' </summary>
Public Module CR77LibView

    ''' <summary>The MDI form, late-bound.</summary>
    Public FMDI As Object
    Public FMDINroTela As Short

    Private mFundo As String

    Public Sub CR_s76SetMDI(ByVal pForm As Object)
        FMDI = pForm
    End Sub

    Public Sub CR_s76CenterForm(ByVal pForm As Form)
        Dim r As System.Drawing.Rectangle = Screen.FromControl(pForm).WorkingArea
        pForm.Location = New System.Drawing.Point(r.Left + (r.Width - pForm.Width) \ 2, r.Top + (r.Height - pForm.Height) \ 2)
    End Sub

    ''' <summary>The main window's background: the image Fundo&lt;CustomID&gt;.jpg of the program folder, when there is one.</summary>
    Public Sub CR_s76SetaImgFundo(ByVal pCustomID As String)
        Dim arq As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Fundo" & pCustomID & ".jpg")
        If arq = mFundo OrElse Not System.IO.File.Exists(arq) Then Exit Sub
        mFundo = arq
        FMDI.BackgroundImage = System.Drawing.Image.FromFile(arq)
    End Sub

    ''' <summary>Asks whether to close the module; True cancels the closing.</summary>
    Public Function CR_f76ConfirmaEncerramento() As Boolean
        Return CR_fMensagem("Deseja encerrar o módulo?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Encerramento") <> MsgBoxResult.Yes
    End Function

    ''' <summary>True when a window of another program has pTitulo in its title (under X11 too, where processes tell no titles).</summary>
    Public Function CR_f76Executando(ByVal pTitulo As String) As Boolean
        For Each p As Process In Process.GetProcesses()
            Try
                If InStr(p.MainWindowTitle, pTitulo, CompareMethod.Text) > 0 Then Return True
            Catch ex As Exception
            End Try
        Next
        Try
            Dim d As IntPtr = XOpenDisplay(IntPtr.Zero)
            If d = IntPtr.Zero Then Return False
            CR_f76Executando = fJanelaX11(d, XDefaultRootWindow(d), pTitulo)
            XCloseDisplay(d)
        Catch ex As Exception
        End Try
    End Function

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal pNome As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal pDisplay As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal pDisplay As IntPtr, ByVal pJanela As IntPtr, ByRef pRaiz As IntPtr, ByRef pPai As IntPtr, ByRef pFilhos As IntPtr, ByRef pQtd As Integer) As Integer
    Private Declare Function XFetchName Lib "libX11.so.6" (ByVal pDisplay As IntPtr, ByVal pJanela As IntPtr, ByRef pNome As IntPtr) As Integer
    Private Declare Function XFree Lib "libX11.so.6" (ByVal p As IntPtr) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal pDisplay As IntPtr) As Integer

    ' True when window w or one below it has pTitulo in its name.
    Private Function fJanelaX11(ByVal d As IntPtr, ByVal w As IntPtr, ByVal pTitulo As String) As Boolean
        Dim raiz, pai, filhos, nome As IntPtr, n As Integer
        If XFetchName(d, w, nome) <> 0 AndAlso nome <> IntPtr.Zero Then
            Dim s As String = Runtime.InteropServices.Marshal.PtrToStringAnsi(nome)
            XFree(nome)
            If InStr(s, pTitulo, CompareMethod.Text) > 0 Then Return True
        End If
        If XQueryTree(d, w, raiz, pai, filhos, n) = 0 Then Return False
        For i = 0 To n - 1
            If fJanelaX11(d, Runtime.InteropServices.Marshal.ReadIntPtr(filhos, i * IntPtr.Size), pTitulo) Then fJanelaX11 = True : Exit For
        Next
        If filhos <> IntPtr.Zero Then XFree(filhos)
    End Function

    ''' <summary>Enter in a one-line box moves to the next field, as Tab does.</summary>
    Public Sub J_ConfiguraTeclasDeAtalho(ByVal pForm As Form)
        pForm.KeyPreview = True
        AddHandler pForm.KeyDown, AddressOf TeclaEnter
    End Sub

    Private Sub TeclaEnter(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim f As Form = CType(sender, Form)
        If e.KeyCode = Keys.Enter AndAlso TypeOf f.ActiveControl Is TextBoxBase AndAlso Not CType(f.ActiveControl, TextBoxBase).Multiline Then
            f.SelectNextControl(f.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    ''' <summary>"Grava a tela": starts the screen recorder (GravaTela.exe on the path).</summary>
    Public Sub sAbreGravador()
        On Error GoTo L_ERRO
        Shell("GravaTela.exe", AppWinStyle.NormalFocus)
        Exit Sub
L_ERRO:
        J_sExibeMsg(Err, "Grava Tela")
    End Sub

End Module
