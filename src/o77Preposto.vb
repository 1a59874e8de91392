''' <summary>
''' Holds one o77Preposto record as plain get/set properties with no validation. The fields are an
''' Integer CodPreposto and CodPessoa, NomeExtenso, four DI fields, CPFNumeroDigito, Nacionalidade,
''' EstadoCivil and seven address fields. Values are stored exactly as given, so trimming,
''' formatting and checks belong to whatever fills or reads the object.
''' </summary>
Friend Class o77Preposto
    Const ctObj As String = "o77Preposto"

    Private mCodPreposto As Integer
    Private mCodPessoa As Integer
    Private mNomeExtenso As String
    Private mDINumero As String
    Private mDIDtEmissao As String
    Private mDIOrgaoEmissor As String
    Private mDIEstado As String
    Private mCPFNumeroDigito As String
    Private mNacionalidade As String
    Private mEstadoCivil As String
    Private mEndRua As String
    Private mEndNumero As String
    Private mEndComplem As String
    Private mEndBairro As String
    Private mEndCidade As String
    Private mEndEstado As String
    Private mEndCEP As String

    ''' <summary>
    ''' All fifteen String fields start as empty text, so a fresh object needs no Nothing checks.
    ''' CodPreposto and CodPessoa stay 0 until set, so an unassigned code reads as 0.
    ''' </summary>
    Public Sub New()
        mNomeExtenso = ""
        mDINumero = ""
        mDIDtEmissao = ""
        mDIOrgaoEmissor = ""
        mDIEstado = ""
        mCPFNumeroDigito = ""
        mNacionalidade = ""
        mEstadoCivil = ""
        mEndRua = ""
        mEndNumero = ""
        mEndComplem = ""
        mEndBairro = ""
        mEndCidade = ""
        mEndEstado = ""
        mEndCEP = ""
    End Sub

    Public Property CodPreposto() As Integer
        Get
            CodPreposto = mCodPreposto
        End Get
        Set(ByVal Value As Integer)
            mCodPreposto = Value
        End Set
    End Property
    ''' <summary>
    ''' CodPessoa is an Integer, the same type as the pCodPessoa that o77ModObj's person lookups
    ''' take, so it can be passed to CR_fGetNomePessoa without conversion.
    ''' </summary>
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mCodPessoa = Value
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
    ''' DIDtEmissao is a String, so no date format is enforced, and an unset value reads as empty
    ''' text.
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
    ''' <summary>
    ''' EstadoCivil and Nacionalidade are free text, and nothing here maps them to a code list.
    ''' </summary>
    Public Property EstadoCivil() As String
        Get
            EstadoCivil = mEstadoCivil
        End Get
        Set(ByVal Value As String)
            mEstadoCivil = Value
        End Set
    End Property
    Public Property EndRua() As String
        Get
            EndRua = mEndRua
        End Get
        Set(ByVal Value As String)
            mEndRua = Value
        End Set
    End Property
    ''' <summary>
    ''' EndNumero is text, not a number, so values with letters or suffixes are kept as given.
    ''' </summary>
    Public Property EndNumero() As String
        Get
            EndNumero = mEndNumero
        End Get
        Set(ByVal Value As String)
            mEndNumero = Value
        End Set
    End Property
    Public Property EndComplem() As String
        Get
            EndComplem = mEndComplem
        End Get
        Set(ByVal Value As String)
            mEndComplem = Value
        End Set
    End Property
    Public Property EndBairro() As String
        Get
            EndBairro = mEndBairro
        End Get
        Set(ByVal Value As String)
            mEndBairro = Value
        End Set
    End Property
    Public Property EndCidade() As String
        Get
            EndCidade = mEndCidade
        End Get
        Set(ByVal Value As String)
            mEndCidade = Value
        End Set
    End Property
    ''' <summary>
    ''' EndEstado is independent of DIEstado, so setting one never changes the other.
    ''' </summary>
    Public Property EndEstado() As String
        Get
            EndEstado = mEndEstado
        End Get
        Set(ByVal Value As String)
            mEndEstado = Value
        End Set
    End Property
    ''' <summary>
    ''' EndCEP is plain text, so any digit count or punctuation is accepted and kept as given.
    ''' </summary>
    Public Property EndCEP() As String
        Get
            EndCEP = mEndCEP
        End Get
        Set(ByVal Value As String)
            mEndCEP = Value
        End Set
    End Property
End Class
