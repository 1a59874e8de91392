' Stands in for the VB6 global functions (Load, Unload, Format, IsDate, MsgBox, App, Forms, file and date functions).
Imports System.Globalization
Imports System.Linq
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Windows.Forms

Namespace VBLibrary
    ''' <summary>
    ''' Imitates VB6 runtime functions over .NET. App reports paths and a cached previous-instance
    ''' check. The modules map MsgBox, Format, IsDate, date arithmetic and numbered text files,
    ''' which stay open in a shared dictionary until FileClose6.
    ''' </summary>
    Public Class VB6App
        Private mPrev As Boolean?
        Public Property HelpFile As String = ""
        Public Property Title As String = EXEName

        Public ReadOnly Property Path As String
            Get
                Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
            End Get
        End Property

        Public ReadOnly Property EXEName As String
            Get
                Dim a = Reflection.Assembly.GetEntryAssembly()
                Return If(a Is Nothing, "", a.GetName().Name)
            End Get
        End Property

        ' True when another process runs the same program file.
        Public ReadOnly Property PrevInstance As Boolean
            Get
                If mPrev.HasValue Then Return mPrev.Value
                Dim cur = Process.GetCurrentProcess()
                Dim exe = Reflection.Assembly.GetEntryAssembly()?.Location
                If Directory.Exists("/proc") AndAlso exe IsNot Nothing Then
                    mPrev = Directory.GetDirectories("/proc").Any(Function(d) IO.Path.GetFileName(d) <> cur.Id.ToString() AndAlso ReadCmd(d).Contains(exe))
                Else
                    mPrev = Process.GetProcessesByName(cur.ProcessName).Length > 1
                End If
                Return mPrev.Value
            End Get
        End Property

        Private Shared Function ReadCmd(dir As String) As String
            Try
                Return File.ReadAllText(IO.Path.Combine(dir, "cmdline"))
            Catch ex As Exception
                Return ""
            End Try
        End Function
    End Class

    Public Module VB6Methods
        Private ReadOnly mApp As New VB6App

        Public ReadOnly Property App6 As VB6App
            Get
                Return mApp
            End Get
        End Property

        Public ReadOnly Property Forms6 As List(Of VB6Form)
            Get
                Return New List(Of VB6Form)(VB6Form.LoadedForms)
            End Get
        End Property

        Public Sub Load6(ByVal form As Object)
            DirectCast(form, VB6Form).Load6()
        End Sub

        Public Sub Unload6(ByVal form As Object)
            If TypeOf form Is VB6Form Then
                DirectCast(form, VB6Form).Unload6()
            ElseIf TypeOf form Is Form Then
                DirectCast(form, Form).Close()
            End If
        End Sub

        Public Function DoEvents6() As Integer
            Application.DoEvents()
            Return VB6Form.LoadedForms.Count
        End Function

        ' Set by tests only: answers the message boxes instead of the user (prompt, buttons, title).
        Public Property MsgBoxResponde As Func(Of String, MsgBoxStyle, String, MsgBoxResult)

        Public Function MsgBox6(ByVal Prompt As Object, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As Object = Nothing) As MsgBoxResult
            Dim t = If(Title Is Nothing, mApp.Title, CStr(Title))
            If MsgBoxResponde IsNot Nothing Then Return MsgBoxResponde(CStr(Prompt), Buttons, t)
            Dim b = CInt(Buttons)
            Return CType(MessageBox.Show(CStr(Prompt), t, CType(b And 7, MessageBoxButtons), CType(b And &H70, MessageBoxIcon), CType(b And &H300, MessageBoxDefaultButton)), MsgBoxResult)
        End Function

        Friend Function ToDate(ByVal value As Object, ByRef d As Date) As Boolean
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
            If TypeOf value Is Date Then
                d = CDate(value)
                Return True
            End If
            If TypeOf value Is String Then Return Date.TryParse(CStr(value), CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d)
            Return False
        End Function

        Friend Function ToDecimal(ByVal value As Object, ByRef n As Decimal) As Boolean
            If value Is Nothing OrElse TypeOf value Is DBNull OrElse TypeOf value Is Date Then Return False
            If TypeOf value Is String Then Return Decimal.TryParse(Trim(CStr(value)), NumberStyles.Any, CultureInfo.CurrentCulture, n)
            Try
                n = Convert.ToDecimal(value)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function IsDate6(ByVal Expression As Object) As Boolean
            Dim d As Date
            Return ToDate(Expression, d)
        End Function

        Public Function IsNumeric6(ByVal Expression As Object) As Boolean
            If TypeOf Expression Is Boolean Then Return True
            Dim x As Double
            If TypeOf Expression Is String Then Return Double.TryParse(Trim(CStr(Expression)), NumberStyles.Any, CultureInfo.CurrentCulture, x)
            Dim n As Decimal
            Return ToDecimal(Expression, n)
        End Function

        Public Function CDbl6(ByVal Expression As Object) As Double
            Return CDbl(Expression)
        End Function

        ' Strings give their length, structures their byte size.
        Public Function Len6(ByVal Expression As Object) As Integer
            If Expression Is Nothing OrElse TypeOf Expression Is DBNull Then Return 0
            Dim t = Expression.GetType()
            If t.IsValueType AndAlso Not t.IsPrimitive AndAlso Not t.IsEnum AndAlso t IsNot GetType(Decimal) AndAlso t IsNot GetType(Date) Then Return Marshal.SizeOf(Expression)
            Return CStr(Expression).Length
        End Function

        ' VB6 Format: date styles use d/m/y/h/n/s (m after an hour or before seconds is minutes); numeric styles go through Decimal.
        Public Function Format6(ByVal Expression As Object, Optional ByVal Style As String = "", Optional ByVal DayOfWeek As Integer = 0, Optional ByVal WeekOfYear As Integer = 0) As String
            If Expression Is Nothing OrElse TypeOf Expression Is DBNull Then Return ""
            If Style = "" Then Return CStr(Expression)
            If Style.Contains("@") Then Return TextStyle(CStr(Expression), Style)
            ' Named formats such as "Currency", "Fixed" or "Short Date" aren't recognised, unlike
            ' in VB6: each holds a date letter, so it takes the date path below, and DayOfWeek and
            ' WeekOfYear are ignored.
            If Style.IndexOfAny("dmyhnsDMYHNS".ToCharArray()) >= 0 Then
                Dim d As Date
                If Not ToDate(Expression, d) Then
                    Dim n0 As Decimal
                    If Not ToDecimal(Expression, n0) Then Return CStr(Expression)
                    d = Date.FromOADate(CDbl(n0))
                End If
                Return d.ToString(DateStyle(Style), CultureInfo.CurrentCulture)
            End If
            Dim n As Decimal
            If ToDecimal(Expression, n) Then Return n.ToString(Style, CultureInfo.CurrentCulture)
            If TypeOf Expression Is Double OrElse TypeOf Expression Is Single Then Return CDbl(Expression).ToString(Style, CultureInfo.CurrentCulture)
            Return CStr(Expression)
        End Function

        ' Each @ takes one character of the text, filled from the right; a short text leaves spaces
        ' on the left and a long one keeps its extra characters in front.
        Private Function TextStyle(ByVal s As String, ByVal style As String) As String
            Dim n = style.Length - style.Replace("@", "").Length
            s = s.PadLeft(n)
            Dim k = s.Length - n
            Dim sb As New StringBuilder(s.Substring(0, k))
            For Each c In style
                If c = "@"c Then
                    sb.Append(s(k))
                    k += 1
                Else
                    sb.Append(c)
                End If
            Next
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' AM/PM, w and q aren't understood and h always gives 24-hour H, whereas VB6 switches to
        ''' 12-hour with AM/PM and formats weekday and quarter.
        ''' </summary>
        Private Function DateStyle(ByVal s As String) As String
            Dim sb As New StringBuilder()
            Dim i = 0, lastHour = False
            Do While i < s.Length
                Dim c = Char.ToLowerInvariant(s(i))
                Dim j = i
                Do While j < s.Length AndAlso Char.ToLowerInvariant(s(j)) = c
                    j += 1
                Loop
                Dim n = j - i
                Select Case c
                    Case "d"c : sb.Append("d"c, n)
                    Case "y"c : sb.Append(If(n > 2, "yyyy", "yy"))
                    Case "h"c : sb.Append("H"c, Math.Min(n, 2)) : lastHour = True
                    Case "n"c : sb.Append("m"c, Math.Min(n, 2))
                    Case "s"c : sb.Append("s"c, Math.Min(n, 2))
                    Case "m"c
                        Dim rest = s.Substring(j).TrimStart(":"c, " "c)
                        Dim minutes = n <= 2 AndAlso (lastHour OrElse rest.StartsWith("s", StringComparison.OrdinalIgnoreCase))
                        sb.Append(If(minutes, "m"c, "M"c), n)
                        lastHour = False
                    Case "/"c, ":"c, " "c, "-"c, "."c, ","c : sb.Append(s, i, n)
                    Case Else : sb.Append("'"c).Append(s, i, n).Append("'"c)
                End Select
                If c <> "h"c AndAlso c <> ":"c AndAlso c <> "m"c Then lastHour = False
                i = j
            Loop
            Return If(sb.Length = 1, "%" & sb.ToString(), sb.ToString())
        End Function
    End Module

    Public Module VB6VariantMethods
        ''' <summary>
        ''' For h, n and s this counts whole elapsed units, whereas VB6 counts boundaries crossed,
        ''' so 10:59 to 11:01 gives 0 hours here and 1 in VB6; q, w and ww raise error 5.
        ''' </summary>
        Public Function DateDiff6(ByVal Interval As String, ByVal Date1 As Object, ByVal Date2 As Object, Optional ByVal DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday, Optional ByVal WeekOfYear As FirstWeekOfYear = FirstWeekOfYear.Jan1) As Long
            Dim d1 = CDate(Date1), d2 = CDate(Date2)
            Select Case LCase(Interval)
                Case "yyyy" : Return d2.Year - d1.Year
                Case "m" : Return (d2.Year - d1.Year) * 12L + d2.Month - d1.Month
                Case "d", "y" : Return CLng((d2.Date - d1.Date).TotalDays)
                Case "h" : Return CLng(Math.Floor((d2 - d1).TotalHours))
                Case "n" : Return CLng(Math.Floor((d2 - d1).TotalMinutes))
                Case "s" : Return CLng(Math.Floor((d2 - d1).TotalSeconds))
            End Select
            Err.Raise(5)
            Return 0
        End Function

        ''' <summary>
        ''' Here q and w raise error 5, though VB6 accepts them.
        ''' </summary>
        Public Function DateAdd6(ByVal Interval As String, ByVal Number As Double, ByVal [Date] As Object) As Date
            Dim d = CDate([Date])
            Dim n = CInt(Fix(Number))
            Select Case LCase(Interval)
                Case "yyyy" : Return d.AddYears(n)
                Case "m" : Return d.AddMonths(n)
                Case "d", "y" : Return d.AddDays(n)
                Case "ww" : Return d.AddDays(7 * n)
                Case "h" : Return d.AddHours(n)
                Case "n" : Return d.AddMinutes(n)
                Case "s" : Return d.AddSeconds(n)
            End Select
            Err.Raise(5)
            Return d
        End Function

        ''' <summary>
        ''' ChrW takes the code as a Unicode point, while VB6 Chr maps 128 to 255 through the system
        ''' ANSI code page.
        ''' </summary>
        Public Function Chr6(ByVal CharCode As Object) As String
            Return ChrW(CInt(CharCode))
        End Function
    End Module

    Public Module VB6SpecialMethods
        ' Hands a copy of the value to a ByRef parameter, so the callee can't change the original.
        Public Function ByVal6(Of T)(ByVal value As T) As T
            Return value
        End Function
    End Module

    Public Module VB6ArrayMethods
        Public Sub Erase6(Of T)(ByRef arr() As T)
            arr = Nothing
        End Sub
    End Module

    Public Module VB6FileMethods
        Private ReadOnly files As New Dictionary(Of Integer, StreamWriter)

        Public Function FreeFile6(Optional ByVal RangeNumber As Integer = 0) As Integer
            Dim n = If(RangeNumber = 1, 256, 1)
            Do While files.ContainsKey(n)
                n += 1
            Loop
            Return n
        End Function

        ''' <summary>
        ''' Only Output and Append open, and other modes raise 54, though VB6 also opens Input,
        ''' Binary and Random; Access, Share and RecordLength are ignored.
        ''' </summary>
        Public Sub FileOpen6(ByVal FileNumber As Integer, ByVal FileName As String, ByVal Mode As OpenMode, Optional ByVal Access As OpenAccess = OpenAccess.Default, Optional ByVal Share As OpenShare = OpenShare.Default, Optional ByVal RecordLength As Integer = -1)
            If files.ContainsKey(FileNumber) Then Err.Raise(55, , "File already open")
            If Mode <> OpenMode.Output AndAlso Mode <> OpenMode.Append Then Err.Raise(54, , "Bad file mode")
            files(FileNumber) = New StreamWriter(FileName, Mode = OpenMode.Append, Encoding.GetEncoding(28591))
        End Sub

        ''' <summary>
        ''' Items are joined by tabs, while VB6 moves each comma-separated item to the next
        ''' 14-column print zone.
        ''' </summary>
        Public Sub FilePrintLine6(ByVal FileNumber As Integer, ByVal ParamArray Output() As Object)
            Dim w As StreamWriter = Nothing
            If Not files.TryGetValue(FileNumber, w) Then Err.Raise(52, , "Bad file name or number")
            w.Write(String.Join(vbTab, Output.Select(Function(o) CStr(o))) & vbCrLf)
        End Sub

        Public Sub FileClose6(ByVal ParamArray FileNumbers() As Integer)
            Dim nums = If(FileNumbers.Length = 0, files.Keys.ToArray(), FileNumbers)
            For Each n In nums
                Dim w As StreamWriter = Nothing
                If files.TryGetValue(n, w) Then
                    w.Close()
                    files.Remove(n)
                End If
            Next
        End Sub
    End Module
End Namespace
