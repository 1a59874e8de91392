''' <summary>
''' Carries one record's values: four strings and one Double, each behind a property that stores and
''' returns the value unchanged. The constructor sets all four strings to "", so a new instance
''' yields empty text and a ValorEstimado of 0.
''' </summary>
Friend Class o77ProcPedido
    Const ctObj As String = "o77ProcPedido"

    Private mProcesso As String
    Private mcodPedido As String
    Private mValorEstimado As Double
    Private mStatus As String
    Private mObservacao As String

    Public Sub New()
        mProcesso = ""
        mcodPedido = ""
        mStatus = ""
        mObservacao = ""
    End Sub

    Public Property Processo() As String
        Get
            Processo = mProcesso
        End Get
        Set(ByVal Value As String)
            mProcesso = Value
        End Set
    End Property
    Public Property codPedido() As String
        Get
            codPedido = mcodPedido
        End Get
        Set(ByVal Value As String)
            mcodPedido = Value
        End Set
    End Property
    ''' <summary>
    ''' A Double with no checks, so negative or fractional amounts are kept exactly as assigned.
    ''' </summary>
    Public Property ValorEstimado() As Double
        Get
            ValorEstimado = mValorEstimado
        End Get
        Set(ByVal Value As Double)
            mValorEstimado = Value
        End Set
    End Property
    ''' <summary>
    ''' Free text; no set of allowed values is enforced here.
    ''' </summary>
    Public Property Status() As String
        Get
            Status = mStatus
        End Get
        Set(ByVal Value As String)
            mStatus = Value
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
End Class
