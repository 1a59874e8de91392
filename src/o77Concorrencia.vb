' Keeps a station-access table (SIS_CTRL_ACESSO) that limits how many stations may be logged in at
' once. Every operation opens its own connection from BDConectStr and closes it afterwards. At
' login, rows whose hex-encoded timestamp is more than 2100 seconds old are removed first. The
' remaining rows are then counted against NroEstacoes, and the station's stamp is written or
' refreshed. Timestamps are stored as fourteen hex characters built by SetTimeStamp and read back
' by fDelta, so the two must keep the same field order and widths.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VBLibrary

Friend Class o77Concorrencia

    ''' <summary>
    ''' sFechaConexao sets this to Nothing, so sAbreConexao recreates it on each call.
    ''' </summary>
    Private oCon As New ConnectionClass
	Private mConectStr As String = ""
	
	
	
	
	Property BDConectStr() As String
		Get
			BDConectStr = mConectStr
		End Get
		Set(ByVal Value As String)
			mConectStr = Value
		End Set
    End Property

    Property NroEstacoes() As System.Int16
        Get
            NroEstacoes = mNroEstacoes
        End Get
        Set(ByVal Value As Short)
            mNroEstacoes = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the maximum number of logged stations. If it is never set it stays 0, so a login
    ''' against an empty table already raises 304.
    ''' </summary>
    Private mNroEstacoes As System.Int16

    Private Sub sAbreConexao()
        If oCon Is Nothing Then
            oCon = New ConnectionClass
        End If
        With oCon
            ' A CommandTimeout of 0 makes ADO wait without any time limit.
            .CommandTimeout = 0
            .ConnectionString = mConectStr
            .CursorLocation = CursorLocationEnum.adUseClient
            .Open()
        End With
    End Sub

    ''' <summary>
    ''' Errors are ignored here, so closing a connection that is not open does no harm.
    ''' </summary>
    Private Sub sFechaConexao()
        On Error Resume Next
        oCon.Close()
        oCon = Nothing
    End Sub

    Public Sub LogInEstacao(ByVal pNroEstacao As Short)

        sGarbage()

        ' The count runs after the purge and before this station's row is written. A station that
        ' is already logged in therefore counts toward the limit.
        If fContaLogados() = mNroEstacoes Then
            Err.Raise(304, "Login", "HUMANUS")
        End If
        SetTimeStamp(pNroEstacao)

    End Sub

    ''' <summary>
    ''' Removes the station's row, which frees its slot immediately.
    ''' </summary>
    Public Sub LogOutEstacao(ByVal pNroEstacao As Short)
        sAbreConexao()
        oCon.Execute("DELETE FROM SIS_CTRL_ACESSO WHERE NroEstacao=" & CStr(pNroEstacao))
        sFechaConexao()
    End Sub

    ''' <summary>
    ''' Builds the stamp in the order day, month, year, hour, minute, second, with each part in hex
    ''' padded to an even length. For example, day 5, hour 14 and minute 30 become "05", "0E" and
    ''' "1E".
    ''' </summary>
    Public Sub SetTimeStamp(ByVal pNroEstacao As Short)
        Dim Aux(0 To 6) As Short
        Dim i As Short
        Dim Temp As String = ""

        Aux(0) = Day(Now)
        Aux(1) = Month(Now)
        Aux(2) = Year(Now)
        Aux(3) = Hour(Now)
        Aux(4) = Minute(Now)
        Aux(5) = Second(Now)
        i = 0
        Do
            Temp = Temp & fConvHex(Aux(i))
            i = i + 1
        Loop While i <= 5
        sGravaTimeStamp(pNroEstacao, Temp)

    End Sub

    ''' <summary>
    ''' Counts every row in the table, expired or not, so it relies on sGarbage having run first.
    ''' </summary>
    Private Function fContaLogados() As Short
        Dim Sql As String = "SELECT count(*) as C FROM SIS_CTRL_ACESSO"
        Dim Dset As Recordset

        sAbreConexao()

        Dset = oCon.Execute(Sql, , 0)
        If Dset.EOF = False Then
            fContaLogados = CShort(Dset.Fields("c").Value)
        Else
            fContaLogados = 0
        End If

        sFechaConexao()
    End Function

    ''' <summary>
    ''' Values below 16 get a leading "0". Larger values are built by repeated division by 16 and
    ''' then padded to an even length; for example, 200 gives remainder 8 and quotient 12, which
    ''' yields "C8".
    ''' </summary>
    Private Function fConvHex(ByVal Dec As Short) As String
        Dim Hex As String = ""
        Dim Quoc As Short
        Dim Resto As Short
        If Dec < 16 Then
            Hex = "0" & fDecHex(Dec)
            fConvHex = Hex
        Else
            Hex = ""
            Quoc = Dec
            Do While Quoc > 15
                Resto = Quoc Mod 16
                Hex = fDecHex(Resto) & Hex
                Quoc = Quoc \ 16
            Loop
            Hex = fDecHex(Quoc) & Hex
            If VB6Methods.Len6(Hex) Mod 2 <> 0 Then Hex = "0" & Hex
            fConvHex = Hex
        End If
    End Function

    ''' <summary>
    ''' Reverses the string and weights each digit as 1, 16, 256 and 4096 from the right, which
    ''' covers up to four digits. For example, "1E" is reversed to "E1", giving 14*1 + 1*16 = 30.
    ''' </summary>
    Private Function fConvDec(ByVal Hex As String) As Short
        Dim Invertida As String = ""
        Dim digito As String = ""
        Dim cont As Short = 0
        Dim max As Short = VB6Methods.Len6(Hex)
        Dim Aux As Short
        Dim Pesos(0 To 5) As Short
        Pesos(0) = 0
        Pesos(1) = 1
        Pesos(2) = 16
        Pesos(3) = 256
        Pesos(4) = 4096
        For cont = 1 To max
            Invertida = Mid(Hex, cont, 1) & Invertida
        Next cont
        For cont = 1 To max
            digito = Mid(Invertida, cont, 1)
            Aux = fHexDec(digito)
            fConvDec = fConvDec + (Aux * Pesos(cont))
        Next cont
    End Function

    ''' <summary>
    ''' Digits 0 to 15 map to "0" through "F"; any other value gives "*".
    ''' </summary>
    Private Function fDecHex(ByVal Digito As Short) As String
        fDecHex = ""
        Select Case Digito
            Case 0 To 9
                fDecHex = CStr(Digito)
            Case 10
                fDecHex = "A"
            Case 11
                fDecHex = "B"
            Case 12
                fDecHex = "C"
            Case 13
                fDecHex = "D"
            Case 14
                fDecHex = "E"
            Case 15
                fDecHex = "F"
            Case Else
                fDecHex = "*"
        End Select
    End Function

    ''' <summary>
    ''' Matches case-insensitively; any non-hex character gives -1.
    ''' </summary>
    Private Function fHexDec(ByVal Hex As String) As Short
        Select Case UCase(Hex)
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                fHexDec = CShort(Hex)
            Case "A"
                fHexDec = 10
            Case "B"
                fHexDec = 11
            Case "C"
                fHexDec = 12
            Case "D"
                fHexDec = 13
            Case "E"
                fHexDec = 14
            Case "F"
                fHexDec = 15
            Case Else
                fHexDec = -1
        End Select
    End Function

    Private Sub sGravaTimeStamp(ByVal NroEstacao As Short, ByVal TimeStamp As String)
        Dim Sql As String = "SELECT * FROM SIS_CTRL_ACESSO"

        sAbreConexao()

        Sql = Sql & " WHERE NroEstacao=" & CStr(NroEstacao)
        ' A station with no row gets an INSERT of its number, its stamp and 0, in the table's
        ' column order. Otherwise only the Controle column of its existing row is updated.
        If oCon.Execute(Sql, , 0).EOF = True Then
            Sql = "INSERT INTO SIS_CTRL_ACESSO VALUES("
            Sql = Sql & CStr(NroEstacao) & ",'" & TimeStamp & "',0)"
        Else
            Sql = "UPDATE SIS_CTRL_ACESSO SET Controle='" & TimeStamp
            Sql = Sql & "' WHERE NroEstacao=" & CStr(NroEstacao)
        End If
        oCon.Execute(Sql)

        sFechaConexao()
    End Sub

    ''' <summary>
    ''' Marks every expired row with StatusConexao=1 while reading, then deletes all marked rows in
    ''' a single statement after the loop.
    ''' </summary>
    Private Sub sGarbage()
        Dim Sql As String = "SELECT * FROM SIS_CTRL_ACESSO"
        Dim Dset As Recordset
        Dim Controle As String = ""
        Dim NroEstacao As Short

        sAbreConexao()

        Sql = Sql & " ORDER BY NroEstacao ASC"
        Dset = oCon.Execute(Sql, , 0)
        Do While Dset.EOF = False
            NroEstacao = CShort(Dset.Fields("NroEstacao").Value)
            Controle = CStr(Dset.Fields("Controle").Value)
            ' A row with an empty Controle gives a delta of 0, so it never expires here.
            If fDelta(Controle) > 2100 Then 'Expirou (> 35 minutos)
                oCon.Execute("UPDATE SIS_CTRL_ACESSO SET StatusConexao=1 WHERE NroEstacao=" & NroEstacao)
            End If
            Dset.MoveNext()
            VB6Methods.DoEvents6()
        Loop

        oCon.Execute("DELETE FROM SIS_CTRL_ACESSO WHERE StatusConexao=1")
        Dset = Nothing

        sFechaConexao()

    End Sub

    ''' <summary>
    ''' Returns the number of seconds between the stored stamp and now. For example, a stamp 36
    ''' minutes old gives 2160, which sGarbage treats as expired.
    ''' </summary>
    Private Function fDelta(ByVal TimeStamp As String) As Integer
        Dim sA As Short = 0
        Dim sM As Short = 0
        Dim sD As Short = 0
        Dim sH As Short = 0
        Dim sMin As Short = 0
        Dim sS As Short
        Dim [aS] As String = ""
        Dim aM As String = ""
        Dim aD As String = ""
        Dim aH As String = ""
        Dim aMin As String = ""
        Dim aSeg As String = ""
        Dim StampAtual As String = ""
        Dim StampPassado As Date

        If TimeStamp = "" Then
            fDelta = 0
            Exit Function
        Else
            ' The slices follow SetTimeStamp's layout: characters 1-2 are the day, 3-4 the month,
            ' 5-8 the year, then two each for hour, minute and second.
            [aS] = Mid(TimeStamp, 1, 2)
            aM = Mid(TimeStamp, 3, 2)
            aD = Mid(TimeStamp, 5, 4)
            aH = Mid(TimeStamp, 9, 2)
            aMin = Mid(TimeStamp, 11, 2)
            aSeg = Mid(TimeStamp, 13, 2)

            sA = fConvDec([aS])
            sM = fConvDec(aM)
            sD = fConvDec(aD)
            sH = fConvDec(aH)
            sMin = fConvDec(aMin)
            sS = fConvDec(aSeg)

            ' The decoded parts are joined as day/month/year h:m:s and formatted into a Date,
            ' which is then compared with the current time formatted the same way.
            StampPassado = VB6Methods.Format6(CStr(sA) & "/" & CStr(sM) & "/" & CStr(sD) & " " & CStr(sH) & ":" & CStr(sMin) & ":" & CStr(sS), "dd/mm/yyyy hh:mm:ss", 0, 0)

            StampAtual = VB6Methods.Format6(Now, "dd/mm/yyyy hh:mm:ss", 0, 0)
            fDelta = VB6VariantMethods.DateDiff6("s", StampPassado, StampAtual, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        End If

    End Function

End Class
