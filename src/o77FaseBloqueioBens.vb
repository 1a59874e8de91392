''' <summary>
''' Holds one phase record as plain get/set properties with no validation or conversion. The fields
''' are a Processo key with a CodFase short, dates kept as text, NroBem, NomeBem and NotaFiscal
''' strings, two Double amounts and DataBaixa. Nothing in the class reads the database or calls
''' other classes, so whatever fills it decides every format.
''' </summary>
Friend Class o77FaseBloqueioBens
    Const ctObj As String = "o77FaseBloqueioBens"

    Private mProcesso As String
    Private mCodFase As Short
    Private mDataFase As String
    Private mDataBloqueio As String
    Private mNroBem As String
    Private mNomeBem As String
    Private mNotaFiscal As String
    Private mValorReal As Double
    Private mValorPenhorado As Double
    Private mDataBaixa As String

    ''' <summary>
    ''' Every String field starts as empty text, so callers can concatenate or compare them without
    ''' a Nothing check. CodFase, ValorReal and ValorPenhorado keep their zero defaults, so an unset
    ''' value reads the same as a stored zero.
    ''' </summary>
    Public Sub New()
        mProcesso = ""
        mDataFase = ""
        mDataBloqueio = ""
        mNroBem = ""
        mNomeBem = ""
        mNotaFiscal = ""
        mDataBaixa = ""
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
    ''' <summary>
    ''' DataBloqueio, like DataFase and DataBaixa, is a String, so no date format or range is
    ''' enforced here, and an unset date reads as empty text.
    ''' </summary>
    Public Property DataBloqueio() As String
        Get
            DataBloqueio = mDataBloqueio
        End Get
        Set(ByVal Value As String)
            mDataBloqueio = Value
        End Set
    End Property
    Public Property NroBem() As String
        Get
            NroBem = mNroBem
        End Get
        Set(ByVal Value As String)
            mNroBem = Value
        End Set
    End Property
    Public Property NomeBem() As String
        Get
            NomeBem = mNomeBem
        End Get
        Set(ByVal Value As String)
            mNomeBem = Value
        End Set
    End Property
    Public Property NotaFiscal() As String
        Get
            NotaFiscal = mNotaFiscal
        End Get
        Set(ByVal Value As String)
            mNotaFiscal = Value
        End Set
    End Property
    Public Property ValorReal() As Double
        Get
            ValorReal = mValorReal
        End Get
        Set(ByVal Value As Double)
            mValorReal = Value
        End Set
    End Property
    Public Property ValorPenhorado() As Double
        Get
            ValorPenhorado = mValorPenhorado
        End Get
        Set(ByVal Value As Double)
            mValorPenhorado = Value
        End Set
    End Property
    Public Property DataBaixa() As String
        Get
            DataBaixa = mDataBaixa
        End Get
        Set(ByVal Value As String)
            mDataBaixa = Value
        End Set
    End Property
End Class
