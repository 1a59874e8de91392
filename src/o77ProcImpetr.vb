''' <summary>
''' Holds the values of one record as plain data: names and codes as strings, numeric codes as Short
''' or Integer, amounts as Double and several dates kept as text. Every property passes straight
''' through to its private field, so no value is checked, trimmed or converted when it is set or
''' read. The constructor fills each String field with "" and leaves the numbers at 0, so a new
''' instance reads as empty text and zero until a caller sets it. Because the class is Friend, it
''' and its Public properties can be reached only from code in the same assembly.
''' </summary>
Friend Class o77ProcImpetr
    Const ctObj As String = "o77ProcImpetr:"

    Private mNomeReclamante As String
    Private mMatricula As Integer
    Private mCodLotacao As String
    Private mCodCargo As String
    Private mNroFilial As Short
    Private mCodPessoa As Integer
    Private mCodEmpresa As String

    Private mNumero As String
    Private mDataEntrada As String
    Private mDataEntradaFinal As String
    Private mDataEncerramento As String
    Private mValorLiquidado As Double
    Private mValorINSS As Double
    Private mValorFGTS As Double
    Private mValorCustas As Double
    Private mCodAdvRecte As Short
    Private mUltSituacao As String
    Private mDataDeposito As String
    Private mValor As Double
    Private mPago As Short

    ''' <summary>
    ''' Numeric fields are not listed because .NET already starts them at 0; only the strings need
    ''' "" to avoid Nothing.
    ''' </summary>
    Public Sub New()
        mNomeReclamante = ""
        mCodLotacao = ""
        mCodCargo = ""
        mCodEmpresa = ""
        mNumero = ""
        mDataEntrada = ""
        mDataEntradaFinal = ""
        mDataEncerramento = ""
        mUltSituacao = ""
        mDataDeposito = ""
    End Sub

    Public Property CodAdvRecte() As Short
        Get
            CodAdvRecte = mCodAdvRecte
        End Get
        Set(ByVal Value As Short)
            mCodAdvRecte = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as a Short with no range check, so any value from -32768 to 32767 is accepted. Because
    ''' 0 is both the default and a value a caller can set, a 0 here does not show whether the
    ''' property was ever assigned.
    ''' </summary>
    Public Property Pago() As Short
        Get
            Pago = mPago
        End Get
        Set(ByVal Value As Short)
            mPago = Value
        End Set
    End Property
    Public Property DataEncerramento() As String
        Get
            DataEncerramento = mDataEncerramento
        End Get
        Set(ByVal Value As String)
            mDataEncerramento = Value
        End Set
    End Property
    Public Property DataDeposito() As String
        Get
            DataDeposito = mDataDeposito
        End Get
        Set(ByVal Value As String)
            mDataDeposito = Value
        End Set
    End Property
    Public Property DataEntrada() As String
        Get
            DataEntrada = mDataEntrada
        End Get
        Set(ByVal Value As String)
            mDataEntrada = Value
        End Set
    End Property
    ''' <summary>
    ''' Independent of DataEntrada; nothing here compares or orders the two strings.
    ''' </summary>
    Public Property DataEntradaFinal() As String
        Get
            DataEntradaFinal = mDataEntradaFinal
        End Get
        Set(ByVal Value As String)
            mDataEntradaFinal = Value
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
    ''' <summary>
    ''' Amounts are Double, so arithmetic on them carries binary rounding: 0.1 + 0.2 gives
    ''' 0.30000000000000004. Totals built from these properties may need rounding before they are
    ''' displayed or compared.
    ''' </summary>
    Public Property ValorCustas() As Double
        Get
            ValorCustas = mValorCustas
        End Get
        Set(ByVal Value As Double)
            mValorCustas = Value
        End Set
    End Property
    Public Property ValorFGTS() As Double
        Get
            ValorFGTS = mValorFGTS
        End Get
        Set(ByVal Value As Double)
            mValorFGTS = Value
        End Set
    End Property
    Public Property Valor() As Double
        Get
            Valor = mValor
        End Get
        Set(ByVal Value As Double)
            mValor = Value
        End Set
    End Property
    Public Property ValorINSS() As Double
        Get
            ValorINSS = mValorINSS
        End Get
        Set(ByVal Value As Double)
            mValorINSS = Value
        End Set
    End Property
    Public Property ValorLiquidado() As Double
        Get
            ValorLiquidado = mValorLiquidado
        End Get
        Set(ByVal Value As Double)
            mValorLiquidado = Value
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
    ''' <summary>
    ''' An Integer, so values past 2147483647 cannot be stored; a Long above that limit overflows
    ''' when it is converted.
    ''' </summary>
    Public Property Matricula() As Integer
        Get
            Matricula = mMatricula
        End Get
        Set(ByVal Value As Integer)
            mMatricula = Value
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
    Public Property UltSituacao() As String
        Get
            UltSituacao = mUltSituacao
        End Get
        Set(ByVal Value As String)
            mUltSituacao = Value
        End Set
    End Property
    ''' <summary>
    ''' CodEmpresa is a String while NroFilial is a Short, so code that pairs them must convert one
    ''' side. Leading zeros in the string are kept exactly as given.
    ''' </summary>
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property
End Class
