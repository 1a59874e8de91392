' Stands in for the ADO (ADODB) Command, Parameters and Parameter: ? marks take the values in order.
Namespace ADODB
    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public Property CommandTimeout As Integer = 30
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = DataTypeEnum.adVarChar, Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            ' Name, Direction and Size are ignored here; ADO keeps them on the Parameter it
            ' returns.
            Return New Parameter With {.Type = Type, .Value = Value}
        End Function

        ''' <summary>
        ''' The Parameters and Options arguments are ignored here, whereas ADO's Execute uses them.
        ''' </summary>
        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Parameters As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            If ActiveConnection Is Nothing Then Err.Raise(3709, "ADODB.Command", "No connection.")
            Return ActiveConnection.Run(CommandText, Me.Parameters.Select(Function(p) p.Valor()), RecordsAffected, CommandTimeout)
        End Function
    End Class

    Public Class Parameters
        Inherits List(Of Parameter)

        Public Sub Append(ByVal Item As Parameter)
            Add(Item)
        End Sub
    End Class

    Public Class Parameter
        Public Property Type As DataTypeEnum
        Public Property Value As Object

        ' The value as its declared type, as ADO hands it to the server.
        Friend Function Valor() As Object
            If Value Is Nothing OrElse IsDBNull(Value) Then Return DBNull.Value
            Select Case Type
                Case DataTypeEnum.adInteger : Return CInt(Value)
                Case DataTypeEnum.adDate : Return CDate(Value)
                Case Else : Return Value
            End Select
        End Function
    End Class
End Namespace
