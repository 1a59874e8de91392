Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Imports CR77Tipos
Imports CR77Lib

Class o77CadProcPrazo
	Implements System.IDisposable
	
	'ARQUIVO : o77CadProcPrazo.CLS
	'
	'DESCR.  : Objeto de cadastro da tabela CPJ_PROCESSO_PRAZO
	
	Private Const ctObj As String = "o77CadProcPrazo:"
	''' <summary>
	''' Passed in the fourth argument of every Err.Raise in the class, the help-file slot, alongside
	''' a source made of ctObj plus the method name.
	''' </summary>
	Private Const ctErr As String = "HUMANUS" 'objeto de erro padrao
	
	''' <summary>
	''' Set only just before raising 15 (row already exists) in Inclui or 45 (row not found) in
	''' Edita.
	''' </summary>
	Private mCodErro As Integer
	Private mDescErro As String = ""
	Private mTipoErro As Short
	''' <summary>
	''' Shared by every data method; each of them raises 1002 while it is Nothing, so BDConexao must
	''' be assigned first.
	''' </summary>
	Private mCnx As ADODB.Connection = Nothing
	Private mDset As ADODB.Recordset = Nothing
	''' <summary>
	''' Rebuilt from scratch on each Carrega; Item, Contador and Prazos read it, so they expect a
	''' prior Carrega.
	''' </summary>
	Private mPrazos As VB.Collection
	Private mOrdemSet As Short
	''' <summary>
	''' -1 means not yet set; every data method raises 1020 while it is still -1, so BDClasse must
	''' be assigned before any call.
	''' </summary>
	Private mTipoBanco As Short = -1
	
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
	
	Public ReadOnly Property Prazos() As VB.Collection
		Get
			'retorna ponteiro da collection
			Prazos = mPrazos
		End Get
	End Property
	
	''' <summary>
	''' The index goes straight to VB.Collection, which counts from 1, so valid values run from 1 to
	''' Contador.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77ProcPrazo
		Get
			Item = mPrazos.Item(pIndice)
		End Get
	End Property
	
	Public ReadOnly Property Contador() As Short
		Get
			Contador = mPrazos.Count()
		End Get
	End Property
	
	''' <summary>
	''' Fills mPrazos from CPJ_PROCESSO_PRAZO. A blank process code loads the whole table ordered by
	''' CodProcesso. Otherwise it filters on process, phase type and phase date. It adds the
	''' deadline code and publication date only when the deadline code is not blank. For example,
	''' ("P1", 2, d, "", x) ignores x and returns every deadline of that phase.
	''' </summary>
	Public Sub Carrega(ByVal pCodProcesso As String, ByVal pTipoFase As Short, ByVal pDataFase As String, ByVal pCodigoPrazo As String, ByVal pDataPublicacao As String)
		Dim vObjeto As o77ProcPrazo
		Dim wsql As String = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Carrega", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
			Err.Raise(1020, ctObj & "Carrega", , ctErr)
		End If
		
		' The fresh recordset is replaced by the one Execute returns, and it is released again
		' after the loop.
		mDset = Nothing
		mDset = New ADODB.Recordset
		
		If Not mPrazos Is Nothing Then
			mPrazos = Nothing
		End If
		
		mPrazos = New VB.Collection
		
		'limpar objeto Err
		Err.Clear()
		
		wsql = "SELECT * FROM CPJ_PROCESSO_PRAZO"
		
		If Trim(pCodProcesso) <> "" Then
			wsql = wsql & " WHERE CodProcesso =$[" & pCodProcesso & "]"
			wsql = wsql & " AND TipoFase = %" & pTipoFase
			wsql = wsql & " AND DataFase = @" & pDataFase
			If Trim(pCodigoPrazo) <> "" Then
				wsql = wsql & " AND CodigoPrazo =$[" & Trim(pCodigoPrazo) & "]"
				wsql = wsql & " AND DataPublicacao = @" & Trim(pDataPublicacao)
			End If
		Else
			' Only the unfiltered query is ordered; filtered results keep whatever order the
			' database returns.
			wsql = wsql & " ORDER BY CodProcesso "
		End If
		With oSQL
			' The text holds $[ ], % and @ markers that oSQL.CR_Traduz must resolve; only its
			' output CR_SQLGerado is executed, and a failed translation raises 1019 with the
			' message and the generated text.
			If .CR_Traduz(wsql) Then
				mDset = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				'dispara erro de Tradução de SQL
				Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
		
		Do While mDset.EOF = False
			vObjeto = New o77ProcPrazo
			' Prefixing "" turns a Null field into an empty string instead of an error.
			vObjeto.CodProcesso = "" & mDset.Fields.Item("CodProcesso").Value
			' Prefixing 0 concatenates and then converts: 3 gives "03" and so 3, while Null gives
			' "0" and so 0.
			vObjeto.TipoFase = 0 & mDset.Fields.Item("TipoFase").Value
			vObjeto.DataFase = "" & mDset.Fields.Item("DataFase").Value
			vObjeto.CodigoPrazo = "" & mDset.Fields.Item("CodigoPrazo").Value
			vObjeto.DataPublicacao = "" & mDset.Fields.Item("DataPublicacao").Value
			vObjeto.DataVencimento = "" & mDset.Fields.Item("DataVencimento").Value
			vObjeto.DataProtocolo = "" & mDset.Fields.Item("DataProtocolo").Value
			mPrazos.Add(vObjeto)
			mDset.MoveNext()
			DoEvents6()
		Loop 
		mDset.Close()
		
		'libera o objeto recordset
		mDset = Nothing
	End Sub
	
	''' <summary>
	''' Inserts one deadline row. It first checks the five key columns through BuscaChave and raises
	''' 15 if a match exists. It then writes all seven columns; codes and TipoFase are always
	''' written, while each blank date becomes NULL.
	''' </summary>
	Public Sub Inclui(ByVal pObjeto As o77ProcPrazo)
		Dim wsql As String = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Inclui", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
			Err.Raise(1020, ctObj & "Inclui", , ctErr)
		End If
		
		'busca se objeto já existe
		If BuscaChave(pObjeto.CodProcesso, pObjeto.TipoFase, pObjeto.DataFase, pObjeto.CodigoPrazo, pObjeto.DataPublicacao) Then
			mCodErro = 15 'objeto já existe
			Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
		End If
		
		wsql = "INSERT INTO CPJ_PROCESSO_PRAZO("
		wsql = wsql & "CodProcesso,"
		wsql = wsql & "TipoFase,"
		wsql = wsql & "DataFase,"
		wsql = wsql & "CodigoPrazo,"
		wsql = wsql & "DataPublicacao,"
		wsql = wsql & "DataVencimento,"
		wsql = wsql & "DataProtocolo)"
		wsql = wsql & " VALUES ("
		
		With pObjeto
			'validação dos dados antes da gravação
			
			wsql = wsql & "$[" & .CodProcesso & "],"
			
			wsql = wsql & "%" & .TipoFase & ","
			
			' Only blank or space-only dates become NULL here; any other text is passed on with
			' the @ marker unchanged.
			If Trim(.DataFase) = "" Then
				wsql = wsql & "NULL,"
			Else
				wsql = wsql & "@" & .DataFase & ","
			End If
			
			wsql = wsql & "$[" & .CodigoPrazo & "],"
			
			If Trim(.DataPublicacao) = "" Then
				wsql = wsql & "NULL,"
			Else
				wsql = wsql & "@" & .DataPublicacao & ","
			End If
			
			If Trim(.DataVencimento) = "" Then
				wsql = wsql & "NULL,"
			Else
				wsql = wsql & "@" & .DataVencimento & ","
			End If
			
			If Trim(.DataProtocolo) = "" Then
				wsql = wsql & "NULL)"
			Else
				wsql = wsql & "@" & .DataProtocolo & ")"
			End If
		End With
		
		With oSQL
			If .CR_Traduz(wsql) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				'dispara erro de Tradução de SQL
				Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
	End Sub
	
	''' <summary>
	''' Changes only DataVencimento and DataProtocolo of an existing row; the five key columns
	''' locate the row and are never changed. It raises 45 if BuscaChave finds no match.
	''' </summary>
	Public Sub Edita(ByVal pObjeto As o77ProcPrazo)
		Dim wsql As String = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Edita", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
			Err.Raise(1020, ctObj & "Edita", , ctErr)
		End If
		
		'busca se objeto já existe
		If Not BuscaChave(pObjeto.CodProcesso, pObjeto.TipoFase, pObjeto.DataFase, pObjeto.CodigoPrazo, pObjeto.DataPublicacao) Then
			mCodErro = 45 'objeto não existe
			Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
		End If
		
		With pObjeto
			
			'validação dos dados antes da gravação
			
			wsql = "UPDATE CPJ_PROCESSO_PRAZO SET "
			
			' Unlike Inclui, any value IsDate6 rejects, not only a blank one, is written as NULL.
			If IsDate6(.DataVencimento) = False Then
				wsql = wsql & "DataVencimento = " & "NULL" & ","
			Else
				wsql = wsql & "DataVencimento = " & "@" & .DataVencimento & ","
			End If
			
			If IsDate6(.DataProtocolo) = False Then
				wsql = wsql & "DataProtocolo = " & "NULL"
			Else
				wsql = wsql & "DataProtocolo = " & "@" & .DataProtocolo
			End If
			
			' Same five-column key as BuscaChave and Exclui, so the row checked is the row
			' updated.
			wsql = wsql & " WHERE CodProcesso =$[" & .CodProcesso & "]"
			wsql = wsql & " AND TipoFase = %" & .TipoFase
			wsql = wsql & " AND DataFase = @" & .DataFase
			wsql = wsql & " AND CodigoPrazo = $[" & .CodigoPrazo & "]"
			wsql = wsql & " AND DataPublicacao = @" & .DataPublicacao
			
		End With 
		
		With oSQL
			If .CR_Traduz(wsql) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				'dispara erro de Tradução de SQL
				Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
	End Sub
	
	''' <summary>
	''' Returns True when at least one row matches all five key values exactly; Inclui and Edita use
	''' it to guard the insert and the update.
	''' </summary>
	Private Function BuscaChave(ByVal pCodProcesso As String, ByVal pTipoFase As Short, ByVal pDataFase As String, ByVal pCodigoPrazo As String, ByVal pDataPublicacao As String) As Boolean
		Dim wSql As String = ""
		Dim wRst As ADODB.Recordset
		
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
			Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
		End If
		
		wSql = "SELECT * FROM CPJ_PROCESSO_PRAZO"
		wSql = wSql & " WHERE CodProcesso =$[" & pCodProcesso & "]"
		wSql = wSql & " AND TipoFase = %" & pTipoFase
		wSql = wSql & " AND DataFase = @" & pDataFase
		wSql = wSql & " AND CodigoPrazo =$[" & pCodigoPrazo & "]"
		wSql = wSql & " AND DataPublicacao = @" & pDataPublicacao
		
		With oSQL
			If .CR_Traduz(wSql) Then
				wRst = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				'dispara erro de Tradução de SQL
				Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
		
		' A recordset that is at EOF right after opening holds no matching row.
		If wRst.EOF Then
			BuscaChave = False
		Else
			BuscaChave = True
		End If
		
		wRst.Close()
		
		'libera o objeto recordset
		wRst = Nothing
	End Function
	
	''' <summary>
	''' Deletes by the five key columns without an existence check, so a key with no match runs the
	''' DELETE without raising here.
	''' </summary>
	Public Sub Exclui(ByVal pObjeto As o77ProcPrazo)
		Dim wsql As String = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Exclui", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
			Err.Raise(1020, ctObj & "Exclui", , ctErr)
		End If
		
		With pObjeto
			wsql = "DELETE FROM CPJ_PROCESSO_PRAZO"
			wsql = wsql & " WHERE CodProcesso =$[" & .CodProcesso & "]"
			wsql = wsql & " AND TipoFase = %" & .TipoFase
			wsql = wsql & " AND DataFase = @" & .DataFase
			wsql = wsql & " AND CodigoPrazo =$[" & .CodigoPrazo & "]"
			wsql = wsql & " AND DataPublicacao = @" & .DataPublicacao
		End With
		
		With oSQL
			If .CR_Traduz(wsql) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				'dispara erro de Tradução de SQL
				Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
	End Sub
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	''' <summary>
	''' Only drops the references; errors while doing so are ignored.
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
	''' Runs the terminate logic and then suppresses finalization, so cleanup happens only through
	''' this call.
	''' </summary>
	Public Overloads Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not checked; both paths run the same terminate logic.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
