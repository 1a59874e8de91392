''' <summary>
''' Holds the settings of one e-mail type as plain in-memory values: identifying codes, a
''' description, flags, an attachment and ten text parts. Each property only reads or writes its own
''' backing field, with no validation, no database access and no link between fields.
''' </summary>
Public Class o77CadastroEmail

    Const ctObj As String = "o77CadastroEmail" 'nome da classe para a trilha de auditoria

    ''' <summary>
    ''' The string fields start as empty strings rather than Nothing, so reading a property before
    ''' it is set returns "", while the numeric fields start at 0.
    ''' </summary>
    Private mCodTipoEmail As String = ""
    Private mDescricao As String = ""
    Private mCodEmailCorp As String = ""
    Private mCodAssinatura As Integer
    ''' <summary>
    ''' Backed by Short even though the TipoEmail property is typed String.
    ''' </summary>
    Private mTipoEmail As Short
    Private mHabilitado As Short
    Private mAutomatico As Short
    Private mAnexoEmail As String = ""
    'Finalidade do email
    'exemplo, enviar para o Advogado, Para o Clinte, etc
    Private mTextoEmail1 As String = ""
    Private mTextoEmail2 As String = ""
    Private mTextoEmail3 As String = ""
    Private mTextoEmail4 As String = ""
    Private mTextoEmail5 As String = ""
    Private mTextoEmail6 As String = ""
    Private mTextoEmail7 As String = ""
    Private mTextoEmail8 As String = ""
    Private mTextoEmail9 As String = ""
    Private mTextoEmail10 As String = ""

    Public Property CodTipoEmail() As String
        Get
            CodTipoEmail = mCodTipoEmail
        End Get
        Set(ByVal Value As String)
            mCodTipoEmail = Value
        End Set
    End Property

    Public Property Descricao() As String
        Get
            Descricao = mDescricao
        End Get
        Set(ByVal Value As String)
            mDescricao = Value
        End Set
    End Property

    Public Property CodEmailCorp() As String
        Get
            CodEmailCorp = mCodEmailCorp
        End Get
        Set(ByVal Value As String)
            mCodEmailCorp = Value
        End Set
    End Property
    Public Property CodAssinatura() As Integer
        Get
            CodAssinatura = mCodAssinatura
        End Get
        Set(ByVal Value As Integer)
            mCodAssinatura = Value
        End Set
    End Property

    ''' <summary>
    ''' Set converts the text to Short and Get converts it back, so "07" reads back as "7"; text
    ''' that is not numeric or is outside the Short range fails at the assignment.
    ''' </summary>
    Public Property TipoEmail() As String
        Get
            TipoEmail = mTipoEmail
        End Get
        Set(ByVal Value As String)
            mTipoEmail = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as Short; no particular values are checked or required here, and the same holds for
    ''' Automatico.
    ''' </summary>
    Public Property Habilitado() As Short
        Get
            Habilitado = mHabilitado
        End Get
        Set(ByVal Value As Short)
            mHabilitado = Value
        End Set
    End Property

    Public Property Automatico() As Short
        Get
            Automatico = mAutomatico
        End Get
        Set(ByVal Value As Short)
            mAutomatico = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as a single string that nothing here parses or checks.
    ''' </summary>
    Public Property AnexoEmail() As String
        Get
            AnexoEmail = mAnexoEmail
        End Get
        Set(ByVal Value As String)
            mAnexoEmail = Value
        End Set
    End Property
    ''' <summary>
    ''' The ten TextoEmail slots are independent, and nothing here joins or splits them, so any
    ''' ordering or length limit among them is up to callers.
    ''' </summary>
    Public Property TextoEmail1() As String
        Get
            TextoEmail1 = mTextoEmail1
        End Get
        Set(ByVal Value As String)
            mTextoEmail1 = Value
        End Set
    End Property
    Public Property TextoEmail2() As String
        Get
            TextoEmail2 = mTextoEmail2
        End Get
        Set(ByVal Value As String)
            mTextoEmail2 = Value
        End Set
    End Property
    Public Property TextoEmail3() As String
        Get
            TextoEmail3 = mTextoEmail3
        End Get
        Set(ByVal Value As String)
            mTextoEmail3 = Value
        End Set
    End Property
    Public Property TextoEmail4() As String
        Get
            TextoEmail4 = mTextoEmail4
        End Get
        Set(ByVal Value As String)
            mTextoEmail4 = Value
        End Set
    End Property
    Public Property TextoEmail5() As String
        Get
            TextoEmail5 = mTextoEmail5
        End Get
        Set(ByVal Value As String)
            mTextoEmail5 = Value
        End Set
    End Property
    Public Property TextoEmail6() As String
        Get
            TextoEmail6 = mTextoEmail6
        End Get
        Set(ByVal Value As String)
            mTextoEmail6 = Value
        End Set
    End Property
    Public Property TextoEmail7() As String
        Get
            TextoEmail7 = mTextoEmail7
        End Get
        Set(ByVal Value As String)
            mTextoEmail7 = Value
        End Set
    End Property
    Public Property TextoEmail8() As String
        Get
            TextoEmail8 = mTextoEmail8
        End Get
        Set(ByVal Value As String)
            mTextoEmail8 = Value
        End Set
    End Property
    Public Property TextoEmail9() As String
        Get
            TextoEmail9 = mTextoEmail9
        End Get
        Set(ByVal Value As String)
            mTextoEmail9 = Value
        End Set
    End Property
    Public Property TextoEmail10() As String
        Get
            TextoEmail10 = mTextoEmail10
        End Get
        Set(ByVal Value As String)
            mTextoEmail10 = Value
        End Set
    End Property
End Class
