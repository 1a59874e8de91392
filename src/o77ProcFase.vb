''' <summary>
''' Keeps one record's values as plain data: private fields, each read and written through its own
''' property that returns or stores the value unchanged, with no checks, conversion or side effects.
''' The constructor gives every String field the empty string, so a new instance never returns
''' Nothing from a string getter, and the one Short code starts at 0. No call order is needed, and
''' the last value set wins.
''' </summary>
Friend Class o77ProcFase
    Const ctObj As String = "o77ProcFase:"

    Private mNumero As String
    Private mTipoFase As Short
    Private mDataAudiencia As String
    Private mObservacao1 As String
    Private mObservacao2 As String
    Private mObservacao3 As String
    Private mObservacao4 As String
    Private mObservacao5 As String
    Private mObservacao6 As String
    Private mDataFase As String

    ''' <summary>
    ''' Runs before any property can be used; leaving a field out of this list would make its getter
    ''' return Nothing instead of "".
    ''' </summary>
    Public Sub New()
        mNumero = ""
        mDataAudiencia = ""
        mObservacao1 = ""
        mObservacao2 = ""
        mObservacao3 = ""
        mObservacao4 = ""
        mObservacao5 = ""
        mObservacao6 = ""
        mDataFase = ""
    End Sub

    ''' <summary>
    ''' Stored as free text, so nothing here checks that the value is a real date or follows a fixed
    ''' format.
    ''' </summary>
    Public Property DataFase() As String
        Get
            DataFase = mDataFase
        End Get
        Set(ByVal Value As String)
            mDataFase = Value
        End Set
    End Property

    Public Property Numero() As String
        Get
            Numero = mNumero
        End Get
        Set(ByVal Value As String)
            mNumero = Value
        End Set
    End Property
    ''' <summary>
    ''' A Short holds -32768 to 32767; a caller converting a larger number such as 40000 gets an
    ''' OverflowException before the setter runs.
    ''' </summary>
    Public Property TipoFase() As Short
        Get
            TipoFase = mTipoFase
        End Get
        Set(ByVal Value As Short)
            mTipoFase = Value
        End Set
    End Property
    ''' <summary>
    ''' The six Observacao fields are separate members, not an array, so code that fills them must
    ''' name each one.
    ''' </summary>
    Public Property Observacao1() As String
        Get
            Observacao1 = mObservacao1
        End Get
        Set(ByVal Value As String)
            mObservacao1 = Value
        End Set
    End Property
    Public Property Observacao2() As String
        Get
            Observacao2 = mObservacao2
        End Get
        Set(ByVal Value As String)
            mObservacao2 = Value
        End Set
    End Property
    Public Property Observacao3() As String
        Get
            Observacao3 = mObservacao3
        End Get
        Set(ByVal Value As String)
            mObservacao3 = Value
        End Set
    End Property
    Public Property Observacao4() As String
        Get
            Observacao4 = mObservacao4
        End Get
        Set(ByVal Value As String)
            mObservacao4 = Value
        End Set
    End Property
    Public Property Observacao5() As String
        Get
            Observacao5 = mObservacao5
        End Get
        Set(ByVal Value As String)
            mObservacao5 = Value
        End Set
    End Property
    Public Property Observacao6() As String
        Get
            Observacao6 = mObservacao6
        End Get
        Set(ByVal Value As String)
            mObservacao6 = Value
        End Set
    End Property
End Class
