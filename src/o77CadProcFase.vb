Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.CRVB6Collection
Imports VBLibrary.VB6Methods


''' <summary>
''' Reads, inserts, updates and deletes process phase rows in the CPJ_PROCESSO_FASE table through an
''' ADO connection supplied by the caller. A caller must set BDConexao and BDClasse before any data
''' method, or each method raises error 1002 or 1020. Every command is written with $[, % and @
''' markers around its values and passed to CR77Lib.oSQL.CR_Traduz. When that call succeeds, the SQL
''' in CR_SQLGerado is executed; when it fails, the method raises 1019. Carrega fills the Fases
''' collection with o77ProcFase objects, which Item and Contador then read; Inclui and Edita check
''' the row key first through BuscaChave.
''' </summary>
Friend Class o77CadProcFase
	Implements System.IDisposable
#Region "VBEH - Error Handler (Start)"
	
	#Const ERROR_HANDLER_ENABLED = 1	'0 = Inactive        1 = Active
	#If ERROR_HANDLER_ENABLED = 1 Then
	'---------------------------------------------------------------------------------------
	' Required Constants
	'---------------------------------------------------------------------------------------
	' Caution: 'ctObj' should not be changed once compilation begins...
	Private Const ctObj As String = "o77CadProcFase:"
	''' <summary>
	''' Passed as the fourth argument of every Err.Raise in the class.
	''' </summary>
	Private Const ctErr As String = "HUMANUS"
	'---------------------------------------------------------------------------------------
	#End If

#End Region
	
	''' <summary>
	''' Holds the last error number raised for a key check: 15 from Inclui, 45 from Edita.
	''' </summary>
	Private mCodErro As Integer
	Private mDescErro As String = ""
	Private mTipoErro As Short
	
	Private mCnx As ADODB.Connection = Nothing
	Private mDset As ADODB.Recordset = Nothing
	
	Private mFases As Collection
	Private mOrdemSet As Short
	
	''' <summary>
	''' A value of -1 means BDClasse has not been set yet, and every data method raises 1020 while
	''' it stays -1.
	''' </summary>
	Private mTipoBanco As Short = -1
	
	''' <summary>
	''' The connection is only stored and handed back here; the class never opens or closes it.
	''' </summary>
	Public Property BDConexao() As ADODB.Connection
		Get
			BDConexao = mCnx
		End Get
		Set(ByVal pCnx As ADODB.Connection)
			' The new object is replaced at once by pCnx, so mCnx ends up as the caller's own
			' connection.
			mCnx = New ADODB.Connection
			mCnx = pCnx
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
	
	''' <summary>
	''' This is Nothing until the first Carrega, and each Carrega replaces it with a new collection.
	''' </summary>
	Public ReadOnly Property Fases() As Collection
		Get
			Fases = mFases
		End Get
	End Property
	
	Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77ProcFase
		Get
			'--- Acesso ao item de uma collection....
			Item = mFases.Item(pIndice)
		End Get
	End Property
	
	''' <summary>
	''' Reads the count of the collection built by the last Carrega, so it fails if Carrega has
	''' never run.
	''' </summary>
	Public ReadOnly Property Contador() As Short
		Get
			'--- Retorna quantidade de itens no Set....
			Contador = mFases.Count
		End Get
	End Property
	
	''' <summary>
	''' Rebuilds mFases from the database. When pTipo &gt; 0 it loads only the phase matching
	''' pNumero, pTipo and pDataFase. Otherwise it loads every phase of pNumero and ignores
	''' pDataFase.
	''' </summary>
	Public Sub Carrega(ByVal pNumero As String, ByVal pDataFase As String, ByVal pTipo As Short)
		Dim lFase As o77ProcFase
		Dim lCriterio As String = ""
		
		'--- Verifica existencia de conexao....
		If mCnx Is Nothing Then
			VB.Err.Raise(1002, "o77CadProcFase:Carrega", Nothing, ctErr)
		End If
		
		'--- Verifica existencia de tipo do banco....
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, "o77CadProcFase:Carrega", Nothing, ctErr)
		End If
		
		'--- Cria novo Recordset para leitura no banco....
		mDset = Nothing
        mDset = New ADODB.Recordset
		'--- Cria nova Collection....
		If Not mFases Is Nothing Then
			' The old collection is dropped rather than emptied, so objects a caller already holds
			' from it are not touched.
			mFases = Nothing
		End If
		mFases = New Collection

		'--- Cria a clausula "where"....
		VB.Err.Clear()
		lCriterio = "SELECT * FROM CPJ_PROCESSO_FASE"
		lCriterio = lCriterio & " WHERE Numero =$[" & pNumero & "]"
		
		' For example, pTipo = 0 with pNumero "123" builds "SELECT * FROM CPJ_PROCESSO_FASE WHERE
		' Numero =$[123] Order By DataFase,TipoFase" before translation.
		If pTipo > 0 Then
			lCriterio = lCriterio & " AND TipoFase = %" & pTipo
			lCriterio = lCriterio & " AND DataFase = @" & pDataFase
		Else
			lCriterio = lCriterio & " Order By DataFase,TipoFase"
		End If
		
		With CR77Lib.oSQL
			'-- Traduz chamada para o banco origem....
			If .CR_Traduz(lCriterio, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				VB.Err.Raise(1019, "o77CadProcFase:Carrega", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
		
		'--- Roda recordset....
		Do While Not mDset.EOF
			lFase = New o77ProcFase
			'-- Monta objeto....

			lFase.Numero = "" & mDset.Fields("numero").Value
			' The 0 prefix makes a null TipoFase give "0", which is then converted on assignment
			' under Option Strict Off.
			lFase.TipoFase = 0 & mDset.Fields("TipoFase").Value
			lFase.DataFase = "" & mDset.Fields("DataFase").Value

			lFase.Observacao1 = "" & mDset.Fields("Observacao1").Value
			lFase.Observacao2 = "" & mDset.Fields("Observacao2").Value
			lFase.Observacao3 = "" & mDset.Fields("Observacao3").Value
			lFase.Observacao4 = "" & mDset.Fields("Observacao4").Value
			lFase.Observacao5 = "" & mDset.Fields("Observacao5").Value
			lFase.Observacao6 = "" & mDset.Fields("Observacao6").Value

			'--- Aloca objeto em Collection....
			mFases.Add(lFase)
			
			'--- Próxima ocorrencia do resultset....
			mDset.MoveNext()
			DoEvents6()
			
		Loop 
		
		' The recordset is closed after the last row, so mDset is Nothing again whenever Carrega
		' returns normally.
		mDset.Close()
		mDset = Nothing
	End Sub
	
	''' <summary>
	''' Inserts one phase row built from pObjeto. If BuscaChave finds a row with the same Numero,
	''' TipoFase and DataFase, it raises error 15 before any insert.
	''' </summary>
	Public Sub Inclui(ByVal pObjeto As o77ProcFase)
		Dim lComando As String = ""
		'--- Verifica existencia de conexao....
		If mCnx Is Nothing Then
			VB.Err.Raise(1002, "o77CadProcFase:Inclui", Nothing, ctErr)
		End If
		
		'--- Verifica existencia de tipo do banco....
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, "o77CadProcFase:Inclui", Nothing, ctErr)
		End If

		'--- Verifica se chave já existe....
		If BuscaChave(pObjeto.Numero, pObjeto.TipoFase, pObjeto.DataFase) Then
			mCodErro = 15
			VB.Err.Raise(mCodErro, "o77CadProcFase:Inclui", Nothing, ctErr)
		End If

		'--- Monta comando sql de inclusao....
		lComando = "INSERT INTO CPJ_PROCESSO_FASE("
		lComando = lComando & "Numero,TipoFase,DataFase, Observacao1, Observacao2, Observacao3, Observacao4, Observacao5, Observacao6)"
		lComando = lComando & " VALUES ("
		
		With pObjeto
            lComando = lComando & "$[" & .Numero & "],"

			lComando = lComando & "%" & .TipoFase & ","
			' A blank or all-space DataFase is written as NULL rather than as an @ value.
			If Trim(.DataFase) = "" Then
				lComando = lComando & "NULL" & ","
			Else
				lComando = lComando & "@" & .DataFase & ","
			End If
			
			
			lComando = lComando & "$[" & .Observacao1 & "],"
			lComando = lComando & "$[" & .Observacao2 & "],"
			lComando = lComando & "$[" & .Observacao3 & "],"
			lComando = lComando & "$[" & .Observacao4 & "],"
            lComando = lComando & "$[" & .Observacao5 & "],"
            lComando = lComando & "$[" & .Observacao6 & "])"
            
		End With
		
		'--- Executa sql....
		With CR77Lib.oSQL
			'-- Traduz chamada para o banco origem....
			If .CR_Traduz(lComando, False) Then
                mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, "o77CadProcFase:Inclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
	End Sub
	
	''' <summary>
	''' Rewrites only Observacao1 to Observacao6 of an existing row. Numero, TipoFase and DataFase
	''' act as the row key, so they cannot be changed through this method. If the key is not found,
	''' it raises error 45.
	''' </summary>
	Public Sub Edita(ByVal pObjeto As o77ProcFase)
		Dim lComando As String = ""
		'--- Verifica existencia de conexao....
		If mCnx Is Nothing Then
			VB.Err.Raise(1002, "o77CadProcFase:Edita", Nothing, ctErr)
		End If
		
		'--- Verifica existencia de tipo do banco....
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, "o77CadProcFase:Edita", Nothing, ctErr)
		End If
		
		'--- Verifica se chave já existe....
		If Not BuscaChave(pObjeto.Numero, pObjeto.TipoFase, pObjeto.DataFase) Then
			mCodErro = 45
			VB.Err.Raise(mCodErro, "o77CadProcFase:Edita", Nothing, ctErr)
		End If
		
		'--- Monta comando sql de alteracao....
		With pObjeto
			lComando = "UPDATE CPJ_PROCESSO_FASE"
			lComando = lComando & " SET Observacao1=$[" & .Observacao1 & "],"
            lComando = lComando & "Observacao2 =$[" & .Observacao2 & "],"
            lComando = lComando & "Observacao3 =$[" & .Observacao3 & "],"
            lComando = lComando & "Observacao4 =$[" & .Observacao4 & "],"
            lComando = lComando & "Observacao5 =$[" & .Observacao5 & "],"
            lComando = lComando & "Observacao6 =$[" & .Observacao6 & "]"

			' The closing ] for Numero is added at the start of the next line, so these two lines
			' must be kept together.
			lComando = lComando & " WHERE Numero =$[" & .Numero
			lComando = lComando & "] AND TipoFase = %" & .TipoFase
			lComando = lComando & " AND DataFase = @" & .DataFase
			
		End With
		
		'--- Executa sql....
		With CR77Lib.oSQL
			'-- Traduz chamada para o banco origem....
			If .CR_Traduz(lComando, False) Then
                mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, "o77CadProcFase:Edita", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
	End Sub
	
	''' <summary>
	''' Returns True when at least one CPJ_PROCESSO_FASE row has this exact Numero, TipoFase and
	''' DataFase. It is used by Inclui and Edita for their existence checks.
	''' </summary>
	Private Function BuscaChave(ByVal pNumero As String, ByVal pTipoFase As Short, ByVal pDataFase As String) As Boolean
		Dim lDbsAux As ADODB.Recordset
		Dim lComando As String = ""
		
		'--- Verifica conexão....
		If mCnx Is Nothing Then
			VB.Err.Raise(1002, "o77CadProcFase:BuscaChave", Nothing, ctErr)
		End If
		
		'--- Verifica existencia de tipo do banco....
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, "o77CadProcFase:BuscaChave", Nothing, ctErr)
		End If
		
		'--- Monta comando Sql para buscar a chave....
		lComando = "SELECT * FROM CPJ_PROCESSO_FASE"

		lComando = lComando & " WHERE Numero =$[" & pNumero & "]"
		lComando = lComando & " AND TipoFase = %" & pTipoFase
		lComando = lComando & " AND DataFase = @" & pDataFase


		'--- Executa comando Sql....
		With CR77Lib.oSQL
			'-- Traduz chamada para o banco origem....
			If .CR_Traduz(lComando, False) Then
                lDbsAux = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				VB.Err.Raise(1019, "o77CadProcFase:BuscaChave", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
		
		' Only whether a row exists matters; no field of the row is read.
		If lDbsAux.EOF Then
			BuscaChave = False
		Else
			BuscaChave = True
		End If
		
		' The lookup recordset is closed here because it is local and never stored in mDset.
		lDbsAux.Close()
		lDbsAux = Nothing
	End Function
	
	''' <summary>
	''' Deletes the phase row and then its rows in four related tables, with no existence check
	''' beforehand. Each DELETE runs as soon as it is translated. So when a later step raises 1019,
	''' the tables handled before it have already lost their rows.
	''' </summary>
	Public Sub Exclui(ByVal pObjeto As o77ProcFase)
		Dim lComando As String = ""
		'--- Verifica existencia de conexao....
		If mCnx Is Nothing Then
			VB.Err.Raise(1002, "o77CadProcFase:Exclui", Nothing, ctErr)
		End If
		
		'--- Verifica existencia de tipo do banco....
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, "o77CadProcFase:Exclui", Nothing, ctErr)
		End If
		
		'--- Monta comando sql de exclusao....
		With pObjeto
			
			lComando = "DELETE FROM CPJ_PROCESSO_FASE"

			lComando = lComando & " WHERE Numero =$[" & .Numero & "]"
			lComando = lComando & " AND TipoFase = %" & .TipoFase
			lComando = lComando & " AND DataFase = @" & .DataFase
			
		End With
		
		'--- Executa sql....
		With CR77Lib.oSQL
			'-- Traduz chamada para o banco origem....
			If .CR_Traduz(lComando, False) Then
                mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, "o77CadProcFase:Exclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
		
		With pObjeto
			' The related tables key their rows by Processo and CodFase instead of Numero and
			' TipoFase, but they take the same values from pObjeto.
			lComando = "DELETE FROM CPJ_FASE_AUDIENCIA"

			lComando = lComando & " WHERE Processo =$[" & .Numero & "]"
			lComando = lComando & " AND CodFase = %" & .TipoFase
			lComando = lComando & " AND DataFase = @" & .DataFase
			
		End With
		
		'--- Executa sql....
		With CR77Lib.oSQL
			'-- Traduz chamada para o banco origem....
			If .CR_Traduz(lComando, False) Then
                mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, "o77CadProcFase:Exclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
		
		With pObjeto
			' This statement matches its rows on the same three values as the CPJ_FASE_AUDIENCIA
			' delete.
			lComando = "DELETE FROM CPJ_FASE_BLOQUEIOBANCO"

			lComando = lComando & " WHERE Processo =$[" & .Numero & "]"
			lComando = lComando & " AND CodFase = %" & .TipoFase
			lComando = lComando & " AND DataFase = @" & .DataFase
			
		End With
		
		'--- Executa sql....
		With CR77Lib.oSQL
			'-- Traduz chamada para o banco origem....
			If .CR_Traduz(lComando, False) Then
                mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, "o77CadProcFase:Exclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
		
		With pObjeto
			' This statement matches its rows on the same three values as the CPJ_FASE_AUDIENCIA
			' delete.
			lComando = "DELETE FROM CPJ_FASE_BLOQUEIOBENS"

			lComando = lComando & " WHERE Processo =$[" & .Numero & "]"
			lComando = lComando & " AND CodFase = %" & .TipoFase
			lComando = lComando & " AND DataFase = @" & .DataFase
			
		End With
		
		'--- Executa sql....
		With CR77Lib.oSQL
			'-- Traduz chamada para o banco origem....
			If .CR_Traduz(lComando, False) Then
                mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, "o77CadProcFase:Exclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
		
		With pObjeto
			' This is the last of the four related tables; no other table is cleared for the
			' phase.
			lComando = "DELETE FROM CPJ_FASE_DEPJUDICIAL"

			lComando = lComando & " WHERE Processo =$[" & .Numero & "]"
			lComando = lComando & " AND CodFase = %" & .TipoFase
			lComando = lComando & " AND DataFase = @" & .DataFase
			
		End With
		
		'--- Executa sql....
		With CR77Lib.oSQL
			'-- Traduz chamada para o banco origem....
			If .CR_Traduz(lComando, False) Then
                mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, "o77CadProcFase:Exclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
		
	End Sub
	
#Region "VBEH - Error Handler (End)"
	
	#If ERROR_HANDLER_ENABLED = 1 Then
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	''' <summary>
	''' Drops the class's references to the recordset and the connection without closing the
	''' connection, which stays open for its owner. On Error Resume Next keeps teardown from
	''' raising.
	''' </summary>
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		mDset = Nothing
		mCnx = Nothing
	End Sub
	Public Sub New()
		MyBase.New()
        ' The initializer is empty, so a new instance starts with no connection, mTipoBanco at -1
        ' and no collection.
        Class_Initialize_VB6()
	End Sub
	Public Overloads Sub Dispose() Implements System.IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	''' <summary>
	''' The teardown is the same whether disposing is True or False.
	''' </summary>
	Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
	
	#End If
#End Region
End Class
