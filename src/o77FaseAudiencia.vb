''' <summary>
''' Plain data holder for one fase entry of a Processo, with DataAudiencia, HoraAudiencia, a
''' CodMotivo and an Observacao. Each property reads and writes its own field with no checks. The
''' constructor sets the five String fields to empty text, and CodFase and CodMotivo start at 0.
''' </summary>
Friend Class o77FaseAudiencia
    Const ctObj As String = "o77FaseAudiencia"

    ''' <summary>
    ''' Processo is a String key, the same type as Processo in o77AdvDef and o77AdvRec.
    ''' </summary>
    Private mProcesso As String
    Private mCodFase As Short
    ''' <summary>
    ''' Dates and the hour are plain text, so no format is enforced and empty text is the starting
    ''' value.
    ''' </summary>
    Private mDataFase As String
    Private mDataAudiencia As String
    Private mHoraAudiencia As String
    Private mCodMotivo As Short
    Private mObservacao As String

    Public Sub New()
        mProcesso = ""
        mDataFase = ""
        mDataAudiencia = ""
        mHoraAudiencia = ""
        mObservacao = ""
    End Sub

    Public Property Processo() As String
        Get
            Processo = mProcesso
        End Get
        Set(ByVal Value As String)
            mProcesso = Value
        End Set
    End Property
    Public Property CodFase() As Short
        Get
            CodFase = mCodFase
        End Get
        Set(ByVal Value As Short)
            mCodFase = Value
        End Set
    End Property
    Public Property DataFase() As String
        Get
            DataFase = mDataFase
        End Get
        Set(ByVal Value As String)
            mDataFase = Value
        End Set
    End Property
    Public Property DataAudiencia() As String
        Get
            DataAudiencia = mDataAudiencia
        End Get
        Set(ByVal Value As String)
            mDataAudiencia = Value
        End Set
    End Property
    Public Property HoraAudiencia() As String
        Get
            HoraAudiencia = mHoraAudiencia
        End Get
        Set(ByVal Value As String)
            mHoraAudiencia = Value
        End Set
    End Property
    Public Property CodMotivo() As Short
        Get
            CodMotivo = mCodMotivo
        End Get
        Set(ByVal Value As Short)
            mCodMotivo = Value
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
