''' <summary>
''' Pairs a Processo with a codMotivoRelv, both plain text properties that start as empty text
''' rather than Nothing. Nothing is checked or looked up here.
''' </summary>
Friend Class o77MotRelv
    Const ctObj As String = "o77MotRelv"

    Private mProcesso As String
    Private mcodMotivoRelv As String

    Public Sub New()
        mProcesso = ""
        mcodMotivoRelv = ""
    End Sub

    Public Property Processo() As String
        Get
            Processo = mProcesso
        End Get
        Set(ByVal Value As String)
            mProcesso = Value
        End Set
    End Property
    Public Property codMotivoRelv() As String
        Get
            codMotivoRelv = mcodMotivoRelv
        End Get
        Set(ByVal Value As String)
            mcodMotivoRelv = Value
        End Set
    End Property
End Class
