''' <summary>
''' Holds one record's many values as plain data in private fields, each exposed by a property that
''' passes the value through with no checks or conversion. The values fall into three groups: text
''' (an identifier, six Reclamacao lines, dates, several codes and five e-mail strings), Short and
''' Integer codes, and Double amounts. The constructor sets every String field to "", so string
''' getters never return Nothing on a new instance, and all numeric fields begin at 0. Instances
''' share no state with one another, and properties may be set or read in any order.
''' </summary>
Friend Class o77Processo
    Const ctObj As String = "o77Processo:"

    Private mNumero As String
    Private mReclamacao1 As String
    Private mReclamacao2 As String
    Private mReclamacao3 As String
    Private mReclamacao4 As String
    Private mReclamacao5 As String
    Private mReclamacao6 As String
    Private mDataEntrada As String
    Private mDataEncerramento As String
    Private mVaraJunta As String
    Private mValorEstimado As Double
    Private mValorLiquidado As Double
    ''' <summary>
    ''' Stored on its own; nothing here derives it from ValorEstimado or GrauRisco, so changing
    ''' either of those leaves Provisao as it was.
    ''' </summary>
    Private mProvisao As Double
    ''' <summary>
    ''' A Double rather than a Short code like TipoProbabilidade, so it can hold fractions such as
    ''' 0.75. No range is enforced, so values such as 150 or -1 are stored as given.
    ''' </summary>
    Private mGrauRisco As Double
    Private mValorINSS As Double
    Private mValorFGTS As Double
    Private mValorCustas As Double
    ''' <summary>
    ''' These Short codes default to 0. With no check here, 0 cannot be told apart from a code a
    ''' caller set to 0 on purpose.
    ''' </summary>
    Private mCodAdvRecte As Short
    Private mcodAdvDefesa As Short
    Private mCodJuiz As Short
    Private mCodComarca As Short
    Private mCodRegiao As Short
    Private mCodEmpresa As String
    ''' <summary>
    ''' CodEmpresaR and CodFilialR are held apart from CodEmpresa; setting one never changes the
    ''' others.
    ''' </summary>
    Private mCodEmpresaR As String
    Private mCodFilialR As String
    Private mTipoSituacao As Short
    Private mTipoProbabilidade As Short
    Private mTipoIntegracao As Short
    Private mEventoFuturo As Short
    Private mTipoCnjTst As Short
    Private mValorEstimPedido As Double
    ''' <summary>
    ''' An Integer held apart from the VaraJunta string; nothing here keeps the two consistent.
    ''' </summary>
    Private mCodigoVara As Integer

    Private mCodPreposto As Integer

    ''' <summary>
    ''' The five e-mail fields are separate members, not a list, so a loop over them must name each
    ''' property. No format check is made on what is stored.
    ''' </summary>
    Private memail1 As String
    Private memail2 As String
    Private memail3 As String
    Private memail4 As String
    Private memail5 As String

    Private mCodOutorgante As Integer
    Private mValorDepRecursais As Double

    ''' <summary>
    ''' Only String fields appear here; leaving one out would make its getter return Nothing and
    ''' break callers that call string methods on it.
    ''' </summary>
    Public Sub New()
        mNumero = ""
        mReclamacao1 = ""
        mReclamacao2 = ""
        mReclamacao3 = ""
        mReclamacao4 = ""
        mReclamacao5 = ""
        mReclamacao6 = ""
        mDataEntrada = ""
        mDataEncerramento = ""
        mVaraJunta = ""
        mCodEmpresa = ""
        mCodEmpresaR = ""
        mCodFilialR = ""
        memail1 = ""
        memail2 = ""
        memail3 = ""
        memail4 = ""
        memail5 = ""
    End Sub

    ''' <summary>
    ''' VB is case-insensitive, so o.Numero and o.numero both reach this property. Case-sensitive
    ''' lookups, such as reflection by default, need the exact lower-case name.
    ''' </summary>
    Public Property numero() As String
        Get
            numero = mNumero
        End Get
        Set(ByVal Value As String)
            mNumero = Value
        End Set
    End Property
    Public Property Reclamacao1() As String
        Get
            Reclamacao1 = mReclamacao1
        End Get
        Set(ByVal Value As String)
            mReclamacao1 = Value
        End Set
    End Property
    Public Property Reclamacao2() As String
        Get
            Reclamacao2 = mReclamacao2
        End Get
        Set(ByVal Value As String)
            mReclamacao2 = Value
        End Set
    End Property
    Public Property Reclamacao3() As String
        Get
            Reclamacao3 = mReclamacao3
        End Get
        Set(ByVal Value As String)
            mReclamacao3 = Value
        End Set
    End Property
    Public Property Reclamacao4() As String
        Get
            Reclamacao4 = mReclamacao4
        End Get
        Set(ByVal Value As String)
            mReclamacao4 = Value
        End Set
    End Property
    Public Property Reclamacao5() As String
        Get
            Reclamacao5 = mReclamacao5
        End Get
        Set(ByVal Value As String)
            mReclamacao5 = Value
        End Set
    End Property
    Public Property Reclamacao6() As String
        Get
            Reclamacao6 = mReclamacao6
        End Get
        Set(ByVal Value As String)
            mReclamacao6 = Value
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
    Public Property DataEncerramento() As String
        Get
            DataEncerramento = mDataEncerramento
        End Get
        Set(ByVal Value As String)
            mDataEncerramento = Value
        End Set
    End Property
    Public Property VaraJunta() As String
        Get
            VaraJunta = mVaraJunta
        End Get
        Set(ByVal Value As String)
            mVaraJunta = Value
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
    ''' <summary>
    ''' ValorEstimado and ValorEstimPedido are two separate Doubles; nothing here keeps them in
    ''' step.
    ''' </summary>
    Public Property ValorEstimado() As Double
        Get
            ValorEstimado = mValorEstimado
        End Get
        Set(ByVal Value As Double)
            mValorEstimado = Value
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
    ''' <summary>
    ''' As Doubles, ValorLiquidado, ValorINSS, ValorFGTS and ValorCustas carry binary rounding (0.1
    ''' + 0.2 yields 0.30000000000000004), so sums of them may need rounding before they are
    ''' compared.
    ''' </summary>
    Public Property ValorINSS() As Double
        Get
            ValorINSS = mValorINSS
        End Get
        Set(ByVal Value As Double)
            mValorINSS = Value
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
    Public Property ValorCustas() As Double
        Get
            ValorCustas = mValorCustas
        End Get
        Set(ByVal Value As Double)
            mValorCustas = Value
        End Set
    End Property
    Public Property CodAdvRecte() As Short
        Get
            CodAdvRecte = mCodAdvRecte
        End Get
        Set(ByVal Value As Short)
            mCodAdvRecte = Value
        End Set
    End Property
    ''' <summary>
    ''' The lower-case c matches the field mcodAdvDefesa. As with numero, only case-sensitive
    ''' lookups see the difference.
    ''' </summary>
    Public Property codAdvDefesa() As Short
        Get
            codAdvDefesa = mcodAdvDefesa
        End Get
        Set(ByVal Value As Short)
            mcodAdvDefesa = Value
        End Set
    End Property
    Public Property CodJuiz() As Short
        Get
            CodJuiz = mCodJuiz
        End Get
        Set(ByVal Value As Short)
            mCodJuiz = Value
        End Set
    End Property
    Public Property ValorEstimPedido() As Double
        Get
            ValorEstimPedido = mValorEstimPedido
        End Get
        Set(ByVal Value As Double)
            mValorEstimPedido = Value
        End Set
    End Property
    ''' <summary>
    ''' TipoSituacao, TipoProbabilidade, TipoIntegracao, EventoFuturo and TipoCnjTst are raw Short
    ''' values; the class maps none of them to names and checks none against a set.
    ''' </summary>
    Public Property TipoSituacao() As Short
        Get
            TipoSituacao = mTipoSituacao
        End Get
        Set(ByVal Value As Short)
            mTipoSituacao = Value
        End Set
    End Property
    Public Property TipoProbabilidade() As Short
        Get
            TipoProbabilidade = mTipoProbabilidade
        End Get
        Set(ByVal Value As Short)
            mTipoProbabilidade = Value
        End Set
    End Property
    Public Property TipoIntegracao() As Short
        Get
            TipoIntegracao = mTipoIntegracao
        End Get
        Set(ByVal Value As Short)
            mTipoIntegracao = Value
        End Set
    End Property
    Public Property EventoFuturo() As Short
        Get
            EventoFuturo = mEventoFuturo
        End Get
        Set(ByVal Value As Short)
            mEventoFuturo = Value
        End Set
    End Property
    Public Property TipoCnjTst() As Short
        Get
            TipoCnjTst = mTipoCnjTst
        End Get
        Set(ByVal Value As Short)
            mTipoCnjTst = Value
        End Set
    End Property
    Public Property CodigoVara() As Integer
        Get
            CodigoVara = mCodigoVara
        End Get
        Set(ByVal Value As Integer)
            mCodigoVara = Value
        End Set
    End Property
    ''' <summary>
    ''' CodPreposto, CodOutorgante and CodigoVara are Integer while most other codes here are Short,
    ''' so only these three can hold values above 32767.
    ''' </summary>
    Public Property CodPreposto() As Integer
        Get
            CodPreposto = mCodPreposto
        End Get
        Set(ByVal Value As Integer)
            mCodPreposto = Value
        End Set
    End Property
    Public Property CodOutorgante() As Integer
        Get
            CodOutorgante = mCodOutorgante
        End Get
        Set(ByVal Value As Integer)
            mCodOutorgante = Value
        End Set
    End Property
    ''' <summary>
    ''' CodComarca and CodRegiao are separate Shorts; nothing here links them or checks them against
    ''' each other.
    ''' </summary>
    Public Property CodComarca() As Short
        Get
            CodComarca = mCodComarca
        End Get
        Set(ByVal Value As Short)
            mCodComarca = Value
        End Set
    End Property
    Public Property CodRegiao() As Short
        Get
            CodRegiao = mCodRegiao
        End Get
        Set(ByVal Value As Short)
            mCodRegiao = Value
        End Set
    End Property
    Public Property CodEmpresaR() As String
        Get
            CodEmpresaR = mCodEmpresaR
        End Get
        Set(ByVal Value As String)
            mCodEmpresaR = Value
        End Set
    End Property
    Public Property CodFilialR() As String
        Get
            CodFilialR = mCodFilialR
        End Get
        Set(ByVal Value As String)
            mCodFilialR = Value
        End Set
    End Property
    Public Property Provisao() As Double
        Get
            Provisao = mProvisao
        End Get
        Set(ByVal Value As Double)
            mProvisao = Value
        End Set
    End Property
    Public Property GrauRisco() As Double
        Get
            GrauRisco = mGrauRisco
        End Get
        Set(ByVal Value As Double)
            mGrauRisco = Value
        End Set
    End Property
    Public Property Email1() As String
        Get
            Email1 = memail1
        End Get
        Set(ByVal Value As String)
            memail1 = Value
        End Set
    End Property
    Public Property Email2() As String
        Get
            Email2 = memail2
        End Get
        Set(ByVal Value As String)
            memail2 = Value
        End Set
    End Property
    Public Property Email3() As String
        Get
            Email3 = memail3
        End Get
        Set(ByVal Value As String)
            memail3 = Value
        End Set
    End Property
    Public Property Email4() As String
        Get
            Email4 = memail4
        End Get
        Set(ByVal Value As String)
            memail4 = Value
        End Set
    End Property
    Public Property Email5() As String
        Get
            Email5 = memail5
        End Get
        Set(ByVal Value As String)
            memail5 = Value
        End Set
    End Property
    ''' <summary>
    ''' Set apart from the other amounts; no property here adds it into any total.
    ''' </summary>
    Public Property ValorDepRecursais() As Double
        Get
            ValorDepRecursais = mValorDepRecursais
        End Get
        Set(ByVal Value As Double)
            mValorDepRecursais = Value
        End Set
    End Property
End Class
