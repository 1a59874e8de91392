Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class o77CadFaseBloqueioBens
	Implements IDisposable
	
	''' <summary>
	''' Prefix for the Source argument of every Err.Raise here, followed by the method name, such as
	''' "o77CadFaseBloqueioBens:Carrega". The constant below goes in the HelpFile argument of the
	''' same calls.
	''' </summary>
	Private Const ctObj As String = "o77CadFaseBloqueioBens:"
	Private Const ctErr As String = "HUMANUS"
	
	'Controle de Erros
	Dim mCodErro As Integer
	Dim mDescErro As String = ""
	Dim mTipoErro As Short
	
	''' <summary>
	''' The connection comes from the caller through BDConexao. Nothing here opens or closes it, and
	''' the class only drops its reference when disposed.
	''' </summary>
	Dim mCnx As ADODB.Connection = Nothing
	Dim mDset As ADODB.Recordset = Nothing
	''' <summary>
	''' Holds the o77FaseBloqueioBens objects read by the last Carrega. It stays Nothing until
	''' Carrega runs, so Item and Contador fail before the first load.
	''' </summary>
	Dim mBloqueios As Collection
	
	Dim mOrdemSet As Short
	''' <summary>
	''' -1 means no database type has been set yet. Each data method raises 1020 while it stays -1,
	''' so BDClasse must be assigned before Carrega, Inclui, Edita, BuscaChave or Exclui.
	''' </summary>
	Dim mTipoBanco As Short = -1
	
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
	
	''' <summary>
	''' Returns the live collection reference. A later Carrega builds a new collection, so a
	''' reference taken earlier keeps the old rows.
	''' </summary>
	Public ReadOnly Property Bloqueios() As Collection
		Get
			Bloqueios = mBloqueios
		End Get
	End Property
	
	''' <summary>
	''' VB Collection indexes start at 1, so valid values run from 1 to Contador.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77FaseBloqueioBens
		Get
			Item = mBloqueios.Item(pIndice)
		End Get
	End Property
	
	Public ReadOnly Property Contador() As Short
		Get
			Contador = mBloqueios.Count
		End Get
	End Property
	
	''' <summary>
	''' The fixed filter is process, phase code and phase date. If both pDataBloqueio and pNroBem
	''' are non-empty, the query narrows to that single block. If either is empty, both are ignored
	''' and every block of the phase is returned, sorted by block date and then asset number.
	''' </summary>
	Public Sub Carrega(ByVal pProcesso As String, ByVal pCodFase As Short, ByVal pDataBloqueio As String, ByVal pNroBem As String, ByVal pDataFase As String)
		
		'--------------------------------------------------------------------------------
		' objetivo: carrega lista de bloqueios de bens
		'--------------------------------------------------------------------------------
		Dim vObj As o77FaseBloqueioBens
		Dim vSQL As String = ""
		
		If (mCnx Is Nothing) Then
			VB.Err.Raise(1002, ctObj & "Carrega", , ctErr)
		End If
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, ctObj & "Carrega", , ctErr)
		End If
		
		' Each call discards the previous recordset and collection, so the list reflects only this
		' query.
		mDset = Nothing
		mDset = New ADODB.Recordset
		If Not mBloqueios Is Nothing Then
			mBloqueios = Nothing
		End If
		mBloqueios = New Collection
		
		VB.Err.Clear()
		
		vSQL = "SELECT * FROM CPJ_FASE_BLOQUEIOBENS"
		vSQL = vSQL & " WHERE Processo =$[" & pProcesso & "]"
		vSQL = vSQL & " AND CodFase = %" & pCodFase
		vSQL = vSQL & " AND DataFase = @" & pDataFase
		
		If pDataBloqueio <> "" And pNroBem <> "" Then 
			vSQL = vSQL & " AND DataBloqueio = @" & pDataBloqueio
			vSQL = vSQL & " AND NroBem = $[" & pNroBem & "]"
		Else
			vSQL = vSQL & " Order By DataBloqueio, NroBem "
		End If
		
		' The SQL is written with type markers: $[...] around text, % before the phase code, @
		' before dates and # before amounts. CR_Traduz turns it into CR_SQLGerado for the active
		' database. On failure, error 1019 carries the library message and the generated text.
		With CR77Lib.oSQL
			If .CR_Traduz(vSQL, False) = True Then
				mDset = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				VB.Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With
		
		Do While Not mDset.EOF
			
			vObj = New o77FaseBloqueioBens
			' Concatenating with "" turns a NULL field into an empty string instead of failing the
			' assignment.
			vObj.Processo = "" & mDset.Fields("Processo").Value
			' Prefixing "0" makes a NULL code become "0", and a value of 5 becomes "05"; both
			' convert to Short under Option Strict Off.
			vObj.CodFase = 0 & mDset.Fields("CodFase").Value
			vObj.DataFase = "" & mDset.Fields("DataFase").Value
			vObj.DataBloqueio = "" & mDset.Fields("DataBloqueio").Value
			vObj.NroBem = "" & mDset.Fields("NroBem").Value
			vObj.NomeBem = "" & mDset.Fields("NomeBem").Value
			vObj.NotaFiscal = "" & mDset.Fields("NotaFiscal").Value
			' The "0" prefix makes an empty formatted value convert to 0 rather than failing in
			' CDbl.
			vObj.ValorReal = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorReal").Value))
			vObj.ValorPenhorado = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorPenhorado").Value))
			vObj.DataBaixa = "" & mDset.Fields("DataBaixa").Value
			
			mBloqueios.Add(vObj)
			
			mDset.MoveNext()
			VBLibrary.VB6Methods.DoEvents6()
			
		Loop 
		
		' The recordset is closed and released after the loop. Only the collection keeps the data.
		mDset.Close()
		mDset = Nothing
		
	End Sub
	
	Public Sub Inclui(ByVal pObjeto As o77FaseBloqueioBens)
		
		'------------------------------------------------------------------------------------------
		'Metodo Inclui
		'------------------------------------------------------------------------------------------
		Dim vSQL As String = ""
		
		If (mCnx Is Nothing) Then
			VB.Err.Raise(1002, ctObj & "Inclui", , ctErr)
		End If
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, ctObj & "Inclui", , ctErr)
		End If
		
		' The five columns Processo, CodFase, DataFase, DataBloqueio and NroBem form the lookup
		' key. An existing row with the same key stops the insert with error 15.
		If BuscaChave(pObjeto.Processo, pObjeto.CodFase, pObjeto.DataFase, pObjeto.DataBloqueio, pObjeto.NroBem) = True Then
			mCodErro = 15
			VB.Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
		End If
		
		vSQL = "INSERT INTO CPJ_FASE_BLOQUEIOBENS("
		
		vSQL = vSQL & "Processo,"
		vSQL = vSQL & "CodFase,"
		vSQL = vSQL & "DataFase,"
		vSQL = vSQL & "DataBloqueio,"
		vSQL = vSQL & "NroBem,"
		vSQL = vSQL & "NomeBem,"
		vSQL = vSQL & "NotaFiscal,"
		vSQL = vSQL & "ValorReal,"
		vSQL = vSQL & "ValorPenhorado,"
		vSQL = vSQL & "DataBaixa)"
		
		vSQL = vSQL & " VALUES ("
		
		With pObjeto
			vSQL = vSQL & "$[" & .Processo & "],"
			vSQL = vSQL & "%" & .CodFase & ","
			' A date that is blank after trimming is written as NULL. Any other text is sent as a
			' date literal without further checks.
			If VB.Trim(.DataFase) = "" Then
				vSQL = vSQL & "NULL" & ","
			Else
				vSQL = vSQL & "@" & .DataFase & ","
			End If
			If VB.Trim(.DataBloqueio) = "" Then
				vSQL = vSQL & "NULL" & ","
			Else
				vSQL = vSQL & "@" & .DataBloqueio & ","
			End If
			vSQL = vSQL & "$[" & .NroBem & "],"
			vSQL = vSQL & "$[" & .NomeBem & "],"
			vSQL = vSQL & "$[" & .NotaFiscal & "],"
			vSQL = vSQL & "#" & .ValorReal & ","
			vSQL = vSQL & "#" & .ValorPenhorado & ","
			If VB.Trim(.DataBaixa) = "" Then
				vSQL = vSQL & "NULL" & ")"
			Else
				vSQL = vSQL & "@" & .DataBaixa & ")"
			End If
		End With
		
		With CR77Lib.oSQL
			If .CR_Traduz(vSQL, False) = True Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With
		
	End Sub
	
	Public Sub Edita(ByVal pObjeto As o77FaseBloqueioBens)
		
		'------------------------------------------------------------------------------------------
		'Metodo Edita
		'------------------------------------------------------------------------------------------
		Dim vSQL As String = ""
		
		If (mCnx Is Nothing) Then
			VB.Err.Raise(1002, ctObj & "Edita", , ctErr)
		End If
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, ctObj & "Edita", , ctErr)
		End If
		
		' Edita requires the row to exist and raises 45 otherwise.
		If BuscaChave(pObjeto.Processo, pObjeto.CodFase, pObjeto.DataFase, pObjeto.DataBloqueio, pObjeto.NroBem) = False Then
			mCodErro = 45
			VB.Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
		End If
		
		' Only the descriptive and amount columns change. The five key columns appear only in the
		' WHERE clause, so a key cannot be changed here; that takes Exclui followed by Inclui.
		vSQL = "UPDATE CPJ_FASE_BLOQUEIOBENS SET "
		
		With pObjeto
			
			vSQL = vSQL & "NomeBem =$[" & .NomeBem & "],"
			vSQL = vSQL & "NotaFiscal =$[" & .NotaFiscal & "],"
			vSQL = vSQL & "ValorReal = #" & .ValorReal & ","
			vSQL = vSQL & "ValorPenhorado = #" & .ValorPenhorado & ","
			' This branch uses a date test rather than the blank test in Inclui. For example,
			' "abc" becomes NULL here, while Inclui would send it as a date literal.
			If VBLibrary.VB6Methods.IsDate6(.DataBaixa) = False Then
				vSQL = vSQL & "DataBaixa = NULL"
			Else
				vSQL = vSQL & "DataBaixa = @" & .DataBaixa
			End If
			
			
			vSQL = vSQL & " WHERE Processo =$[" & .Processo & "]"
			vSQL = vSQL & " AND CodFase = %" & .CodFase
			vSQL = vSQL & " AND DataFase = @" & .DataFase
			vSQL = vSQL & " AND DataBloqueio = @" & .DataBloqueio
			vSQL = vSQL & " AND NroBem = $[" & .NroBem & "]"
			
		End With
		
		With CR77Lib.oSQL
			If .CR_Traduz(vSQL, False) = True Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With
		
	End Sub
	
	''' <summary>
	''' Returns True when at least one row matches all five key values. The recordset is opened only
	''' to test EOF and is closed before returning.
	''' </summary>
	Private Function BuscaChave(ByVal pProcesso As String, ByVal pCodFase As Short, ByVal pDataFase As String, ByVal pDataBloqueio As String, ByVal pNroBem As String) As Boolean
		
		'-------------------------------------------------------------------------------------
		'Metodo BuscaChave de acesso ao banco de dados
		'--------------------------------------------------------------------------------
		Dim vSQL As String = ""
		Dim vRst As ADODB.Recordset
		
		If (mCnx Is Nothing) Then
			VB.Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
		End If
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
		End If
		
		vSQL = "SELECT * FROM CPJ_FASE_BLOQUEIOBENS"
		vSQL = vSQL & " WHERE Processo =$[" & pProcesso & "]"
		vSQL = vSQL & " AND CodFase = %" & pCodFase
		vSQL = vSQL & " AND DataFase = @" & pDataFase
		vSQL = vSQL & " AND DataBloqueio = @" & pDataBloqueio
		vSQL = vSQL & " AND NroBem = $[" & pNroBem & "]"
		
		With CR77Lib.oSQL
			If .CR_Traduz(vSQL, False) = True Then
				vRst = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				VB.Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With
		
		If vRst.EOF Then
			BuscaChave = False
		Else
			BuscaChave = True
		End If
		
		vRst.Close()
		vRst = Nothing
		
	End Function
	
	''' <summary>
	''' No existence check is made before the delete, so a key with no matching row sends the same
	''' DELETE anyway.
	''' </summary>
	Public Sub Exclui(ByVal pObjeto As o77FaseBloqueioBens)
		
		'------------------------------------------------------------------------------------------
		'Metodo Exclui
		'------------------------------------------------------------------------------------------
		Dim vSQL As String = ""
		
		If (mCnx Is Nothing) Then
			VB.Err.Raise(1002, ctObj & "Exclui", , ctErr)
		End If
		If mTipoBanco = -1 Then
			VB.Err.Raise(1020, ctObj & "Exclui", , ctErr)
		End If
		
		With pObjeto
			vSQL = "DELETE FROM CPJ_FASE_BLOQUEIOBENS"
			vSQL = vSQL & " WHERE Processo =$[" & .Processo & "]"
			vSQL = vSQL & " AND CodFase = %" & .CodFase
			vSQL = vSQL & " AND DataFase = @" & .DataFase
			vSQL = vSQL & " AND DataBloqueio = @" & .DataBloqueio
			vSQL = vSQL & " AND NroBem = $[" & .NroBem & "]"
		End With
		
		With CR77Lib.oSQL
			If .CR_Traduz(vSQL, False) = True Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				VB.Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With
		
	End Sub
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	Private Sub Class_Terminate_VB6()
		' Errors are suppressed so that releasing references during disposal never raises.
		On Error Resume Next
		mDset = Nothing
		mCnx = Nothing
	End Sub
	
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub
	
	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	''' <summary>
	''' The disposing flag is not consulted. Both paths only release the recordset and connection
	''' references.
	''' </summary>
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
