' Keeps a collection of CPJ_JUIZ rows and runs SQL against that table: load, insert, update,
' delete, key lookup and next free code. Before any database method runs, the caller must set
' BDConexao and BDClasse, and each method checks both first. Each statement is built as text with
' % and $[...] markers and passed to CR77Lib.oSQL.CR_Traduz. Only the text returned in
' CR_SQLGerado is executed on mCnx. Juizes, Item and Contador read the collection that the latest
' Carrega built, so Carrega must run before them.
Imports ADODB

Friend Class o77CadJuiz

    Implements System.IDisposable

    Const ctObj As String = "o77CadJuiz:"
    ''' <summary>
    ''' Passed as the fourth argument of every Err.Raise in this class, which is the help-file slot,
    ''' so callers can tell these errors apart.
    ''' </summary>
    Const ctErr As String = "HUMANUS"

    Private mCodErro As Integer
    Private mDescErro As String = ""

    Private mTipoErro As Short

    Private mCnx As ADODB.Connection = Nothing

    Private mDset As ADODB.Recordset = Nothing

    Private mJuizes As Collection

    Private mOrdemSet As Short

    ''' <summary>
    ''' -1 means BDClasse was never set. Every database method raises error 1020 while it still
    ''' holds -1.
    ''' </summary>
    Private mTipoBanco As Short = -1


    Public Property BDConexao() As Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal pData As Connection)
            mCnx = New ADODB.Connection
            mCnx = pData
        End Set
    End Property


    Public WriteOnly Property BDClasse() As Short
        Set(ByVal pData As Short)
            mTipoBanco = pData
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal pData As Short)
            mOrdemSet = pData
        End Set
    End Property

    Public ReadOnly Property Juizes() As Collection
        Get
            Juizes = mJuizes
        End Get
    End Property

    ' Retorna um obj da collection
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Juiz
        Get
            Item = mJuizes.Item(pIndice)
        End Get
    End Property

    Public ReadOnly Property Contador() As Short
        Get
            Contador = mJuizes.Count
        End Get
    End Property

    ''' <summary>
    ''' pCodigo &gt; 0 selects one code, narrowed by pCodVara when that is also &gt; 0. Otherwise
    ''' the call lists all rows, or only one vara's rows, ordered by Codigo. Each call throws away
    ''' the previous collection and builds a new one.
    ''' </summary>
    Public Sub Carrega(ByVal pCodigo As Short, Optional ByVal pCodVara As Short = 0)

        Dim sSQL As String = ""

        Dim oObj As o77Juiz


        ' Both guards run before any state changes, so a failed precondition leaves the old
        ' collection in place.
        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadJuiz:Carrega", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadJuiz:Carrega", , ctErr)
        End If

        mDset = Nothing
        mDset = New ADODB.Recordset

        If Not mJuizes Is Nothing Then
            mJuizes = Nothing
        End If

        mJuizes = New Collection

        Err.Clear()

        sSQL = "SELECT * FROM CPJ_JUIZ"

        ' Worked example: with Carrega(0, 3) the text becomes "SELECT * FROM CPJ_JUIZ WHERE
        ' CodigoVara = %3 ORDER BY Codigo ". With Carrega(5) it becomes "SELECT * FROM CPJ_JUIZ
        ' WHERE Codigo = %5".
        If pCodigo > 0 Then

            sSQL = sSQL & " WHERE Codigo = %" & pCodigo

            If pCodVara > 0 Then
                sSQL = sSQL & " AND CodigoVara = %" & pCodVara
            End If

        Else
            If pCodVara > 0 Then
                sSQL = sSQL & " WHERE CodigoVara = %" & pCodVara
            End If
            sSQL = sSQL & " ORDER BY Codigo "
        End If

        With CR77Lib.oSQL
            ' The SQL is executed only when CR_Traduz succeeds. On failure, the raised description
            ' carries CR_MsgErro and the generated text.
            If .CR_Traduz(sSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, "o77CadJuiz:Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        Do While Not mDset.EOF

            oObj = New o77Juiz

            ' Putting "0" in front makes a null field come out as "0". A value such as 12 becomes
            ' "012", which converts back to 12.
            oObj.Codigo = 0 & mDset.Fields("Codigo").Value
            oObj.Nome = "" & mDset.Fields("Nome").Value
            ' Observacao is rebuilt by joining the ten Observacao columns in order. This reverses
            ' the 250-character split done in Inclui and Edita.
            oObj.Observacao = "" & mDset.Fields("Observacao1").Value & mDset.Fields("Observacao2").Value & mDset.Fields("Observacao3").Value & mDset.Fields("Observacao4").Value
            With oObj
                .Observacao = .Observacao & (mDset.Fields("Observacao5").Value & mDset.Fields("Observacao6").Value & mDset.Fields("Observacao7").Value)
            End With
            oObj.Observacao = oObj.Observacao & (mDset.Fields("Observacao8").Value & mDset.Fields("Observacao9").Value & mDset.Fields("Observacao10").Value)
            oObj.CodigoVara = 0 & mDset.Fields("CodigoVara").Value

            mJuizes.Add(oObj)
            mDset.MoveNext()
            ' Yields to pending UI messages on every row, so a long load does not freeze the
            ' interface.
            VBLibrary.VB6Methods.DoEvents6()

        Loop

        mDset.Close()
        mDset = Nothing


    End Sub

    ''' <summary>
    ''' Raises error 15 when pObjeto.Codigo already exists. The insert is only attempted for a new
    ''' code.
    ''' </summary>
    Public Sub Inclui(ByVal pObjeto As o77Juiz)

        Dim sSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadJuiz:Inclui", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadJuiz:Inclui", , ctErr)
        End If

        If Me.BuscaChave(pObjeto.Codigo) Then
            mCodErro = 15
            Err.Raise(mCodErro, "o77CadJuiz:Inclui", , ctErr)
        End If

        With pObjeto

            sSQL = "INSERT INTO CPJ_JUIZ"
            sSQL = sSQL & "("
            sSQL = sSQL & "Codigo,"
            sSQL = sSQL & "Nome,"
            sSQL = sSQL & "Observacao1,"
            sSQL = sSQL & "Observacao2,"
            sSQL = sSQL & "Observacao3,"
            sSQL = sSQL & "Observacao4,"
            sSQL = sSQL & "Observacao5,"
            sSQL = sSQL & "Observacao6,"
            sSQL = sSQL & "Observacao7,"
            sSQL = sSQL & "Observacao8,"
            sSQL = sSQL & "Observacao9,"
            sSQL = sSQL & "Observacao10,"
            sSQL = sSQL & "CodigoVara"
            sSQL = sSQL & ")"
            sSQL = sSQL & " VALUES "
            sSQL = sSQL & "("
            sSQL = sSQL & "%" & .Codigo & ","
            ' Text values go through CR_fCheckTexto and are wrapped in $[...]. Numbers use the %
            ' marker.
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.Nome) & "],"
            ' Observacao is cut into ten 250-character slices, so only its first 2500 characters
            ' are stored. Example: a 600-character text fills Observacao1 (1-250), Observacao2
            ' (251-500) and Observacao3 (501-600). Mid returns an empty string for the later
            ' slices.
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Left(.Observacao, 250)) & "],"
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 251, 250)) & "],"
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 501, 250)) & "],"
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 751, 250)) & "],"
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1001, 250)) & "],"
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1251, 250)) & "],"
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1501, 250)) & "],"
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1751, 250)) & "],"
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2001, 250)) & "],"
            sSQL = sSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2251, 250)) & "],"
            sSQL = sSQL & "%" & .CodigoVara
            sSQL = sSQL & ")"

        End With

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                ' The statement returns no rows, so nothing is read back from this Execute.
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, "o77CadJuiz:Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub


    ''' <summary>
    ''' Raises error 45 when no row has pObjeto.Codigo. Codigo selects the row and is never changed;
    ''' every other column is overwritten.
    ''' </summary>
    Public Sub Edita(ByVal pObjeto As o77Juiz)

        Dim sSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadJuiz:Edita", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadJuiz:Edita", , ctErr)
        End If

        If Not Me.BuscaChave(pObjeto.Codigo) Then
            mCodErro = 45
            Err.Raise(mCodErro, "o77CadJuiz:Edita", , ctErr)
        End If

        With pObjeto
            sSQL = "UPDATE CPJ_JUIZ SET "
            sSQL = sSQL & "Nome =$[" & CR77Lib.oLib.CR_fCheckTexto(.Nome) & "],"
            ' Uses the same 250-character slicing as Inclui, so a shorter Observacao blanks the
            ' higher-numbered columns.
            sSQL = sSQL & "Observacao1=$[" & CR77Lib.oLib.CR_fCheckTexto(Left(.Observacao, 250)) & "],"
            sSQL = sSQL & "Observacao2=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 251, 250)) & "],"
            sSQL = sSQL & "Observacao3=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 501, 250)) & "],"
            sSQL = sSQL & "Observacao4=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 751, 250)) & "],"
            sSQL = sSQL & "Observacao5=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1001, 250)) & "],"
            sSQL = sSQL & "Observacao6=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1251, 250)) & "],"
            sSQL = sSQL & "Observacao7=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1501, 250)) & "],"
            sSQL = sSQL & "Observacao8=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1751, 250)) & "],"
            sSQL = sSQL & "Observacao9=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2001, 250)) & "],"
            sSQL = sSQL & "Observacao10=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2251, 250)) & "],"
            sSQL = sSQL & "CodigoVara = %" & .CodigoVara
            sSQL = sSQL & " WHERE Codigo = %" & .Codigo
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, "o77CadJuiz:Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns True when at least one row has the given code. It uses its own local recordset, so
    ''' mDset and the loaded collection stay untouched.
    ''' </summary>
    Private Function BuscaChave(ByVal pCodigo As Short) As Boolean

        Dim sSQL As String = ""

        Dim rBanco As ADODB.Recordset

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadJuiz:BuscaChave", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadJuiz:BuscaChave", , ctErr)
        End If

        sSQL = "SELECT * FROM CPJ_JUIZ"
        sSQL = sSQL & " WHERE Codigo = %" & pCodigo

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                rBanco = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, "o77CadJuiz:BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If rBanco.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If

        rBanco.Close()
        rBanco = Nothing

    End Function

    ''' <summary>
    ''' Deletes by Codigo alone and does not check that the row exists. Deleting a missing code runs
    ''' the DELETE without raising anything here.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77Juiz)

        Dim sSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadJuiz:Exclui", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadJuiz:Exclui", , ctErr)
        End If

        With pObjeto
            sSQL = "DELETE FROM CPJ_JUIZ"
            sSQL = sSQL & " WHERE Codigo = %" & .Codigo
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, "o77CadJuiz:Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With


    End Sub


    ''' <summary>
    ''' Returns MAX(Codigo) + 1, or 1 when the table is empty because MAX then yields NULL. Example:
    ''' highest code 7 gives 8. The -1 set below remains only if the query returns no row.
    ''' </summary>
    Public Function Proximo() As Short

        Dim rBanco As ADODB.Recordset

        Dim sSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadJuiz:Proximo", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadJuiz:Proximo", , ctErr)
        End If

        Proximo = -1

        sSQL = "SELECT MAX(Codigo) as M FROM CPJ_JUIZ"

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                rBanco = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, "o77CadJuiz:Proximo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If Not rBanco.EOF Then
            If IsDBNull(rBanco.Fields("M").Value) Then
                Proximo = 1
            Else
                ' The result is a Short, so a stored maximum of 32767 would give 32768 and fail on
                ' conversion.
                Proximo = rBanco.Fields("M").Value + 1
            End If
        End If

        rBanco.Close()
        rBanco = Nothing

    End Function

    Private Sub Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Only drops the references held in mDset and mCnx, and ignores any error while doing so. It
    ''' does not close the connection itself.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        mDset = Nothing
        mCnx = Nothing
    End Sub


    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Runs the same release whatever the value of disposing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Stops the finalizer after an explicit Dispose, since the references have already been
        ' released.
        GC.SuppressFinalize(Me)
    End Sub

End Class
