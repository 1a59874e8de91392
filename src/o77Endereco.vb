''' <summary>
''' Plain data holder for one address: each property maps one-to-one to a private field with no
''' validation. The constructor sets all ten String fields to empty text so none starts as Nothing,
''' while Codigo and DDD start at 0. Phone fields, CEP and Numero are stored as free text exactly as
''' given.
''' </summary>
Friend Class o77Endereco
    Const ctObj As String = "o77Endereco"

    Private mCodigo As Short
    Private mLogradouro As String
    ''' <summary>
    ''' Numero is text, so house numbers that are not pure digits still fit.
    ''' </summary>
    Private mNumero As String
    Private mComplemento As String
    Private mBairro As String
    Private mMunicipio As String
    Private mEstado As String
    ''' <summary>
    ''' As a String, CEP keeps leading zeros and any dash the caller types.
    ''' </summary>
    Private mCEP As String
    ''' <summary>
    ''' DDD is a Short, so a leading zero is dropped: 011 is stored as 11.
    ''' </summary>
    Private mDDD As Short
    ''' <summary>
    ''' TelFixos and TelCelulares are single strings; nothing here splits them or checks the numbers
    ''' they hold.
    ''' </summary>
    Private mTelFixos As String
    Private mTelCelulares As String
    Private mFax As String

    Public Sub New()
        mLogradouro = ""
        mNumero = ""
        mComplemento = ""
        mBairro = ""
        mMunicipio = ""
        mEstado = ""
        mCEP = ""
        mTelFixos = ""
        mTelCelulares = ""
        mFax = ""
    End Sub

    Public Property Codigo() As Short
        Get
            Codigo = mCodigo
        End Get
        Set(ByVal Value As Short)
            mCodigo = Value
        End Set
    End Property
    Public Property Logradouro() As String
        Get
            Logradouro = mLogradouro
        End Get
        Set(ByVal Value As String)
            mLogradouro = Value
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
    Public Property Complemento() As String
        Get
            Complemento = mComplemento
        End Get
        Set(ByVal Value As String)
            mComplemento = Value
        End Set
    End Property
    Public Property Bairro() As String
        Get
            Bairro = mBairro
        End Get
        Set(ByVal Value As String)
            mBairro = Value
        End Set
    End Property
    Public Property Municipio() As String
        Get
            Municipio = mMunicipio
        End Get
        Set(ByVal Value As String)
            mMunicipio = Value
        End Set
    End Property
    Public Property Estado() As String
        Get
            Estado = mEstado
        End Get
        Set(ByVal Value As String)
            mEstado = Value
        End Set
    End Property
    Public Property CEP() As String
        Get
            CEP = mCEP
        End Get
        Set(ByVal Value As String)
            mCEP = Value
        End Set
    End Property
    Public Property DDD() As Short
        Get
            DDD = mDDD
        End Get
        Set(ByVal Value As Short)
            mDDD = Value
        End Set
    End Property
    Public Property TelFixos() As String
        Get
            TelFixos = mTelFixos
        End Get
        Set(ByVal Value As String)
            mTelFixos = Value
        End Set
    End Property
    Public Property TelCelulares() As String
        Get
            TelCelulares = mTelCelulares
        End Get
        Set(ByVal Value As String)
            mTelCelulares = Value
        End Set
    End Property
    Public Property Fax() As String
        Get
            Fax = mFax
        End Get
        Set(ByVal Value As String)
            mFax = Value
        End Set
    End Property
End Class
