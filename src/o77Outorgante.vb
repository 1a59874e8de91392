''' <summary>
''' Holds one o77Outorgante record as plain get/set properties with no validation. The fields are an
''' Integer CodOutorgante, a CodEmpresa with a Short NroFilial, NomeExtenso, four DI fields,
''' CPFNumeroDigito, Profissao with four registration fields, DenCargo and the CodCBO pair. Every
''' value is stored exactly as given, so trimming, formatting and range checks belong to whatever
''' fills or reads the object.
''' </summary>
Friend Class o77Outorgante
    Const ctObj As String = "o77Outorgante"

    Private mCodOutorgante As Integer
    Private mCodEmpresa As String
    Private mNroFilial As Short
    Private mNomeExtenso As String
    Private mDINumero As String
    Private mDIDtEmissao As String
    Private mDIOrgaoEmissor As String
    Private mDIEstado As String
    Private mCPFNumeroDigito As String
    Private mProfissao As String
    Private mProfisNomeConselho As String
    Private mProfisRegiaoConselho As String
    Private mProfisSiglaConselho As String
    Private mNroRegProfis As String
    Private mDenCargo As String
    Private mCodCBO As String
    Private mCodCBO2002 As String

    ''' <summary>
    ''' All fifteen String fields start as empty text, so a fresh object can be concatenated or
    ''' compared without Nothing checks. CodOutorgante and NroFilial stay 0 until set.
    ''' </summary>
    Public Sub New()
        mCodEmpresa = ""
        mNomeExtenso = ""
        mDINumero = ""
        mDIDtEmissao = ""
        mDIOrgaoEmissor = ""
        mDIEstado = ""
        mCPFNumeroDigito = ""
        mProfissao = ""
        mProfisNomeConselho = ""
        mProfisRegiaoConselho = ""
        mProfisSiglaConselho = ""
        mNroRegProfis = ""
        mDenCargo = ""
        mCodCBO = ""
        mCodCBO2002 = ""
    End Sub

    Public Property CodOutorgante() As Integer
        Get
            CodOutorgante = mCodOutorgante
        End Get
        Set(ByVal Value As Integer)
            mCodOutorgante = Value
        End Set
    End Property
    ''' <summary>
    ''' CodEmpresa is text while NroFilial is a Short, the same pairing o77ModObj uses when it
    ''' filters FILIAL by a text company code and a numeric branch number.
    ''' </summary>
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property
    ''' <summary>
    ''' NroFilial is a Short, so branch numbers outside the Short range cannot be stored.
    ''' </summary>
    Public Property NroFilial() As Short
        Get
            NroFilial = mNroFilial
        End Get
        Set(ByVal Value As Short)
            mNroFilial = Value
        End Set
    End Property
    Public Property NomeExtenso() As String
        Get
            NomeExtenso = mNomeExtenso
        End Get
        Set(ByVal Value As String)
            mNomeExtenso = Value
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
    ''' <summary>
    ''' DIDtEmissao is held as a String, so no date format is enforced, and an unset value reads as
    ''' empty text.
    ''' </summary>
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
    ''' <summary>
    ''' CPFNumeroDigito keeps number and digit in one string. No check digit is verified, and no
    ''' punctuation is added or removed here.
    ''' </summary>
    Public Property CPFNumeroDigito() As String
        Get
            CPFNumeroDigito = mCPFNumeroDigito
        End Get
        Set(ByVal Value As String)
            mCPFNumeroDigito = Value
        End Set
    End Property
    Public Property Profissao() As String
        Get
            Profissao = mProfissao
        End Get
        Set(ByVal Value As String)
            mProfissao = Value
        End Set
    End Property
    ''' <summary>
    ''' ProfisNomeConselho, ProfisRegiaoConselho, ProfisSiglaConselho and NroRegProfis are
    ''' independent strings, and nothing ties them to Profissao or requires them together.
    ''' </summary>
    Public Property ProfisNomeConselho() As String
        Get
            ProfisNomeConselho = mProfisNomeConselho
        End Get
        Set(ByVal Value As String)
            mProfisNomeConselho = Value
        End Set
    End Property
    Public Property ProfisRegiaoConselho() As String
        Get
            ProfisRegiaoConselho = mProfisRegiaoConselho
        End Get
        Set(ByVal Value As String)
            mProfisRegiaoConselho = Value
        End Set
    End Property
    Public Property ProfisSiglaConselho() As String
        Get
            ProfisSiglaConselho = mProfisSiglaConselho
        End Get
        Set(ByVal Value As String)
            mProfisSiglaConselho = Value
        End Set
    End Property
    Public Property NroRegProfis() As String
        Get
            NroRegProfis = mNroRegProfis
        End Get
        Set(ByVal Value As String)
            mNroRegProfis = Value
        End Set
    End Property
    Public Property DenCargo() As String
        Get
            DenCargo = mDenCargo
        End Get
        Set(ByVal Value As String)
            mDenCargo = Value
        End Set
    End Property
    ''' <summary>
    ''' CodCBO and CodCBO2002 are stored side by side and independently, so setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Public Property CodCBO() As String
        Get
            CodCBO = mCodCBO
        End Get
        Set(ByVal Value As String)
            mCodCBO = Value
        End Set
    End Property
    Public Property CodCBO2002() As String
        Get
            CodCBO2002 = mCodCBO2002
        End Get
        Set(ByVal Value As String)
            mCodCBO2002 = Value
        End Set
    End Property
End Class
