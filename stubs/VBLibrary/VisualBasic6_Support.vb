' Stands in for the Win32 idle-time calls (user32 GetLastInputInfo, kernel32 GetTickCount) and the Screen list: idle time is the program's own last keyboard or mouse input.
Imports System.Windows.Forms

Namespace VisualBasic6_Support
    Public Structure LASTINPUTINFO
        Public cbSize As Integer
        Public dwTime As Integer
    End Structure

    Public Module Win32Support
        Private mLastInput As Integer = Environment.TickCount
        Private mFilter As InputFilter

        Private Class InputFilter
            Implements IMessageFilter
            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                If (m.Msg >= &H100 AndAlso m.Msg <= &H109) OrElse (m.Msg >= &H200 AndAlso m.Msg <= &H20E) Then mLastInput = Environment.TickCount
                Return False
            End Function
        End Class

        ' Called on the UI thread by the first form.
        Friend Sub WatchInput()
            If mFilter Is Nothing Then
                mFilter = New InputFilter()
                Application.AddMessageFilter(mFilter)
            End If
        End Sub

        Public Function GetLastInputInfo(ByRef plii As LASTINPUTINFO) As Boolean
            plii.dwTime = mLastInput
            Return True
        End Function

        Public Function GetTickCount() As Integer
            Return Environment.TickCount
        End Function
    End Module

    Public Class Screen
        Public Shared ReadOnly Property AllScreens As List(Of System.Windows.Forms.Screen)
            Get
                Return New List(Of System.Windows.Forms.Screen)(System.Windows.Forms.Screen.AllScreens)
            End Get
        End Property
    End Class
End Namespace
