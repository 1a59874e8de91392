''' <summary>
''' Holds one pairing of a Processo key with a codAdvDefesa value and a Preponderante number. The
''' constructor sets both strings to empty text, so the getters return empty text rather than
''' Nothing until a caller assigns Nothing, and Preponderante starts at 0.
''' </summary>
Friend Class o77AdvDef
    Const ctObj As String = "o77AdvDef"

    Private mProcesso As String
    Private mcodAdvDefesa As String
    Private mPreponderante As Short

    Public Sub New()
        mProcesso = ""
        mcodAdvDefesa = ""
    End Sub

    Public Property Processo() As String
        Get
            Processo = mProcesso
        End Get
        Set(ByVal Value As String)
            mProcesso = Value
        End Set
    End Property
    Public Property codAdvDefesa() As String
        Get
            codAdvDefesa = mcodAdvDefesa
        End Get
        Set(ByVal Value As String)
            mcodAdvDefesa = Value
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
