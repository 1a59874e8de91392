''' <summary>
''' Holds one record's values as plain data: several strings, an Integer and a Short, each behind a
''' property that passes its value through unchanged. The constructor sets every String field to "",
''' so a new instance reads as empty text and zero, and no call order is required.
''' </summary>
Friend Class o77RecmteColab
    Const ctObj As String = "o77RecmteColab:"

    Private mNomeReclamante As String
    ''' <summary>
    ''' Free text with no set of allowed values; an empty string is the starting value.
    ''' </summary>
    Private mSituacao As String
    Private mMatricula As Integer
    Private mCodLotacao As String
    Private mCodCargo As String
    Private mCodEmpresa As String
    ''' <summary>
    ''' Both dates are text, so comparing DataAdmissao with DataSaida as strings orders them
    ''' correctly only when the format is fixed-width with the year first. Nothing here parses or
    ''' checks them.
    ''' </summary>
    Private mDataAdmissao As String
    Private mDataSaida As String
    Private mNroFilial As Short

    Public Sub New()
        mNomeReclamante = ""
        mSituacao = ""
        mCodLotacao = ""
        mCodCargo = ""
        mCodEmpresa = ""
        mDataAdmissao = ""
        mDataSaida = ""
    End Sub

    Public Property NomeReclamante() As String
        Get
            NomeReclamante = mNomeReclamante
        End Get
        Set(ByVal Value As String)
            mNomeReclamante = Value
        End Set
    End Property
    Public Property Situacao() As String
        Get
            Situacao = mSituacao
        End Get
        Set(ByVal Value As String)
            mSituacao = Value
        End Set
    End Property
    Public Property Matricula() As Integer
        Get
            Matricula = mMatricula
        End Get
        Set(ByVal Value As Integer)
            mMatricula = Value
        End Set
    End Property
    ''' <summary>
    ''' A Short (-32768 to 32767) while Matricula is an Integer, so only Matricula can hold values
    ''' above 32767.
    ''' </summary>
    Public Property NroFilial() As Short
        Get
            NroFilial = mNroFilial
        End Get
        Set(ByVal Value As Short)
            mNroFilial = Value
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
    Public Property CodCargo() As String
        Get
            CodCargo = mCodCargo
        End Get
        Set(ByVal Value As String)
            mCodCargo = Value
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
    Public Property DataAdmissao() As String
        Get
            DataAdmissao = mDataAdmissao
        End Get
        Set(ByVal Value As String)
            mDataAdmissao = Value
        End Set
    End Property
    Public Property DataSaida() As String
        Get
            DataSaida = mDataSaida
        End Get
        Set(ByVal Value As String)
            mDataSaida = Value
        End Set
    End Property
End Class
