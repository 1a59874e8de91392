''' <summary>
''' Holds one pairing of a Processo key with a codAdvReclam value and a Preponderante number. The
''' constructor sets both strings to empty text, so the getters return empty text rather than
''' Nothing until a caller assigns Nothing, and Preponderante starts at 0.
''' </summary>
Friend Class o77AdvRec
    Const ctObj As String = "o77AdvRec"

    Private mProcesso As String
    Private mcodAdvReclam As String
    Private mPreponderante As Short

    Public Sub New()
        mProcesso = ""
        mcodAdvReclam = ""
    End Sub

    Public Property Processo() As String
        Get
            Processo = mProcesso
        End Get
        Set(ByVal Value As String)
            mProcesso = Value
        End Set
    End Property
    Public Property codAdvReclam() As String
        Get
            codAdvReclam = mcodAdvReclam
        End Get
        Set(ByVal Value As String)
            mcodAdvReclam = Value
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
End Class
