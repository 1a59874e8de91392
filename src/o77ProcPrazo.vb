''' <summary>
''' Holds one record's values in private fields behind pass-through properties: two code strings, a
''' Short and four date strings. The constructor sets only the two code strings, so the four date
''' fields stay unset and their getters return Nothing rather than "" until a caller assigns them.
''' </summary>
Friend Class o77ProcPrazo
    Const ctObj As String = "o77ProcPrazo"

    Private mCodProcesso As String
    Private mTipoFase As Short
    Private mDataFase As String


    Private mCodigoPrazo As String
    Private mDataPublicacao As String
    Private mDataVencimento As String
    Private mDataProtocolo As String

    ''' <summary>
    ''' Only the two code strings get "" here. Calling .Length or .Trim on an unset date property
    ''' throws a NullReferenceException, although VB's = "" comparison treats Nothing as equal to
    ''' "".
    ''' </summary>
    Public Sub New()
        mCodProcesso = ""
        mCodigoPrazo = ""
    End Sub
    Public Property CodProcesso() As String

        Get
            CodProcesso = mCodProcesso
        End Get
        Set(ByVal Value As String)
            mCodProcesso = Value
        End Set
    End Property
    Public Property TipoFase() As Short
        Get
            TipoFase = mTipoFase
        End Get
        Set(ByVal Value As Short)
            mTipoFase = Value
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
    Public Property CodigoPrazo() As String
        Get
            CodigoPrazo = mCodigoPrazo
        End Get
        Set(ByVal Value As String)
            mCodigoPrazo = Value
        End Set
    End Property
    Public Property DataPublicacao() As String
        Get
            DataPublicacao = mDataPublicacao
        End Get
        Set(ByVal Value As String)
            mDataPublicacao = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as text, so DataVencimento and DataPublicacao cannot be compared as dates without
    ''' parsing them first.
    ''' </summary>
    Public Property DataVencimento() As String
        Get
            DataVencimento = mDataVencimento
        End Get
        Set(ByVal Value As String)
            mDataVencimento = Value
        End Set
    End Property
    Public Property DataProtocolo() As String
        Get
            DataProtocolo = mDataProtocolo
        End Get
        Set(ByVal Value As String)
            mDataProtocolo = Value
        End Set
    End Property
End Class
