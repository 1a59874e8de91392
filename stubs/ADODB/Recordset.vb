' Stands in for the ADO (ADODB) Recordset, Fields and Field: a forward list read in full.
Imports MySqlConnector

Namespace ADODB
    Public Class Recordset
        Private ReadOnly mRows As New List(Of Object())
        Private mPos As Integer
        Private mFields As Fields
        Private mAberto As Boolean

        Public Sub New()
            mFields = New Fields(Me, New String() {})
        End Sub

        Friend Sub New(ByVal rd As MySqlDataReader)
            Dim names(rd.FieldCount - 1) As String
            For i = 0 To rd.FieldCount - 1
                names(i) = rd.GetName(i)
            Next
            mFields = New Fields(Me, names)
            Do While rd.Read()
                Dim row(rd.FieldCount - 1) As Object
                For i = 0 To rd.FieldCount - 1
                    row(i) = ToAdo(rd.GetValue(i))
                Next
                mRows.Add(row)
            Loop
            mAberto = True
        End Sub

        Private Shared Function ToAdo(ByVal v As Object) As Object
            If TypeOf v Is MySqlDateTime Then
                Dim d = DirectCast(v, MySqlDateTime)
                Return If(d.IsValidDateTime, CObj(d.GetDateTime()), DBNull.Value)
            End If
            Return v
        End Function

        Public ReadOnly Property EOF As Boolean
            Get
                FechadoErro()
                Return mPos >= mRows.Count
            End Get
        End Property

        Public Sub MoveNext()
            ' At EOF this stub does nothing, whereas ADO's MoveNext raises error 3021.
            If mPos < mRows.Count Then mPos += 1
        End Sub

        ' As in ADO, a closed recordset can't be closed again or read.
        Public Sub Close()
            FechadoErro()
            mAberto = False
            mRows.Clear()
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(mAberto, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Private Sub FechadoErro()
            If Not mAberto Then Err.Raise(3704, "ADODB.Recordset", "Operation is not allowed when the object is closed.")
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return mFields
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return mFields(Index)
            End Get
        End Property

        Friend Function ValueAt(ByVal i As Integer) As Object
            If EOF Then Err.Raise(3021, "ADODB.Recordset", "Either BOF or EOF is True.")
            Return mRows(mPos)(i)
        End Function
    End Class

    Public Class Fields
        Private ReadOnly mOwner As Recordset
        Private ReadOnly mNames As String()
        Private ReadOnly mIndex As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal owner As Recordset, ByVal names As String())
            mOwner = owner
            mNames = names
            For i = 0 To names.Length - 1
                If Not mIndex.ContainsKey(names(i)) Then mIndex.Add(names(i), i)
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mNames.Length
            End Get
        End Property

        ' A name (any case) or a 0-based position.
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Dim i As Integer
                If TypeOf Index Is String Then
                    If Not mIndex.TryGetValue(CStr(Index), i) Then Err.Raise(3265, "ADODB.Fields", "Item cannot be found in the collection: " & CStr(Index))
                Else
                    i = CInt(Index)
                End If
                ' An out-of-range position fails here with the array's IndexOutOfRangeException,
                ' not with ADO's error 3265.
                Return New Field(mOwner, i, mNames(i))
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly mOwner As Recordset
        Private ReadOnly mI As Integer

        Friend Sub New(ByVal owner As Recordset, ByVal i As Integer, ByVal name As String)
            mOwner = owner
            mI = i
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String

        Public ReadOnly Property Value As Object
            Get
                Return mOwner.ValueAt(mI)
            End Get
        End Property
    End Class
End Namespace
