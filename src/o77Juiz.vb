''' <summary>
''' Holds one record with a Short Codigo, a Nome, an Observacao and a Short CodigoVara, as plain
''' get/set properties with no checks.
''' </summary>
Friend Class o77Juiz
    Const ctObj As String = "o77Juiz"

    Private mCodigo As Short
    Private mNome As String
    Private mObservacao As String
    Private mCodigoVara As Short

    ''' <summary>
    ''' Nome and Observacao start as empty text. Codigo and CodigoVara stay 0 until set, so an unset
    ''' code reads as 0.
    ''' </summary>
    Public Sub New()
        mNome = ""
        mObservacao = ""
    End Sub

    Public Property Codigo() As Short
        Get
            Codigo = mCodigo
        End Get
        Set(ByVal Value As Short)
            mCodigo = Value
        End Set
    End Property
    Public Property Nome() As String
        Get
            Nome = mNome
        End Get
        Set(ByVal Value As String)
            mNome = Value
        End Set
    End Property
    Public Property Observacao() As String
        Get
            Observacao = mObservacao
        End Get
        Set(ByVal Value As String)
            mObservacao = Value
        End Set
    End Property
    Public Property CodigoVara() As Short
        Get
            CodigoVara = mCodigoVara
        End Get
        Set(ByVal Value As Short)
            mCodigoVara = Value
        End Set
    End Property
End Class
