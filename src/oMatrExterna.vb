''' <summary>
''' Looks up a person's name (PESSOA_PESS) by CodPessoa. Retorno is 0 when found, 1 when not.
''' </summary>
Public Class oMatrExterna

    Private mBD As ADODB.Connection
    Private mTipoBanco As Short
    Private mCodPessoa As Integer
    ''' <summary>
    ''' Starts at 1, so Retorno reports not found until BuscaPessoa finds a name.
    ''' </summary>
    Private mRetorno As Short = 1
    Private mNomeExtenso As String = ""

    Public Property BD() As ADODB.Connection
        Get
            BD = mBD
        End Get
        Set(ByVal Value As ADODB.Connection)
            mBD = Value
        End Set
    End Property
    Public Property TipoBanco() As Short
        Get
            TipoBanco = mTipoBanco
        End Get
        Set(ByVal Value As Short)
            mTipoBanco = Value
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
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mRetorno
        End Get
    End Property
    Public ReadOnly Property NomeExtenso() As String
        Get
            NomeExtenso = mNomeExtenso
        End Get
    End Property

    Public Sub BuscaPessoa()
        ' Set CodPessoa first. The name comes from CR_fGetNomePessoa on oModObj, and mCodPessoa is
        ' the only field of this object the lookup uses.
        mNomeExtenso = oModObj.CR_fGetNomePessoa(mCodPessoa)
        ' An empty name counts as not found, so a person whose stored name is empty also gives 1.
        ' Each call overwrites both NomeExtenso and Retorno.
        mRetorno = If(mNomeExtenso = "", 1, 0)
    End Sub

End Class
