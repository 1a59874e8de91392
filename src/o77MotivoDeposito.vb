''' <summary>
''' Carries a Short Codigo and its Denominacao text as plain get/set properties. The text starts
''' empty, the code starts at 0, and no lookup or check happens here.
''' </summary>
Friend Class o77MotivoDeposito
    Const ctObj As String = "o77MotivoDeposito"

    Private mCodigo As Short
    Private mDenominacao As String

    Public Sub New()
        mDenominacao = ""
    End Sub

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
End Class
