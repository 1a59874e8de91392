Imports VB = Microsoft.VisualBasic
Imports ADODB
Friend Class o77CadFaseAudiencia
    Implements IDisposable
    'Variáveis de erro

    Private Const ctObj As String = "o77CadFaseAudiencia:"
    ''' <summary>
    ''' ctObj joined with the method name becomes the Source of every error this class raises, and
    ''' ctErr goes into the HelpFile argument of Err.Raise.
    ''' </summary>
    Private Const ctErr As String = "HUMANUS"

    ''' <summary>
    ''' Inclui and Edita store their error number here (15 for a duplicate key, 45 for a missing
    ''' row) just before raising it.
    ''' </summary>
    Private mCodErro As Integer
    Private mDescErro As String = ""
    Private mTipoErro As Short

    'Variáveis para tratar a conexão com o banco de dados
    Private mCnx As ADODB.Connection = Nothing
    ''' <summary>
    ''' Holds a recordset only while Carrega runs; Carrega closes it and sets it back to Nothing
    ''' after the last row.
    ''' </summary>
    Private mDset As ADODB.Recordset = Nothing

    ''' <summary>
    ''' Carrega replaces this collection on every call, so Item and Contador read Nothing until
    ''' Carrega has run at least once.
    ''' </summary>
    Private mFaseAudiencias As VB.Collection
    Private mOrdemSet As Short
    ''' <summary>
    ''' The value -1 means no database type has been set; every data method raises error 1020 while
    ''' it stays -1, so BDClasse must be set before any query.
    ''' </summary>
    Private mTipoBanco As Short = -1

    ''' <summary>
    ''' The caller owns the connection; the class keeps only a reference, and termination drops that
    ''' reference without closing the connection.
    ''' </summary>
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = New ADODB.Connection
            mCnx = Value
        End Set
    End Property
    WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property
    WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mOrdemSet = Value
        End Set
    End Property

    Public ReadOnly Property FaseAudiencias() As VB.Collection
        Get
            FaseAudiencias = mFaseAudiencias
        End Get
    End Property
    ''' <summary>
    ''' VB.Collection is 1-based, so valid indexes run from 1 to Contador; any other index makes the
    ''' collection raise an error.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77FaseAudiencia
        Get
            Item = mFaseAudiencias.Item(pIndice)
        End Get
    End Property
    Public ReadOnly Property Contador() As Short
        Get
            Contador = mFaseAudiencias.Count
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the collection from the table for one process, phase and phase date; an empty
    ''' pDataAudiencia loads every hearing of that phase in hearing-date order, otherwise only the
    ''' matching hearing.
    ''' </summary>
    Public Sub Carrega(ByVal pProcesso As String, ByVal pCodFase As Short, ByVal pDataAudiencia As String, ByVal pDataFase As String)
        Dim vObjeto As o77FaseAudiencia
        Dim vSQL As String = ""

        ' Both checks run before any state changes, so a missing connection or database type
        ' leaves the previous collection intact.
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Carrega", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Carrega", , ctErr)

        mDset = Nothing
        mDset = New ADODB.Recordset

        If mFaseAudiencias IsNot Nothing Then mFaseAudiencias = Nothing
        mFaseAudiencias = New VB.Collection

        'Montar o select de acordo com os parametros recebidos
        Err.Clear()

        ' The query is written with markers, $[...] around text, % before numbers and @ before
        ' dates, and CR_Traduz turns it into the SQL that actually runs.
        vSQL = "SELECT * FROM CPJ_FASE_AUDIENCIA"
        vSQL = vSQL & " WHERE Processo =$[" & pProcesso & "]"
        vSQL = vSQL & " AND CodFase = %" & CStr(pCodFase)
        vSQL = vSQL & " AND DataFase = @" & pDataFase

        ' With a hearing date the key is complete and at most one row is expected, so no ordering
        ' is added; without it the ORDER BY keeps the collection in date order.
        If pDataAudiencia <> "" Then
            vSQL = vSQL & " AND DataAudiencia = @" & pDataAudiencia
        Else
            vSQL = vSQL & " Order By DataAudiencia "
        End If

        With CR77Lib.oSQL
            ' When the translation fails, error 1019 is raised with the library message and the
            ' generated SQL, so no query is executed.
            If .CR_Traduz(vSQL, False) Then
                Me.mDset = Me.mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' Concatenating "" or 0 turns a Null field into an empty string or zero; a CodFase of 7
        ' becomes "07", which converts back to 7, while Null becomes "0", which converts to 0.
        While mDset.EOF = False
            vObjeto = New o77FaseAudiencia
            vObjeto.Processo = "" & mDset.Fields("Processo").Value
            vObjeto.CodFase = 0 & mDset.Fields("CodFase").Value
            vObjeto.DataFase = "" & mDset.Fields("DataFase").Value
            vObjeto.DataAudiencia = "" & mDset.Fields("DataAudiencia").Value
            vObjeto.HoraAudiencia = "" & mDset.Fields("HoraAudiencia").Value
            vObjeto.CodMotivo = 0 & mDset.Fields("CodMotivo").Value
            ' The six 250-character observation columns are joined back into one text, reversing
            ' the split done by Inclui and Edita.
            vObjeto.Observacao = "" & mDset.Fields("Observacao1").Value & mDset.Fields("Observacao2").Value & mDset.Fields("Observacao3").Value & mDset.Fields("Observacao4").Value
            With vObjeto
                .Observacao = .Observacao & (mDset.Fields("Observacao5").Value & mDset.Fields("Observacao6").Value)
            End With
            mFaseAudiencias.Add(vObjeto)
            mDset.MoveNext()
            ' Yields to the message loop after each row so long loads do not freeze the interface.
            VBLibrary.VB6Methods.DoEvents6()
        End While
        mDset.Close()
        mDset = Nothing
    End Sub
    ''' <summary>
    ''' Inserts one hearing after BuscaChave confirms that its full key is not already present; an
    ''' existing key raises error 15 and nothing is written.
    ''' </summary>
    Public Sub Inclui(ByVal pObjeto As o77FaseAudiencia)
        Dim vSQL As String = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Inclui", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Inclui", , ctErr)
        If Me.BuscaChave(pObjeto.Processo, pObjeto.CodFase, pObjeto.DataFase, pObjeto.DataAudiencia) = True Then
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If

        vSQL = "INSERT INTO CPJ_FASE_AUDIENCIA("
        vSQL = vSQL & "Processo,"
        vSQL = vSQL & "CodFase,"
        vSQL = vSQL & "DataFase,"
        vSQL = vSQL & "DataAudiencia,"
        vSQL = vSQL & "HoraAudiencia,"
        vSQL = vSQL & "CodMotivo,"
        vSQL = vSQL & "Observacao1,"
        vSQL = vSQL & "Observacao2,"
        vSQL = vSQL & "Observacao3,"
        vSQL = vSQL & "Observacao4,"
        vSQL = vSQL & "Observacao5,"
        vSQL = vSQL & "Observacao6)"
        vSQL = vSQL & " VALUES ("
        With pObjeto
            vSQL = vSQL & "$[" & .Processo & "],"
            vSQL = vSQL & "%" & CStr(.CodFase) & ","
            ' A blank date is stored as NULL, which is why BuscaChave tests IS NULL for blank
            ' dates.
            If Trim(.DataFase) = "" Then
                vSQL = vSQL & "NULL,"
            Else
                vSQL = vSQL & "@" & .DataFase & ","
            End If
            If Trim(.DataAudiencia) = "" Then
                vSQL = vSQL & "NULL,"
            Else
                vSQL = vSQL & "@" & .DataAudiencia & ","
            End If
            vSQL = vSQL & "$[" & .HoraAudiencia & "],"
            vSQL = vSQL & "%" & CStr(.CodMotivo) & ","
            ' The observation is cut into six 250-character slices; a 600-character text fills the
            ' first two columns completely, puts 100 characters in the third and leaves the rest
            ' empty, and text beyond 1500 characters is not stored.
            vSQL = vSQL & "$[" & VB.Left(.Observacao, 250) & "],"
            vSQL = vSQL & "$[" & VB.Mid(.Observacao, 251, 250) & "],"
            vSQL = vSQL & "$[" & VB.Mid(.Observacao, 501, 250) & "],"
            vSQL = vSQL & "$[" & VB.Mid(.Observacao, 751, 250) & "],"
            vSQL = vSQL & "$[" & VB.Mid(.Observacao, 1001, 250) & "],"
            vSQL = vSQL & "$[" & VB.Mid(.Observacao, 1251, 250) & "])"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Updates only the reason code, hearing time and observations of an existing row; the four key
    ''' fields select the row and cannot be changed here, and a missing key raises error 45.
    ''' </summary>
    Public Sub Edita(ByVal pObjeto As o77FaseAudiencia)
        Dim vSQL As String = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Edita", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Edita", , ctErr)

        If Me.BuscaChave(pObjeto.Processo, pObjeto.CodFase, pObjeto.DataFase, pObjeto.DataAudiencia) = False Then
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If

        With pObjeto
            vSQL = "UPDATE CPJ_FASE_AUDIENCIA SET "
            vSQL = vSQL & "CodMotivo = %" & CStr(.CodMotivo)
            vSQL = vSQL & ",HoraAudiencia = $[" & .HoraAudiencia & "],"
            vSQL = vSQL & "Observacao1=$[" & VB.Left(.Observacao, 250) & "],"
            vSQL = vSQL & "Observacao2=$[" & VB.Mid(.Observacao, 251, 250) & "],"
            vSQL = vSQL & "Observacao3=$[" & VB.Mid(.Observacao, 501, 250) & "],"
            vSQL = vSQL & "Observacao4=$[" & VB.Mid(.Observacao, 751, 250) & "],"
            vSQL = vSQL & "Observacao5=$[" & VB.Mid(.Observacao, 1001, 250) & "],"
            vSQL = vSQL & "Observacao6=$[" & VB.Mid(.Observacao, 1251, 250) & "]"

            vSQL = vSQL & "WHERE Processo = $[" & .Processo
            vSQL = vSQL & "] AND CodFase = %" & CStr(.CodFase)
            vSQL = vSQL & " AND DataFase = @" & .DataFase
            vSQL = vSQL & " AND DataAudiencia = @" & .DataAudiencia

            With CR77Lib.oSQL
                If .CR_Traduz(vSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
        End With
    End Sub
    ''' <summary>
    ''' Returns True when at least one row has the given key; blank dates are matched against NULL
    ''' rather than compared as values.
    ''' </summary>
    Private Function BuscaChave(ByVal pProcesso As String, ByVal pCodFase As Short, ByVal pDataFase As String, ByVal pDataAudiencia As String) As Boolean
        Dim vRst As ADODB.Recordset
        Dim vSQL As String = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "BuscaChave", , ctErr)

        vSQL = "SELECT * FROM CPJ_FASE_AUDIENCIA"
        vSQL = vSQL & " WHERE Processo =$[" & pProcesso & "]"
        vSQL = vSQL & " AND CodFase = %" & CStr(pCodFase)
        If Trim(pDataFase) = "" Then
            vSQL = vSQL & " AND DataFase IS NULL"
        Else
            vSQL = vSQL & " AND DataFase = @" & pDataFase
        End If
        If Trim(pDataAudiencia) = "" Then
            vSQL = vSQL & " AND DataAudiencia IS NULL"
        Else
            vSQL = vSQL & " AND DataAudiencia = @" & pDataAudiencia
        End If

        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                vRst = mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' A recordset that is at EOF right after opening holds no rows, so the key is free.
        If vRst.EOF = True Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If

        vRst.Close()
        vRst = Nothing

    End Function
    ''' <summary>
    ''' Deletes the rows matching the object's four key fields without first checking that they
    ''' exist.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77FaseAudiencia)
        Dim vSQL As String = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Exclui", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Exclui", , ctErr)

        With pObjeto
            vSQL = "DELETE FROM CPJ_FASE_AUDIENCIA"
            vSQL = vSQL & " WHERE Processo =$[" & .Processo & "]"
            vSQL = vSQL & " AND CodFase = %" & CStr(.CodFase)
            vSQL = vSQL & " AND DataFase = @" & .DataFase
            vSQL = vSQL & " AND DataAudiencia = @" & .DataAudiencia

            With CR77Lib.oSQL
                If .CR_Traduz(vSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
        End With

    End Sub

    Private Sub Class_Initialize_VB6()

    End Sub
    ''' <summary>
    ''' Errors are ignored so that releasing references during disposal cannot raise.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        mDset = Nothing
        mCnx = Nothing
    End Sub
    ''' <summary>
    ''' Runs the initialization routine so construction follows the same path as the class's own
    ''' initializer.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not consulted; both disposal paths simply release the recordset and
    ''' connection references.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
