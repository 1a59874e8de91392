''' <summary>
''' Holds one record tying a Processo and CodFase to a DataBloqueio, CodBanco, NumeroConta,
''' ValorBloqueado and DataDesBloqueio, plus a Pagto value. Properties read and write private fields
''' with no checks. The constructor sets the six String fields to empty text, leaving CodFase,
''' ValorBloqueado and Pagto at 0.
''' </summary>
Friend Class o77FaseBloqueioBanco
    Const ctObj As String = "o77FaseBloqueioBanco"

    Private mProcesso As String
    Private mCodFase As Short
    Private mDataFase As String
    Private mDataBloqueio As String
    ''' <summary>
    ''' CodBanco and NumeroConta are text, so leading zeros and separators are kept exactly as
    ''' given.
    ''' </summary>
    Private mCodBanco As String
    Private mNumeroConta As String
    ''' <summary>
    ''' Double is binary floating point, so amounts such as 0.1 are not stored exactly; round before
    ''' comparing or summing.
    ''' </summary>
    Private mValorBloqueado As Double
    Private mDataDesBloqueio As String
    ''' <summary>
    ''' A Short with no range check; nothing here restricts it to specific values.
    ''' </summary>
    Private mPagto As Short

    Public Sub New()
        mProcesso = ""
        mDataFase = ""
        mDataBloqueio = ""
        mCodBanco = ""
        mNumeroConta = ""
        mDataDesBloqueio = ""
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
    Public Property DataBloqueio() As String
        Get
            DataBloqueio = mDataBloqueio
        End Get
        Set(ByVal Value As String)
            mDataBloqueio = Value
        End Set
    End Property
    Public Property CodBanco() As String
        Get
            CodBanco = mCodBanco
        End Get
        Set(ByVal Value As String)
            mCodBanco = Value
        End Set
    End Property
    Public Property NumeroConta() As String
        Get
            NumeroConta = mNumeroConta
        End Get
        Set(ByVal Value As String)
            mNumeroConta = Value
        End Set
    End Property
    Public Property ValorBloqueado() As Double
        Get
            ValorBloqueado = mValorBloqueado
        End Get
        Set(ByVal Value As Double)
            mValorBloqueado = Value
        End Set
    End Property
    Public Property DataDesBloqueio() As String
        Get
            DataDesBloqueio = mDataDesBloqueio
        End Get
        Set(ByVal Value As String)
            mDataDesBloqueio = Value
        End Set
    End Property
    Public Property Pagto() As Short
        Get
            Pagto = mPagto
        End Get
        Set(ByVal Value As Short)
            mPagto = Value
        End Set
    End Property
End Class
