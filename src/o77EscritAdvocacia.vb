''' <summary>
''' Plain data holder for one o77EscritAdvocacia record, with one private field per property and no
''' checks on assignment. The constructor sets all seven String fields to empty text so they never
''' start as Nothing, and CodEscritorio and CodEndereco start at 0.
''' </summary>
Friend Class o77EscritAdvocacia
    Const ctObj As String = "o77EscritAdvocacia"

    ''' <summary>
    ''' Same name and Short type as o77Advogado.CodEscritorio, so the two can carry the same key
    ''' value.
    ''' </summary>
    Private mCodEscritorio As Short
    Private mNomeFantasia As String
    Private mRazaoSocial As String
    ''' <summary>
    ''' CNPJ is text, so leading zeros and punctuation are kept as given.
    ''' </summary>
    Private mCNPJ As String
    Private mOAB As String
    ''' <summary>
    ''' Email and WebSite are stored without any format check.
    ''' </summary>
    Private mEmail As String
    Private mWebSite As String
    Private mTelCelular As String
    ''' <summary>
    ''' A Short code of the same type as o77Endereco.Codigo; nothing in this class loads the address
    ''' itself.
    ''' </summary>
    Private mCodEndereco As Short

    Public Sub New()
        mNomeFantasia = ""
        mRazaoSocial = ""
        mCNPJ = ""
        mOAB = ""
        mEmail = ""
        mWebSite = ""
        mTelCelular = ""
    End Sub

    Public Property CodEscritorio() As Short
        Get
            CodEscritorio = mCodEscritorio
        End Get
        Set(ByVal Value As Short)
            mCodEscritorio = Value
        End Set
    End Property
    Public Property NomeFantasia() As String
        Get
            NomeFantasia = mNomeFantasia
        End Get
        Set(ByVal Value As String)
            mNomeFantasia = Value
        End Set
    End Property
    Public Property RazaoSocial() As String
        Get
            RazaoSocial = mRazaoSocial
        End Get
        Set(ByVal Value As String)
            mRazaoSocial = Value
        End Set
    End Property
    Public Property CNPJ() As String
        Get
            CNPJ = mCNPJ
        End Get
        Set(ByVal Value As String)
            mCNPJ = Value
        End Set
    End Property
    Public Property OAB() As String
        Get
            OAB = mOAB
        End Get
        Set(ByVal Value As String)
            mOAB = Value
        End Set
    End Property
    Public Property Email() As String
        Get
            Email = mEmail
        End Get
        Set(ByVal Value As String)
            mEmail = Value
        End Set
    End Property
    Public Property WebSite() As String
        Get
            WebSite = mWebSite
        End Get
        Set(ByVal Value As String)
            mWebSite = Value
        End Set
    End Property
    Public Property TelCelular() As String
        Get
            TelCelular = mTelCelular
        End Get
        Set(ByVal Value As String)
            mTelCelular = Value
        End Set
    End Property
    Public Property CodEndereco() As Short
        Get
            CodEndereco = mCodEndereco
        End Get
        Set(ByVal Value As Short)
            mCodEndereco = Value
        End Set
    End Property
End Class
