''' <summary>
''' Holds the fields of one phase record, keyed by Processo and CodFase, as plain get/set properties
''' with no checks and with dates kept as text.
''' </summary>
Friend Class o77FaseDepJud
    Const ctObj As String = "o77FaseDepJud"

    Private mProcesso As String
    Private mCodFase As Short
    Private mDataFase As String
    Private mDataDeposito As String
    Private mValor As Double
    Private mCodMotivo As Short
    Private mPago As Short

    ''' <summary>
    ''' Only the three String fields get empty text. Valor, CodMotivo and Pago stay at zero until
    ''' set, so zero also means unset.
    ''' </summary>
    Public Sub New()
        mProcesso = ""
        mDataFase = ""
        mDataDeposito = ""
    End Sub

    Public Property Processo() As String
        Get
            Processo = mProcesso
        End Get
        Set(ByVal Value As String)
            mProcesso = Value
        End Set
    End Property
    Public Property CodFase() As Short
        Get
            CodFase = mCodFase
        End Get
        Set(ByVal Value As Short)
            mCodFase = Value
        End Set
    End Property
    Public Property DataFase() As String
        Get
            DataFase = mDataFase
        End Get
        Set(ByVal Value As String)
            mDataFase = Value
        End Set
    End Property
    Public Property DataDeposito() As String
        Get
            DataDeposito = mDataDeposito
        End Get
        Set(ByVal Value As String)
            mDataDeposito = Value
        End Set
    End Property
    ''' <summary>
    ''' Valor is a Double, so amounts carry binary floating-point rounding.
    ''' </summary>
    Public Property Valor() As Double
        Get
            Valor = mValor
        End Get
        Set(ByVal Value As Double)
            mValor = Value
        End Set
    End Property
    Public Property CodMotivo() As Short
        Get
            CodMotivo = mCodMotivo
        End Get
        Set(ByVal Value As Short)
            mCodMotivo = Value
        End Set
    End Property
    ''' <summary>
    ''' Pago is a Short, not a Boolean, so any value in the Short range is accepted, and the class
    ''' gives no meaning to it.
    ''' </summary>
    Public Property Pago() As Short
        Get
            Pago = mPago
        End Get
        Set(ByVal Value As Short)
            mPago = Value
        End Set
    End Property
End Class
