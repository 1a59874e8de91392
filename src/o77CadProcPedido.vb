Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
''' <summary>
''' Loads, inserts, updates and deletes rows of the CPJ_PROCESSO_PEDIDO table, keyed by Processo
''' plus codPedido, and holds loaded rows as o77ProcPedido objects in a collection. The caller must
''' set BDConexao and BDClasse before any data call, otherwise errors 1002 or 1020 are raised. Every
''' statement is built as text with $[ ] and # markers and passed to CR77Lib.oSQL.CR_Traduz, and
''' only CR_SQLGerado is executed. Observacao is stored across ten columns of 250 characters and
''' joined again on load. Inclui and Edita check the key first through BuscaChave.
''' </summary>
Friend Class o77CadProcPedido
	Implements IDisposable
	
	''' <summary>
	''' Prefix for error sources; each method writes its own full source text instead of using it.
	''' </summary>
	Private Const ctObj As String = "o77CadProcPedido:"
	
	''' <summary>
	''' Passed as the fourth Err.Raise argument, the help file slot, on every raised error.
	''' </summary>
	Private Const ctErr As String = "MITADEX"
	
	Private mCodErro As Integer
	Private mDescErro As String
	Private mTipoErro As Short
	
	Private mCnx As ADODB.Connection
	Private mDset As ADODB.Recordset
	
	Private mPedidos As Collection
	
	' propriedades
	Private mOrdemSet As Short
	''' <summary>
	''' Stays -1 until BDClasse is set; each data method raises 1020 while it is -1.
	''' </summary>
	Private mTipoBanco As Short
	
	''' <summary>
	''' Must hold an open connection before Carrega, Inclui, Edita or Exclui, or they raise 1002.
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
	
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			mTipoBanco = Value
		End Set
	End Property
	
	Public WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mOrdemSet = Value
		End Set
	End Property
	
	Public ReadOnly Property Pedidos() As Collection
		Get
			Pedidos = mPedidos
		End Get
	End Property
	
	''' <summary>
	''' Default property over the collection filled by Carrega; VB Collection indices start at 1, so
	''' valid values are 1 to Contador.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77ProcPedido
		Get
			Item = mPedidos.Item(pIndice)
		End Get
	End Property
	
	''' <summary>
	''' Reads mPedidos directly, so calling it before the first Carrega fails because the collection
	''' is still Nothing.
	''' </summary>
	Public ReadOnly Property Contador() As Short
		Get
			Contador = mPedidos.Count
		End Get
	End Property
	
	''' <summary>
	''' Replaces the collection with fresh objects on every call. A blank pProcesso loads all rows;
	''' pcodPedido filters only when pProcesso is also given. For example, ("", "P1") ignores P1 and
	''' returns the whole table, sorted by Processo.
	''' </summary>
	Public Sub Carrega(ByVal pProcesso As String, ByVal pcodPedido As String)
		Dim mParam As String
        Dim mObj As o77ProcPedido

		'verificar se foi setado a conexao com o banco
		If mCnx Is Nothing Then
			VB.Err.Raise(1002, "o77CadProcPedido:Carrega", , ctErr)
		End If
		
		'verificar se o tipo do banco foi setado
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, "o77CadProcPedido:Carrega", , ctErr)
		End If
		
		mDset = Nothing
		mDset = New ADODB.Recordset
		
		If Not mPedidos Is Nothing Then
			mPedidos = Nothing
		End If
		' A new collection is created even when no row matches, so Contador then returns 0 instead
		' of failing.
		mPedidos = New Collection
        
		VB.Err.Clear()

        'Monta a SQL
        mParam = "SELECT * FROM CPJ_PROCESSO_PEDIDO"
        If Trim(pProcesso) <> "" Then
            mParam = mParam & " WHERE Processo =$[" & pProcesso & "]"

            If Trim(pcodPedido) <> "" Then
                mParam = mParam & " AND codPedido =$[" & pcodPedido & "]"
            End If

        End If
        mParam = mParam & " ORDER BY Processo "


        ' If the translation fails, the raised description carries both the message and the
        ' generated text to help diagnose the statement.
        If Not CR77Lib.oSQL.CR_Traduz(mParam, False) Then
            VB.Err.Raise(1019, "o77CadProcPedido:Carrega", CR77Lib.oSQL.CR_MsgErro & vbNewLine & CR77Lib.oSQL.CR_SQLGerado, ctErr)
        End If

        'Cria o recordset com a SQL gerada.
        mDset = mCnx.Execute(CR77Lib.oSQL.CR_SQLGerado, , 0)

		While Not mDset.EOF
			
			mObj = New o77ProcPedido
            mObj.Processo = "" & mDset.Fields("Processo").Value
            mObj.codPedido = "" & mDset.Fields("codPedido").Value
			' Builds the text "0" followed by the field value, so an empty field still yields "0"
			' for the property to convert.
			mObj.ValorEstimado = 0 & mDset.Fields("ValorEstimado").Value
			mObj.Status = "" & mDset.Fields("Status").Value
			
			With mObj
                ' Joins Observacao1 to Observacao10 in order, which undoes the 250-character split
                ' done by Inclui and Edita.
                .Observacao = "" & mDset.Fields("Observacao1").Value & mDset.Fields("Observacao2").Value & mDset.Fields("Observacao3").Value & mDset.Fields("Observacao4").Value
				.Observacao = .Observacao & mDset.Fields("Observacao5").Value & mDset.Fields("Observacao6").Value & mDset.Fields("Observacao7").Value & mDset.Fields("Observacao8").Value
                .Observacao = .Observacao & mDset.Fields("Observacao9").Value & mDset.Fields("Observacao10").Value

			End With


            mPedidos.Add(mObj)

			'movendo para o proximo registro da classe selecionada
			mDset.MoveNext()
			VBLibrary.VB6Methods.DoEvents6()
		End While
        'fecha o recordset
        mDset.Close()

		mDset = Nothing
		
	End Sub
	
	''' <summary>
	''' Raises error 15 when a row with the same Processo and codPedido already exists, so no
	''' duplicate insert is sent.
	''' </summary>
	Public Sub Inclui(ByVal pObjeto As o77ProcPedido)
		Dim mSQL As String

        'verificar se foi setado a conexao com o banco
        If mCnx Is Nothing Then
            VB.Err.Raise(1002, "o77CadProcPedido:Inclui", , ctErr)
        End If

        'verificar se o tipo do banco foi setado
        If mTipoBanco = -1 Then
            VB.Err.Raise(1020, "o77CadProcPedido:Inclui", , ctErr)
        End If

        'verifica se ja existe 
		If BuscaChave(pObjeto.Processo, pObjeto.codPedido) Then
			'inclusao de um registro ja existente
			mCodErro = 15
			VB.Err.Raise(mCodErro, "o77CadProcPedido:Inclui", , ctErr)
		End If
		
        'Monta sql de inclusao
        mSQL = "INSERT INTO CPJ_PROCESSO_PEDIDO("
        mSQL = mSQL & "Processo,"
        mSQL = mSQL & "codPedido,"
        mSQL = mSQL & "ValorEstimado,"
        mSQL = mSQL & "Status,"
        mSQL = mSQL & "Observacao1,"
        mSQL = mSQL & "Observacao2,"
        mSQL = mSQL & "Observacao3,"
        mSQL = mSQL & "Observacao4,"
        mSQL = mSQL & "Observacao5,"
        mSQL = mSQL & "Observacao6,"
        mSQL = mSQL & "Observacao7,"
        mSQL = mSQL & "Observacao8,"
        mSQL = mSQL & "Observacao9,"
        mSQL = mSQL & "Observacao10)"
        mSQL = mSQL & " VALUES ("

        With pObjeto
            mSQL = mSQL & "$[" & .Processo & "],"
            mSQL = mSQL & "$[" & .codPedido & "],"
            ' The # marker precedes the value without $[ ] quoting, unlike the text fields.
            mSQL = mSQL & "#" & .ValorEstimado & ","
            mSQL = mSQL & "$[" & .Status & "],"
            ' Observacao is cut into ten 250-character pieces, keeping at most 2500 characters. A
            ' 600-character note fills Observacao1 with 1-250, Observacao2 with 251-500,
            ' Observacao3 with 501-600, and Mid returns empty text for the other seven.
            mSQL = mSQL & "$[" & VB.Left(.Observacao, 250) & "],"
            mSQL = mSQL & "$[" & VB.Mid(.Observacao, 251, 250) & "],"
            mSQL = mSQL & "$[" & VB.Mid(.Observacao, 501, 250) & "],"
            mSQL = mSQL & "$[" & VB.Mid(.Observacao, 751, 250) & "],"
            mSQL = mSQL & "$[" & VB.Mid(.Observacao, 1001, 250) & "],"
            mSQL = mSQL & "$[" & VB.Mid(.Observacao, 1251, 250) & "],"
            mSQL = mSQL & "$[" & VB.Mid(.Observacao, 1501, 250) & "],"
            mSQL = mSQL & "$[" & VB.Mid(.Observacao, 1751, 250) & "],"
            mSQL = mSQL & "$[" & VB.Mid(.Observacao, 2001, 250) & "],"
            mSQL = mSQL & "$[" & VB.Mid(.Observacao, 2251, 250) & "])"
        End With

        If Not CR77Lib.oSQL.CR_Traduz(mSQL, False) Then
            VB.Err.Raise(1019, "o77CadProcPedido:Inclui", CR77Lib.oSQL.CR_MsgErro & vbNewLine & CR77Lib.oSQL.CR_SQLGerado, ctErr)
        End If

        mCnx.Execute(CR77Lib.oSQL.CR_SQLGerado)
	End Sub
	
	''' <summary>
	''' Raises error 45 when the key is not found. Processo and codPedido appear only in the WHERE
	''' clause, so this method can never change a row's key.
	''' </summary>
	Public Sub Edita(ByVal pObjeto As o77ProcPedido)
        Dim mSQL As String

		'verificar se foi setado a conexao com o banco
		If mCnx Is Nothing Then
			VB.Err.Raise(1002, "o77CadProcPedido:Edita", , ctErr)
		End If
		
		'verificar se o tipo do banco foi setado
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, "o77CadProcPedido:Edita", , ctErr)
		End If


        'verifica se ja existe 
        If Not BuscaChave(pObjeto.Processo, pObjeto.codPedido) Then
            'edicao de um registro inexistente
            mCodErro = 45
            VB.Err.Raise(mCodErro, "o77CadProcPedido:Edita", , ctErr)
        End If

		'monta sql de alteracao
		With pObjeto
			mSQL = "UPDATE CPJ_PROCESSO_PEDIDO SET "
            ' Writes all ten note columns each time, so a shorter note clears the remaining
            ' columns with empty text.
            mSQL = mSQL & "ValorEstimado = #" & .ValorEstimado & ","
            mSQL = mSQL & "Status =$[" & .Status & "],"
            mSQL = mSQL & "Observacao1=$[" & VB.Left(.Observacao, 250) & "],"
            mSQL = mSQL & "Observacao2=$[" & VB.Mid(.Observacao, 251, 250) & "],"
            mSQL = mSQL & "Observacao3=$[" & VB.Mid(.Observacao, 501, 250) & "],"
            mSQL = mSQL & "Observacao4=$[" & VB.Mid(.Observacao, 751, 250) & "],"
            mSQL = mSQL & "Observacao5=$[" & VB.Mid(.Observacao, 1001, 250) & "],"
            mSQL = mSQL & "Observacao6=$[" & VB.Mid(.Observacao, 1251, 250) & "],"
            mSQL = mSQL & "Observacao7=$[" & VB.Mid(.Observacao, 1501, 250) & "],"
            mSQL = mSQL & "Observacao8=$[" & VB.Mid(.Observacao, 1751, 250) & "],"
            mSQL = mSQL & "Observacao9=$[" & VB.Mid(.Observacao, 2001, 250) & "],"
            mSQL = mSQL & "Observacao10=$[" & VB.Mid(.Observacao, 2251, 250) & "]"
            mSQL = mSQL & " WHERE Processo =$[" & .Processo & "]"
            mSQL = mSQL & " AND codPedido =$[" & .codPedido & "]"

		End With

        If Not CR77Lib.oSQL.CR_Traduz(mSQL, False) Then
            VB.Err.Raise(1019, "o77CadProcPedido:Edita", CR77Lib.oSQL.CR_MsgErro & vbNewLine & CR77Lib.oSQL.CR_SQLGerado, ctErr)
        End If

        mCnx.Execute(CR77Lib.oSQL.CR_SQLGerado)
	End Sub
	
	''' <summary>
	''' Checks for the key with its own local recordset, leaving mDset and the loaded collection
	''' untouched. It returns True when at least one row matches.
	''' </summary>
	Private Function BuscaChave(ByVal pProcesso As String, ByVal pcodPedido As String) As Boolean
        Dim mParam As String
        Dim mSet As ADODB.Recordset

		'verificar se foi setado a conexao com o banco
		If mCnx Is Nothing Then
			VB.Err.Raise(1002, "o77CadProcPedido:BuscaChave", , ctErr)
		End If
		
		'verificar se o tipo do banco foi setado
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, "o77CadProcPedido:BuscaChave", , ctErr)
		End If

        mParam = "SELECT * FROM CPJ_PROCESSO_PEDIDO"
        mParam = mParam & " WHERE Processo =$[" & pProcesso & "]"
        mParam = mParam & " AND codPedido =$[" & pcodPedido & "]"


        If Not CR77Lib.oSQL.CR_Traduz(mParam, False) Then
            VB.Err.Raise(1019, "o77CadProcPedido:BuscaChave", CR77Lib.oSQL.CR_MsgErro & vbNewLine & CR77Lib.oSQL.CR_SQLGerado, ctErr)
        End If

        'Cria o recordset com a SQL gerada.
        mSet = mCnx.Execute(CR77Lib.oSQL.CR_SQLGerado, , 0)

		If mSet.EOF Then
			BuscaChave = False
		Else
			BuscaChave = True
		End If
		
		mSet.Close()
		mSet = Nothing
		
	End Function
	
	''' <summary>
	''' Unlike Inclui and Edita, does not call BuscaChave, so a missing key is not reported here.
	''' </summary>
	Public Sub Exclui(ByVal pObjeto As o77ProcPedido)
		Dim mSQL As String
		
		'verificar se foi setado a conexao com o banco
		If mCnx Is Nothing Then
			VB.Err.Raise(1002, "o77CadProcPedido:Exclui", , ctErr)
		End If
		
		'verificar se o tipo do banco foi setado
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, "o77CadProcPedido:Exclui", , ctErr)
		End If
		
		'monta sql de exclusao
		With pObjeto
			mSQL = "DELETE FROM CPJ_PROCESSO_PEDIDO"
			mSQL = mSQL & " WHERE Processo =$[" & .Processo & "]"
            mSQL = mSQL & " AND codPedido =$[" & .codPedido & "]"
		End With

        If Not CR77Lib.oSQL.CR_Traduz(mSQL, False) Then
            VB.Err.Raise(1019, "o77CadProcPedido:Exclui", CR77Lib.oSQL.CR_MsgErro & vbNewLine & CR77Lib.oSQL.CR_SQLGerado, ctErr)
        End If

        mCnx.Execute(CR77Lib.oSQL.CR_SQLGerado)

	End Sub
	
    Private Sub Class_Initialize_VB6()
		
	End Sub
	
	
    ''' <summary>
    ''' Drops the references only; Close is not called on the connection, so the caller still
    ''' controls it. On Error Resume Next keeps teardown from raising.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
		'Destruindo a classe
        On Error Resume Next
		mDset = Nothing
		mCnx = Nothing
        
	End Sub
	
	Public Sub New()
		MyBase.New()
		mDescErro = ""
		mCnx = Nothing
		mDset = Nothing
		' -1 marks the database type as unset until BDClasse assigns it.
		mTipoBanco = -1
        Class_Initialize_VB6()
	End Sub
	
	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
    ''' <summary>
    ''' The disposing flag is not read; both paths run the same reference release.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
