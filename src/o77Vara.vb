''' <summary>
''' Holds a CodigoVara number with its Denominacao text as plain properties. Denominacao starts as
''' empty text and CodigoVara as 0, and neither is checked.
''' </summary>
Friend Class o77Vara
    Const ctObj As String = "o77Vara"

    Private mCodigoVara As Integer
    Private mDenominacao As String

    Public Sub New()
        mDenominacao = ""
    End Sub

    Public Property CodigoVara() As Integer
        Get
            CodigoVara = mCodigoVara
        End Get
        Set(ByVal Value As Integer)
            mCodigoVara = Value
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
End Class
