' Stands in for the progress window of CRLib80 (CR77Lib.oProgresso): a small modeless window with a
' text and a bar, shown by CR_SetProgresso and closed by CR_Termina.
Imports System.Windows.Forms

Namespace CRLib80
    Public Class CRProgresso
        Private mJanela As Form
        Private mTexto As Label
        Private mBarra As ProgressBar
        Public Property CR_Titulo As String = "Processando"

        Public Sub CR_SetProgresso(ByVal sTexto As String, ByVal nPercentual As Integer)
            If mJanela Is Nothing OrElse mJanela.IsDisposed Then
                mJanela = New Form With {.Text = CR_Titulo, .FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Drawing.Size(320, 70), .ControlBox = False, .ShowInTaskbar = False}
                mTexto = New Label With {.Location = New Drawing.Point(10, 8), .Size = New Drawing.Size(300, 20)}
                mBarra = New ProgressBar With {.Location = New Drawing.Point(10, 35), .Size = New Drawing.Size(300, 22)}
                mJanela.Controls.AddRange(New Control() {mTexto, mBarra})
                mJanela.Show()
            End If
            If sTexto <> "" Then mTexto.Text = sTexto
            mBarra.Value = Math.Max(0, Math.Min(100, nPercentual))
            Application.DoEvents()
        End Sub

        Public Sub CR_Termina()
            If mJanela IsNot Nothing Then mJanela.Close()
            mJanela = Nothing
        End Sub
    End Class
End Namespace
