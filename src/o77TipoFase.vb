''' <summary>
''' Holds one entry with a Short Codigo, its Denominacao, a CodInstancia text and an Observacao, as
''' plain properties. The three strings start empty and Codigo starts at 0.
''' </summary>
Friend Class o77TipoFase
    Const ctObj As String = "o77TipoFase"

    Private mCodigo As Short
    Private mDenominacao As String
    Private mCodInstancia As String
    Private mObservacao As String

    Public Sub New()
        mDenominacao = ""
        mCodInstancia = ""
        mObservacao = ""
    End Sub

    ''' <summary>
    ''' The list o77ModObj loads from CPJ_TIPO_FASE shows Codigo as "00-00" text, but this Short
    ''' holds the plain number, such as 1203 rather than "12-03".
    ''' </summary>
    Public Property Codigo() As Short
        Get
            Codigo = mCodigo
        End Get
        Set(ByVal Value As Short)
            mCodigo = Value
        End Set
    End Property
    Public Property Denominacao() As String
        Get
            Denominacao = mDenominacao
        End Get
        Set(ByVal Value As String)
            mDenominacao = Value
        End Set
    End Property
    Public Property CodInstancia() As String
        Get
            CodInstancia = mCodInstancia
        End Get
        Set(ByVal Value As String)
            mCodInstancia = Value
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
End Class
