''' <summary>
''' Holds one record's values as plain data: many strings, a few Short and Integer codes, six
''' Observacao lines and a group of End* address parts. Each sits behind a property that stores and
''' returns its value unchanged. The constructor sets every String field to "", so no string getter
''' yields Nothing on a new instance, while Short and Integer fields start at 0. Nothing here
''' validates formats or lengths, links the record to another object or requires any order of calls.
''' </summary>
Friend Class o77Reclamante
    Const ctObj As String = "o77Reclamante"

    Private mProcesso As String
    Private mIdentificacao As String
    Private mNomeReclamante As String
    ''' <summary>
    ''' Stored apart from Identificacao; nothing here relates the two values.
    ''' </summary>
    Private mTipoIdentificacao As Short
    Private mCodPessoa As Integer
    Private mCodEmpresa As String
    Private mNroFilial As Short
    Private mCodLotacao As String
    ''' <summary>
    ''' A Short, not a Boolean, so any value from -32768 to 32767 is accepted. Code that treats it
    ''' as a flag has to settle how values other than 0 and 1 are read.
    ''' </summary>
    Private mPreponderante As Short
    Private mCodAgrupamento As String
    ''' <summary>
    ''' Text, so "1" and "01" count as different values when compared as strings.
    ''' </summary>
    Private mCodTipoPessoa As String
    Private mMatricula As Integer
    Private mObservacao1 As String
    Private mObservacao2 As String
    Private mObservacao3 As String
    Private mObservacao4 As String
    Private mObservacao5 As String
    Private mObservacao6 As String

    ''' <summary>
    ''' CPF and CNPJ are plain strings: digits, punctuation and leading zeros are kept exactly as
    ''' set, and no check-digit test is run.
    ''' </summary>
    Private mCPF As String
    Private mRG As String
    ''' <summary>
    ''' RazaoSocial and NomeReclamante are independent fields; setting one does not fill or clear
    ''' the other.
    ''' </summary>
    Private mRazaoSocial As String
    Private mCNPJ As String
    ''' <summary>
    ''' The End* parts are stored separately and never joined here, so any combined address text has
    ''' to be assembled by the caller in the order it wants.
    ''' </summary>
    Private mEndRua As String
    Private mEndNumero As String
    Private mEndComplem As String
    Private mEndBairro As String
    Private mEndCidade As String
    Private mEndEstado As String
    ''' <summary>
    ''' Text, so a value with a leading zero such as "0123" keeps it, where a numeric type would
    ''' drop it.
    ''' </summary>
    Private mEndCEP As String

    ''' <summary>
    ''' Each String field, identifier and address parts included, is listed so its getter starts at
    ''' "". Short and Integer fields need no line because .NET starts them at 0.
    ''' </summary>
    Public Sub New()
        mProcesso = ""
        mIdentificacao = ""
        mNomeReclamante = ""
        mCodEmpresa = ""
        mCodLotacao = ""
        mCodAgrupamento = ""
        mCodTipoPessoa = ""
        mObservacao1 = ""
        mObservacao2 = ""
        mObservacao3 = ""
        mObservacao4 = ""
        mObservacao5 = ""
        mObservacao6 = ""

        mCPF = ""
        mRG = ""
        mRazaoSocial = ""
        mCNPJ = ""
        mEndRua = ""
        mEndNumero = ""
        mEndComplem = ""
        mEndBairro = ""
        mEndCidade = ""
        mEndEstado = ""
        mEndCEP = ""
    End Sub

    ''' <summary>
    ''' Holds text only, not a reference to any object, so changing it affects nothing else.
    ''' </summary>
    Public Property Processo() As String
        Get
            Processo = mProcesso
        End Get
        Set(ByVal Value As String)
            mProcesso = Value
        End Set
    End Property
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property
    Public Property CodAgrupamento() As String
        Get
            CodAgrupamento = mCodAgrupamento
        End Get
        Set(ByVal Value As String)
            mCodAgrupamento = Value
        End Set
    End Property
    Public Property CodTipoPessoa() As String
        Get
            CodTipoPessoa = mCodTipoPessoa
        End Get
        Set(ByVal Value As String)
            mCodTipoPessoa = Value
        End Set
    End Property
    Public Property CPF() As String
        Get
            CPF = mCPF
        End Get
        Set(ByVal Value As String)
            mCPF = Value
        End Set
    End Property
    Public Property RG() As String
        Get
            RG = mRG
        End Get
        Set(ByVal Value As String)
            mRG = Value
        End Set
    End Property
    ''' <summary>
    ''' Six separate Observacao fields rather than an array, so a loop cannot index them and each
    ''' must be set by name.
    ''' </summary>
    Public Property Observacao1() As String
        Get
            Observacao1 = mObservacao1
        End Get
        Set(ByVal Value As String)
            mObservacao1 = Value
        End Set
    End Property
    Public Property Observacao2() As String
        Get
            Observacao2 = mObservacao2
        End Get
        Set(ByVal Value As String)
            mObservacao2 = Value
        End Set
    End Property
    Public Property Observacao3() As String
        Get
            Observacao3 = mObservacao3
        End Get
        Set(ByVal Value As String)
            mObservacao3 = Value
        End Set
    End Property
    Public Property Observacao4() As String
        Get
            Observacao4 = mObservacao4
        End Get
        Set(ByVal Value As String)
            mObservacao4 = Value
        End Set
    End Property
    Public Property Observacao5() As String
        Get
            Observacao5 = mObservacao5
        End Get
        Set(ByVal Value As String)
            mObservacao5 = Value
        End Set
    End Property
    Public Property Observacao6() As String
        Get
            Observacao6 = mObservacao6
        End Get
        Set(ByVal Value As String)
            mObservacao6 = Value
        End Set
    End Property
    Public Property CodLotacao() As String
        Get
            CodLotacao = mCodLotacao
        End Get
        Set(ByVal Value As String)
            mCodLotacao = Value
        End Set
    End Property
    Public Property NomeReclamante() As String
        Get
            NomeReclamante = mNomeReclamante
        End Get
        Set(ByVal Value As String)
            mNomeReclamante = Value
        End Set
    End Property
    Public Property Identificacao() As String
        Get
            Identificacao = mIdentificacao
        End Get
        Set(ByVal Value As String)
            mIdentificacao = Value
        End Set
    End Property
    Public Property TipoIdentificacao() As Short
        Get
            TipoIdentificacao = mTipoIdentificacao
        End Get
        Set(ByVal Value As Short)
            mTipoIdentificacao = Value
        End Set
    End Property
    ''' <summary>
    ''' A Short while CodEmpresa is a String, so code that joins them into one key must convert the
    ''' number; CStr(7) gives "7", not "07".
    ''' </summary>
    Public Property NroFilial() As Short
        Get
            NroFilial = mNroFilial
        End Get
        Set(ByVal Value As Short)
            mNroFilial = Value
        End Set
    End Property
    Public Property Preponderante() As Short
        Get
            Preponderante = mPreponderante
        End Get
        Set(ByVal Value As Short)
            mPreponderante = Value
        End Set
    End Property
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mCodPessoa = Value
        End Set
    End Property
    ''' <summary>
    ''' Matricula and CodPessoa are both Integers that default to 0, so a 0 does not show whether a
    ''' caller ever set them.
    ''' </summary>
    Public Property Matricula() As Integer
        Get
            Matricula = mMatricula
        End Get
        Set(ByVal Value As Integer)
            mMatricula = Value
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
    Public Property EndRua() As String
        Get
            EndRua = mEndRua
        End Get
        Set(ByVal Value As String)
            mEndRua = Value
        End Set
    End Property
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
    Public Property EndEstado() As String
        Get
            EndEstado = mEndEstado
        End Get
        Set(ByVal Value As String)
            mEndEstado = Value
        End Set
    End Property
    Public Property EndCEP() As String
        Get
            EndCEP = mEndCEP
        End Get
        Set(ByVal Value As String)
            mEndCEP = Value
        End Set
    End Property
End Class
