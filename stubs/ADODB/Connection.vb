' Stands in for the ADO (ADODB) Connection, over MySqlConnector (MariaDB).
Imports MySqlConnector

Namespace ADODB
    Public Class Connection
        Private mCnx As MySqlConnection

        Public Property ConnectionString As String = ""
        Public Property CommandTimeout As Integer = 30
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer

        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            ' TINYINT(1) stays a number; zero dates are read as MySqlDateTime and become Null.
            Dim b As New MySqlConnectionStringBuilder(Me.ConnectionString) With {.TreatTinyAsBoolean = False, .AllowZeroDateTime = True, .ConvertZeroDateTime = False}
            If UserID <> "" Then b.UserID = UserID
            If Password <> "" Then b.Password = Password
            mCnx = New MySqlConnection(b.ConnectionString)
            mCnx.Open()
        End Sub

        Public Sub Close()
            If mCnx IsNot Nothing Then mCnx.Close()
            mCnx = Nothing
        End Sub

        Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            Return Run(CommandText, Nothing, RecordsAffected, CommandTimeout)
        End Function

        ' Runs one statement (? = positional values) and reads every row at once, so the caller
        ' may run other statements on this connection while it walks the rows.
        Friend Function Run(ByVal sql As String, ByVal values As IEnumerable(Of Object), ByRef affected As Object, ByVal timeout As Integer) As Recordset
            If mCnx Is Nothing Then Err.Raise(3709, "ADODB.Connection", "The connection is not open.")
            Using cmd As New MySqlCommand(sql, mCnx)
                cmd.CommandTimeout = timeout
                If values IsNot Nothing Then
                    For Each v In values
                        cmd.Parameters.Add(New MySqlParameter With {.Value = If(v, DBNull.Value)})
                    Next
                End If
                Using rd = cmd.ExecuteReader()
                    Dim rs As New Recordset(rd)
                    affected = rd.RecordsAffected
                    Return rs
                End Using
            End Using
        End Function
    End Class

    Public Class ConnectionClass
        Inherits Connection
    End Class
End Namespace
