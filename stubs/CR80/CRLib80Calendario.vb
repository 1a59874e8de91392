' Stands in for the calendar of CRLib80 (CR77Lib.oCalend): a small modal window to pick a date.
Imports System.Windows.Forms

Namespace CRLib80
    Public Class CRCalendario
        ''' <summary>The date picked (dd/mm/yyyy), starting at sData when it is a date; "" when cancelled.</summary>
        Public Function CR_GetData(ByVal sData As String) As String
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
            If IsDate(sData) Then cal.SetDate(CDate(sData))
            Using f As New Form With {.Text = "Calendário", .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False, .ClientSize = New Drawing.Size(cal.Width, cal.Height + 32)}
                Dim rodape As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 32, .FlowDirection = FlowDirection.RightToLeft}
                Dim cancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
                rodape.Controls.AddRange(New Control() {cancela, ok})
                f.Controls.AddRange(New Control() {cal, rodape})
                f.AcceptButton = ok : f.CancelButton = cancela
                Return If(f.ShowDialog() = DialogResult.OK, Format(cal.SelectionStart, "dd/MM/yyyy"), "")
            End Using
        End Function
    End Class
End Namespace
