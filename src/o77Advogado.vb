''' <summary>
''' Plain data holder for one o77Advogado record: each property reads and writes its own private
''' field with no checks, and each getter returns its value by assigning to the property name. The
''' constructor puts empty text in all eleven String fields, so they read as empty rather than
''' Nothing, while Codigo, CodEscritorio and Defende start at 0. Values are stored exactly as given,
''' so callers must do any validation or formatting.
''' </summary>
Friend Class o77Advogado
    Const ctObj As String = "o77Advogado"

    Private mCodigo As Short
    Private mNome As String
    Private mOAB As String
    ''' <summary>
    ''' Same name and Short type as CodEscritorio in o77EscritAdvocacia.
    ''' </summary>
    Private mCodEscritorio As Short
    Private mObservacao As String
    ''' <summary>
    ''' A Short with no range check; it is 0 until set.
    ''' </summary>
    Private mDefende As Short
    Private mDINumero As String
    ''' <summary>
    ''' Kept as text, so no date format is enforced; empty text is its starting value.
    ''' </summary>
    Private mDIDtEmissao As String
    Private mDIOrgaoEmissor As String
    Private mDIEstado As String
    ''' <summary>
    ''' As a String it keeps leading zeros and any punctuation the caller includes.
    ''' </summary>
    Private mCPFNumeroDigito As String
    Private mNacionalidade As String
    Private mEstadoCivil As String
    Private mTelefone As String

    ''' <summary>
    ''' Leaving out any one of these assignments would make that getter return Nothing on a fresh
    ''' object.
    ''' </summary>
    Public Sub New()
        mNome = ""
        mOAB = ""
        mObservacao = ""
        mDINumero = ""
        mDIDtEmissao = ""
        mDIOrgaoEmissor = ""
        mDIEstado = ""
        mCPFNumeroDigito = ""
        mNacionalidade = ""
        mEstadoCivil = ""
        mTelefone = ""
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
    Public Property OAB() As String
        Get
            OAB = mOAB
        End Get
        Set(ByVal Value As String)
            mOAB = Value
        End Set
    End Property
    Public Property CodEscritorio() As Short
        Get
            CodEscritorio = mCodEscritorio
        End Get
        Set(ByVal Value As Short)
            mCodEscritorio = Value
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
    Public Property Defende() As Short
        Get
            Defende = mDefende
        End Get
        Set(ByVal Value As Short)
            mDefende = Value
        End Set
    End Property
    Public Property DINumero() As String
        Get
            DINumero = mDINumero
        End Get
        Set(ByVal Value As String)
            mDINumero = Value
        End Set
    End Property
    Public Property DIDtEmissao() As String
        Get
            DIDtEmissao = mDIDtEmissao
        End Get
        Set(ByVal Value As String)
            mDIDtEmissao = Value
        End Set
    End Property
    Public Property DIOrgaoEmissor() As String
        Get
            DIOrgaoEmissor = mDIOrgaoEmissor
        End Get
        Set(ByVal Value As String)
            mDIOrgaoEmissor = Value
        End Set
    End Property
    Public Property DIEstado() As String
        Get
            DIEstado = mDIEstado
        End Get
        Set(ByVal Value As String)
            mDIEstado = Value
        End Set
    End Property
    Public Property CPFNumeroDigito() As String
        Get
            CPFNumeroDigito = mCPFNumeroDigito
        End Get
        Set(ByVal Value As String)
            mCPFNumeroDigito = Value
        End Set
    End Property
    Public Property Nacionalidade() As String
        Get
            Nacionalidade = mNacionalidade
        End Get
        Set(ByVal Value As String)
            mNacionalidade = Value
        End Set
    End Property
    Public Property EstadoCivil() As String
        Get
            EstadoCivil = mEstadoCivil
        End Get
        Set(ByVal Value As String)
            mEstadoCivil = Value
        End Set
    End Property
    Public Property Telefone() As String
        Get
            Telefone = mTelefone
        End Get
        Set(ByVal Value As String)
            mTelefone = Value
        End Set
    End Property
End Class
