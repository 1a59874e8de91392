' Keeps the CPJ_TIPO_FASE table in step with o77TipoFase objects: it loads rows into a Collection,
' inserts, updates and deletes single rows by Codigo, and finds the next free code. A caller must
' set BDConexao and BDClasse first, because every data method raises an error while the connection
' is Nothing or the class is still -1. Each statement is written with markers that
' CR77Lib.oSQL.CR_Traduz turns into the SQL actually run, read back from CR_SQLGerado. The free
' text Observacao is split across ten 250-character columns on write and joined again on read.
Option Strict Off
Option Explicit On

Friend Class o77CadTipoFase
    Implements IDisposable
    '
    'Constantes auxiliares
    Private Const ctObj As String = "o77CadTipoFase:"
    ''' <summary>
    ''' Passed in the HelpFile position of every Err.Raise, while ctObj plus the method name forms
    ''' the Source, e.g. "o77CadTipoFase:Carrega".
    ''' </summary>
    Private Const ctErr As String = "HUMANUS"
    '
    'Propriedades obrigatórias para todas as classes
    Private mCodErro As Integer
    Private mDescErro As String = ""
    Private mTipoErro As Short  'Pré-Definido
    '
    'Conexão ao Banco de Dados (única)
    Private mCnx As ADODB.Connection = Nothing
    '
    'Objeto Recordset para retorno (próprio da rotina)
    Private mDset As ADODB.Recordset = Nothing
    '
    'Coleção de Objetos
    Private mTiposFase As Collection
    '
    'Variáveis auxiliares e de instância
    Private mOrdemSet As Short
    ''' <summary>
    ''' -1 means the class was never set, and it is the only value the methods check.
    ''' </summary>
    Private mTipoBanco As Short = -1
    '
    Public Property BDConexao() As ADODB.Connection
        Get
            '
            Return mCnx
            '
        End Get
        Set
            '-------------------------------------------------
            mCnx = New ADODB.Connection

            mCnx = Value
            '
        End Set
    End Property
    '
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            '
            mTipoBanco = Value
            '
        End Set
    End Property
    '
    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            '
            mOrdemSet = Value
            '
        End Set
    End Property
    '
    Public ReadOnly Property TiposFase() As Collection
        Get
            '
            TiposFase = mTiposFase
            '
        End Get
    End Property
    '
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77TipoFase
        Get
            '
            Item = mTiposFase.Item(pIndice)
            '
        End Get
    End Property
    '
    Public ReadOnly Property Contador() As Short
        Get
            '
            Contador = mTiposFase.Count
            '
        End Get
    End Property
    '
    Public Sub Carrega(ByVal pCodigo As Short)
        '
        Dim mItem As o77TipoFase
        Dim mQueryString As String = ""
        '
        If mCnx Is Nothing Then
            ' The method needs a connection before anything else, so it raises at once when none
            ' was given.
            Err.Raise(1002, ctObj & "Carrega", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Carrega", , ctErr)
        End If
        '
        mDset = Nothing
        mDset = New ADODB.Recordset
        '
        If Not mTiposFase Is Nothing Then
            ' Each load starts a new Collection, so items from an earlier call never carry over.
            mTiposFase = Nothing
        End If
        mTiposFase = New Collection
        '
        Err.Clear()
        '
        mQueryString = "SELECT * FROM CPJ_TIPO_FASE"
        '
        If pCodigo > 0 Then
            ' A positive code loads at most that code's rows, while 0 or a negative code loads the
            ' whole table sorted by Codigo.
            mQueryString = mQueryString & " WHERE Codigo = %" & pCodigo
        Else
            mQueryString = mQueryString & " ORDER BY Codigo"
        End If
        '--
        With CR77Lib.oSQL
            If .CR_Traduz(mQueryString, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                ' The error text holds both the translator's message and the SQL it produced, to
                ' show which statement failed.
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        '
        '--
        '
        While Not mDset.EOF
            '
            mItem = New o77TipoFase
            '
            mItem.Codigo = (0 & mDset("Codigo").Value)
            ' Prefixing "0" stops a null code from failing and leaves a number as it is once
            ' converted, e.g. 7 becomes "07", read as 7.
            mItem.Denominacao = ("" & mDset("Denominacao").Value)
            mItem.CodInstancia = ("" & mDset("CodInstancia").Value)
            ' The ten Observacao columns are joined in order to rebuild the text that Inclui and
            ' Edita split into 250-character parts.
            mItem.Observacao = ("" & mDset("Observacao1").Value & _
                               mDset("Observacao2").Value & _
                               mDset("Observacao3").Value & _
                               mDset("Observacao4").Value)
            With mItem
                .Observacao = .Observacao & ((mDset("Observacao5").Value) & _
                                             (mDset("Observacao6").Value) & _
                                             (mDset("Observacao7").Value))
                .Observacao = .Observacao & ((mDset("Observacao8").Value) & _
                                             (mDset("Observacao9").Value) & _
                                             (mDset("Observacao10").Value))
            End With
            ' Items are added without a key, so Item reads them by 1-based position in load order.
            mTiposFase.Add(mItem)
            '
            mDset.MoveNext()
            '
            VBLibrary.VB6Methods.DoEvents6()
            '
        End While
        ' The recordset is closed and released once every row has been copied into objects.
        mDset.Close()
        mDset = Nothing
        '
    End Sub
    '
    Public Sub Inclui(ByVal pObjeto As o77TipoFase)
        '
        'Realizar os testes de validação dos dados à serem incluídos
        '
        Dim mQueryString As String = ""
        '
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Inclui", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Inclui", , ctErr)
        End If
        '
        'Validando chaves da tabela, não permitindo duplicidade
        If BuscaChave(pObjeto.Codigo) Then
            ' An existing row with the same Codigo stops the insert with error 15 before any SQL
            ' runs.
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If
        '
        mQueryString = "INSERT INTO CPJ_TIPO_FASE("
        ' The column list must stay in the same order as the VALUES built below.
        mQueryString = mQueryString & "Codigo,"
        mQueryString = mQueryString & "Denominacao,"
        mQueryString = mQueryString & "CodInstancia,"
        mQueryString = mQueryString & "Observacao1,"
        mQueryString = mQueryString & "Observacao2,"
        mQueryString = mQueryString & "Observacao3,"
        mQueryString = mQueryString & "Observacao4,"
        mQueryString = mQueryString & "Observacao5,"
        mQueryString = mQueryString & "Observacao6,"
        mQueryString = mQueryString & "Observacao7,"
        mQueryString = mQueryString & "Observacao8,"
        mQueryString = mQueryString & "Observacao9,"
        mQueryString = mQueryString & "Observacao10) "
        '
        mQueryString = mQueryString & " VALUES ("
        '
        With pObjeto
            '
            mQueryString = mQueryString & "%" & CShort(.Codigo) & ","
            ' Each text value passes through CR_fCheckTexto before it goes between the text
            ' markers.
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(.Denominacao) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(.CodInstancia) & "],"
            ' Observacao is cut into ten 250-character slices: a 600-character text fills
            ' Observacao1 with characters 1–250, Observacao2 with 251–500 and Observacao3 with
            ' 501–600, and the other columns get empty strings. Text past character 2500 is not
            ' stored.
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Left(.Observacao, 250)) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 251, 250)) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 501, 250)) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 751, 250)) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1001, 250)) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1251, 250)) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1501, 250)) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1751, 250)) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2001, 250)) & "],"
            mQueryString = mQueryString & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2251, 250)) & "])"
            '
        End With
        '
        With CR77Lib.oSQL
            If .CR_Traduz(mQueryString, False) Then
                ' The insert is sent straight to the connection, and no collection is refreshed,
                ' so Carrega must run again to see the new row.
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        '
    End Sub
    '
    Public Sub Edita(ByVal pObjeto As o77TipoFase)
        '
        'Realizar os testes de validação dos dados à serem editados
        '
        Dim mQueryString As String = ""
        '
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Edita", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Edita", , ctErr)
        End If
        '
        'Validando chaves da tabela, não permitindo duplicidade
        If Not (BuscaChave(pObjeto.Codigo)) Then
            ' Editing a code that has no row raises error 45 instead of running an update that
            ' would change nothing.
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If
        '
        With pObjeto
            '
            mQueryString = "UPDATE CPJ_TIPO_FASE SET "
            ' Codigo is left out of the SET list because it is only used to find the row.
            mQueryString = mQueryString & "Denominacao =$[" & CR77Lib.oLib.CR_fCheckTexto(.Denominacao) & "],"
            mQueryString = mQueryString & "CodInstancia =$[" & CR77Lib.oLib.CR_fCheckTexto(.CodInstancia) & "],"
            mQueryString = mQueryString & "Observacao1=$[" & CR77Lib.oLib.CR_fCheckTexto(Left(.Observacao, 250)) & "],"
            mQueryString = mQueryString & "Observacao2=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 251, 250)) & "],"
            mQueryString = mQueryString & "Observacao3=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 501, 250)) & "],"
            mQueryString = mQueryString & "Observacao4=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 751, 250)) & "],"
            mQueryString = mQueryString & "Observacao5=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1001, 250)) & "],"
            mQueryString = mQueryString & "Observacao6=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1251, 250)) & "],"
            mQueryString = mQueryString & "Observacao7=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1501, 250)) & "],"
            mQueryString = mQueryString & "Observacao8=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1751, 250)) & "],"
            mQueryString = mQueryString & "Observacao9=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2001, 250)) & "],"
            ' The last slice has no trailing comma because the WHERE clause comes next.
            mQueryString = mQueryString & "Observacao10=$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2251, 250)) & "]"
            '
            mQueryString = mQueryString & " WHERE Codigo = %" & CShort(.Codigo)
            '
        End With
        '
        With CR77Lib.oSQL
            If .CR_Traduz(mQueryString, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        '
    End Sub
    '
    Private Function BuscaChave(ByVal pCodigo As Short) As Boolean
        '
        Dim mDs As ADODB.Recordset
        ' BuscaChave is shared by Inclui and Edita, which read its answer in opposite ways: a hit
        ' blocks an insert but is needed for an edit.
        Dim mQueryString As String = ""
        '
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
        End If
        '
        mQueryString = "SELECT * FROM CPJ_TIPO_FASE"
        '
        mQueryString = mQueryString & " WHERE Codigo = %" & pCodigo
        '
        '--
        With CR77Lib.oSQL
            If .CR_Traduz(mQueryString, False) Then
                mDs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        '--
        BuscaChave = False
        '--
        If Not mDs.EOF Then
            ' Any returned row counts as found, so more than one row with the same code still
            ' returns True.
            BuscaChave = True
        End If
        '
        mDs.Close()
        ' The local recordset is closed and released before returning, so only the Boolean leaves
        ' the function.
        mDs = Nothing
        '
    End Function
    '
    Public Sub Exclui(ByVal pObjeto As o77TipoFase)
        '
        Dim mQueryString As String = ""
        '
        If mCnx Is Nothing Then
            ' Unlike Inclui and Edita, the delete does not call BuscaChave, so a code with no row
            ' runs the delete with no error.
            Err.Raise(1002, ctObj & "Exclui", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Exclui", , ctErr)
        End If
        '
        With pObjeto
            '
            mQueryString = "DELETE FROM CPJ_TIPO_FASE"
            '
            mQueryString = mQueryString & " WHERE Codigo = %" & CShort(.Codigo)
            '
        End With
        '
        With CR77Lib.oSQL
            If .CR_Traduz(mQueryString, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        '
    End Sub
    '
    Public Function Proximo() As Short
        '
        Dim mDs As ADODB.Recordset
        ' Proximo gives the highest Codigo plus one, for use as the code of a new item.
        Dim mQueryString As String = ""
        '
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Proximo", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Proximo", , ctErr)
        End If
        '
        Proximo = -1
        '
        mQueryString = "SELECT MAX(codigo) as M FROM CPJ_TIPO_FASE"
        '
        With CR77Lib.oSQL
            If .CR_Traduz(mQueryString, False) Then
                mDs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        '
        If Not mDs.EOF Then
            ' MAX over an empty table returns NULL, which gives 1 as the first code; with a
            ' highest code of 12 the result is 13.
            If IsDBNull(mDs("m").Value) Then
                Proximo = 1
            Else
                Proximo = (mDs("m").Value + 1)
            End If
        End If
        '
        mDs.Close()
        mDs = Nothing
        '
    End Function
    '
    Private Sub Class_Initialize_VB6()
    End Sub
    '
    Private Sub Class_Terminate_VB6()
        '
        On Error Resume Next
        '
        mDset = Nothing
        ' Only the references are dropped here, and On Error Resume Next keeps teardown from
        ' raising.
        mCnx = Nothing
        '
    End Sub
    '
    Public Sub New()
        MyBase.New()
        ' The routine kept from the class's initialize event is run from the constructor, though
        ' it does no work.
        Class_Initialize_VB6()
    End Sub
    '
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Dispose(True) has already done the cleanup, so finalization is not needed.
        GC.SuppressFinalize(Me)
    End Sub
    '
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is ignored, and both paths run the same reference cleanup.
        Class_Terminate_VB6()
    End Sub
End Class
