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

    ''' <summary>True when a window of another program has pTitulo in its title.</summary>
    Public Function CR_f76Executando(ByVal pTitulo As String) As Boolean
        For Each p As Process In Process.GetProcesses()
            Try
                If InStr(p.MainWindowTitle, pTitulo, CompareMethod.Text) > 0 Then Return True
            Catch ex As Exception
            End Try
        Next
        Return False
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

    ''' <summary>"Grava a tela": saves a picture of the active window in the temporary folder.</summary>
    Public Sub sAbreGravador()
        Dim frm As Form = If(CType(FMDI, Form).ActiveMdiChild, CType(FMDI, Form))
        Dim arq As String = System.IO.Path.Combine(HSIS.DiretorioTemp, "Tela_" & Format(Now, "yyyyMMdd_HHmmss") & ".png")
        Using bmp As New System.Drawing.Bitmap(frm.Width, frm.Height)
            frm.DrawToBitmap(bmp, New System.Drawing.Rectangle(0, 0, frm.Width, frm.Height))
            bmp.Save(arq, System.Drawing.Imaging.ImageFormat.Png)
        End Using
        CR_fMensagem("Tela gravada em " & arq, MsgBoxStyle.Information, "Grava Tela")
    End Sub

End Module
