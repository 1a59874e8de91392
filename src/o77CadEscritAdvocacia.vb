' Loads, inserts, updates and deletes law office rows in CPJ_ESCR_ADVOCACIA, and loads the lawyers
' of one office from CPJ_ADVOGADO, over an ADO connection given by the caller. The caller must set
' BDConexao and BDClasse first, because the load methods and BuscaChave raise 1002 or 1020 when
' either is missing. Each statement is built as text with % and $[...] markers and passed to
' oSQL.CR_Traduz. Only the text it returns in CR_SQLGerado is executed, and a False result raises
' 1019 with the message and the generated text. Loaded rows are kept in mEscritorios and
' mAdvogados, which Item, Contador and the collection properties read.
Option Strict Off
Option Explicit On

Imports ADODB
Friend Class o77CadEscritAdvocacia
	Implements System.IDisposable
	
	'--------------------------------------------------------------------------------
	' VB Class
	' Nome: o77CadEscritAdvocacia
	' Funcao: Define um escritorio de advocacia
	'--------------------------------------------------------------------------------
	
	Private Const ctErr As String = "HUMANUS"
	''' <summary>
	''' Prefixed to the method name to form the error Source of every raise in the class.
	''' </summary>
	Private Const ctObj As String = "o77CadEscritAdvocacia:"
	''' <summary>
	''' These three hold the number, description and HelpFile of the last error, captured in each
	''' Erro handler just before it raises the error again.
	''' </summary>
	Private mCodErro As Integer
	Private mDescricao As String
	Private mTipo As String
	
	Private mCnx As Connection
	''' <summary>
	''' Shared by Carrega and CarregaAdvogados, so each load replaces the recordset left by the
	''' previous one.
	''' </summary>
	Private mDset As Recordset
	''' <summary>
	''' Both collections stay Nothing until the first Carrega or CarregaAdvogados, so Item and
	''' Contador need a prior Carrega; each load builds a new collection and does not append to the
	''' old one.
	''' </summary>
	Private mEscritorios As Collection
	Private mAdvogados As Collection
	
	' Flags para controlar se as propriedades foram setadas
	Private mTotalSet As Boolean
	
	' Propriedades para controle da navegacao
	Private mOrdemSet As Short 'Numero da ordem
	''' <summary>
	''' Set to -1 in New; while it is -1, meaning BDClasse was never set, Carrega, CarregaAdvogados
	''' and BuscaChave raise 1020.
	''' </summary>
	Private mTipoBanco As Short
	
	''' <summary>
	''' The setter keeps the caller's connection object and sets mTotalSet; this class never opens
	''' that connection.
	''' </summary>
	Public Property BDConexao() As Connection
		Get
			BDConexao = mCnx
		End Get
		Set(ByVal Value As Connection)
			mCnx = New Connection
			mCnx = Value
			mTotalSet = True
		End Set
	End Property
	
	Public WriteOnly Property TotalSet() As Boolean
		Set(ByVal Value As Boolean)
			mTotalSet = Value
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
	Public ReadOnly Property Escritorios() As Collection
		Get
			Escritorios = mEscritorios
		End Get
	End Property
	Public ReadOnly Property Advogados() As Collection
		Get
			Advogados = mAdvogados
		End Get
	End Property
	
	''' <summary>
	''' Indexes a VB Collection, which is 1-based, so valid values run from 1 to Contador.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77EscritAdvocacia
		Get
			Item = mEscritorios.Item(pIndice)
		End Get
	End Property
	
	Public ReadOnly Property Contador() As Short
		Get
			Contador = mEscritorios.Count
		End Get
	End Property
	
	''' <summary>
	''' A positive code, for example 5, builds "SELECT * FROM CPJ_ESCR_ADVOCACIA WHERE CodEscritorio
	''' = %5". Zero or a negative code loads every office, ordered by CodEscritorio.
	''' </summary>
	Public Sub Carrega(ByVal pCodEscritorio As Short)
		On Error GoTo Erro
		Dim qEscritorio As o77EscritAdvocacia
		Dim sSQL As String
		sSQL = ""
		'
		If mCnx Is Nothing Then
			mCodErro = 1002
			Err.Raise (mCodErro, ctObj & "Carrega", "", ctErr)
		End If
		'
		If mTipoBanco = -1 Then
			mCodErro = 1020
			Err.Raise (mCodErro, ctObj & "Carrega", "", ctErr)
		End If
		'
		mDset = Nothing
		mDset = New Recordset
		If Not mEscritorios Is Nothing Then
			mEscritorios = Nothing
		End If
		mEscritorios = New Collection
		Err.Clear()
		'
		sSQL = "SELECT * FROM CPJ_ESCR_ADVOCACIA"
		'
		If pCodEscritorio > 0 Then
			sSQL = sSQL & " WHERE CodEscritorio = %" & pCodEscritorio
		Else
			sSQL = sSQL & " ORDER BY CodEscritorio"
		End If
		'
		With oSQL
			If Not .CR_Traduz(sSQL, False) Then
				Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
				Exit Sub
			Else
				mDset = mCnx.Execute(.CR_SQLGerado, , 0)
			End If
		End With
		'
		Do While Not mDset.EOF
			qEscritorio = New o77EscritAdvocacia
			'
			With qEscritorio
				.CodEscritorio = mDset.Fields("CodEscritorio").Value
				.NomeFantasia = "" & mDset.Fields("NomeFantasia").Value
				.RazaoSocial = "" & mDset.Fields("RazaoSocial").Value
				.CNPJ = "" & mDset.Fields("CNPJ").Value
				.OAB = "" & mDset.Fields("OAB").Value
				.Email = "" & mDset.Fields("Email").Value
				.WebSite = "" & mDset.Fields("WebSite").Value
				.TelCelular = "" & mDset.Fields("TelCelular").Value
				.CodEndereco = "" & mDset.Fields("CodEndereco").Value
			End With
			'
			mEscritorios.Add(qEscritorio)
			mDset.MoveNext()
			VBLibrary.VB6Methods.DoEvents6()
		Loop 
		'
		Exit Sub
' The 1002 and 1020 raises above also land here and are raised again with the same number and
' HelpFile, so the caller receives each failure once with the Carrega source.
Erro: 
		mCodErro = Err.Number
		mDescricao = Err.Description
		mTipo = Err.HelpFile
		Err.Raise(mCodErro, ctObj & "Carrega", mDescricao, mTipo)
		Exit Sub
		Resume
		' FIM...Carrega
	End Sub
	''' <summary>
	''' The code is always used as a filter, even zero or negative, and the lawyers are ordered by
	''' Codigo; mAdvogados and mDset are replaced, and mEscritorios is left as it was.
	''' </summary>
	Public Sub CarregaAdvogados(ByVal pCodEscritorio As Short)
		On Error GoTo Erro
		Dim oAdvogado As o77Advogado
		Dim sSQL As String
		sSQL = ""
		'
		If mCnx Is Nothing Then
			mCodErro = 1002
			Err.Raise (mCodErro, ctObj & "Carrega", "", ctErr)
		End If
		'
		If mTipoBanco = -1 Then
			mCodErro = 1020
			Err.Raise (mCodErro, ctObj & "Carrega", "", ctErr)
		End If
		'
		mDset = Nothing
		mDset = New Recordset
		If Not mAdvogados Is Nothing Then
			mAdvogados = Nothing
		End If
		mAdvogados = New Collection
		Err.Clear()
		'
		sSQL = "SELECT * FROM CPJ_ADVOGADO"
		'
		sSQL = sSQL & " WHERE CodEscritorio = %" & pCodEscritorio
		sSQL = sSQL & " ORDER BY Codigo"
		'
		With oSQL
			If Not .CR_Traduz(sSQL, False) Then
				Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
				Exit Sub
			Else
				mDset = mCnx.Execute(.CR_SQLGerado, , 0)
			End If
		End With
		'
		Do While Not mDset.EOF
			oAdvogado = New o77Advogado
			'
			With oAdvogado
				.Codigo = mDset.Fields("Codigo").Value
				.Nome = "" & mDset.Fields("Nome").Value
				.OAB = "" & mDset.Fields("OAB").Value
			End With
			'
			mAdvogados.Add(oAdvogado)
			mDset.MoveNext()
			VBLibrary.VB6Methods.DoEvents6()
		Loop 
		'
		Exit Sub
Erro: 
		mCodErro = Err.Number
		mDescricao = Err.Description
		mTipo = Err.HelpFile
		Err.Raise(mCodErro, ctObj & "Carrega", mDescricao, mTipo)
		Exit Sub
		Resume
		' FIM...Carrega
	End Sub
	
	''' <summary>
	''' The caller chooses the code, for example from ProximoCodigo. A code of zero or less raises
	''' 13, and a code already in the table raises 15, before any INSERT is built.
	''' </summary>
	Public Sub Inclui(ByVal pEscritorio As o77EscritAdvocacia)
		On Error GoTo Erro
		Dim sSQL As String
		sSQL = ""
		'
		If pEscritorio.CodEscritorio <= 0 Then
			mCodErro = 13
			Err.Raise (mCodErro, ctObj & "Inclui", vbNullString, ctErr)
		End If
		If BuscaChave(pEscritorio.CodEscritorio) Then
			mCodErro = 15
			Err.Raise (mCodErro, ctObj & "Inclui", vbNullString, ctErr)
		End If
		'
		sSQL = "INSERT INTO CPJ_ESCR_ADVOCACIA("
		sSQL = sSQL & "CodEscritorio,"
		sSQL = sSQL & "NomeFantasia,"
		sSQL = sSQL & "RazaoSocial,"
		sSQL = sSQL & "CNPJ,"
		sSQL = sSQL & "OAB,"
		sSQL = sSQL & "Email,"
		sSQL = sSQL & "WebSite,"
		sSQL = sSQL & "TelCelular,"
		sSQL = sSQL & "CodEndereco)"
		sSQL = sSQL & " VALUES ("
		' Valores
		With pEscritorio
			sSQL = sSQL & "%" & .CodEscritorio
			' Each text value goes through oLib.CR_fCheckTexto inside a $[...] marker, while the
			' two codes are written after % markers.
			sSQL = sSQL & ",$[" & oLib.CR_fCheckTexto(.NomeFantasia)
			sSQL = sSQL & "],$[" & oLib.CR_fCheckTexto(.RazaoSocial)
			sSQL = sSQL & "],$[" & oLib.CR_fCheckTexto(.CNPJ)
			sSQL = sSQL & "],$[" & oLib.CR_fCheckTexto(.OAB)
			sSQL = sSQL & "],$[" & oLib.CR_fCheckTexto(.Email)
			sSQL = sSQL & "],$[" & oLib.CR_fCheckTexto(.WebSite)
			sSQL = sSQL & "],$[" & oLib.CR_fCheckTexto(.TelCelular)
			sSQL = sSQL & "],%" & .CodEndereco & ")"
		End With
		'
		With oSQL
			If Not .CR_Traduz(sSQL, False) Then
				Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
				Exit Sub
			Else
				mCnx.Execute(.CR_SQLGerado)
			End If
		End With
		'
Out: 
		Exit Sub
Erro: 
		mCodErro = Err.Number
		mDescricao = Err.Description
		mTipo = Err.HelpFile
		Err.Raise(mCodErro, ctObj & "Inclui", mDescricao, mTipo)
		Resume Out
		' FIM...Inclui
	End Sub
	''' <summary>
	''' Raises 45 when no row has the code. Otherwise the UPDATE rewrites every column except
	''' CodEscritorio, which only selects the row.
	''' </summary>
	Public Sub Edita(ByVal pEscritorio As o77EscritAdvocacia)
		On Error GoTo Erro
		Dim sSQL As String
		sSQL = ""
		'
		If Not BuscaChave(pEscritorio.CodEscritorio) Then
			mCodErro = 45
			Err.Raise (mCodErro, ctObj & "Edita", vbNullString, ctErr)
			Exit Sub
		End If
		'
		With pEscritorio
			sSQL = "UPDATE CPJ_ESCR_ADVOCACIA SET "
			sSQL = sSQL & "NomeFantasia =$[" & oLib.CR_fCheckTexto(.NomeFantasia) & "],"
			sSQL = sSQL & "RazaoSocial =$[" & oLib.CR_fCheckTexto(.RazaoSocial) & "],"
			sSQL = sSQL & "CNPJ =$[" & oLib.CR_fCheckTexto(.CNPJ) & "],"
			sSQL = sSQL & "OAB =$[" & oLib.CR_fCheckTexto(.OAB) & "],"
			sSQL = sSQL & "Email =$[" & oLib.CR_fCheckTexto(.Email) & "],"
			sSQL = sSQL & "WebSite =$[" & oLib.CR_fCheckTexto(.WebSite) & "],"
			sSQL = sSQL & "TelCelular =$[" & oLib.CR_fCheckTexto(.TelCelular) & "],"
			sSQL = sSQL & "CodEndereco=%" & .CodEndereco
			sSQL = sSQL & " WHERE CodEscritorio = %" & .CodEscritorio
		End With
		'
		With oSQL
			If Not .CR_Traduz(sSQL, False) Then
				Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
				Exit Sub
			Else
				mCnx.Execute(.CR_SQLGerado)
			End If
		End With
		'
Out: 
		Exit Sub
Erro: 
		mCodErro = Err.Number
		mDescricao = Err.Description
		mTipo = Err.HelpFile
		Err.Raise(mCodErro, ctObj & "Edita", mDescricao, mTipo)
		Resume Out
		' FIM...Edita
	End Sub
	''' <summary>
	''' Deletes by code with no existence check, so an unknown code deletes nothing. The loaded
	''' mEscritorios collection is not changed and may still hold the deleted office until the next
	''' Carrega.
	''' </summary>
	Public Sub Exclui(ByVal pCodEscritorio As Short)
		On Error GoTo Erro
		Dim sSQL As String
		sSQL = "DELETE FROM CPJ_ESCR_ADVOCACIA"
		sSQL = sSQL & " WHERE "
		sSQL = sSQL & " CodEscritorio = %" & pCodEscritorio
		'
		With oSQL
			If Not .CR_Traduz(sSQL, False) Then
				Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
				Exit Sub
			Else
				mCnx.Execute(.CR_SQLGerado)
			End If
		End With
		'
		Exit Sub
Erro: 
		mCodErro = Err.Number
		mDescricao = Err.Description
		mTipo = Err.HelpFile
		Err.Raise(mCodErro, ctObj & "Exclui", mDescricao, mTipo)
		' FIM...Exclui
	End Sub
	
	''' <summary>
	''' Returns True when at least one row has the code. The recordset is closed on both the normal
	''' path and the error path.
	''' </summary>
	Private Function BuscaChave(ByVal pCodEscritorio As Short) As Boolean
		On Error GoTo Erro
		Dim sSQL As String
		Dim qRst As Recordset
		sSQL = ""
		BuscaChave = False
		'
		If mCnx Is Nothing Then
			mCodErro = 1002
			Err.Raise (mCodErro, ctObj & "BuscaChave", vbNullString, ctErr)
			Exit Function
		End If
		'
		If mTipoBanco = -1 Then
			mCodErro = 1020
			Err.Raise (mCodErro, ctObj & "BuscaChave", vbNullString, ctErr)
			Exit Function
		End If
		'
		sSQL = "SELECT * FROM CPJ_ESCR_ADVOCACIA"
		sSQL = sSQL & " WHERE CodEscritorio = %" & pCodEscritorio
		'
		With oSQL
			If Not .CR_Traduz(sSQL, False) Then
				Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
				GoTo Out
			Else
				qRst = mCnx.Execute(.CR_SQLGerado, , 0)
			End If
		End With
		'
		If qRst.EOF Then
			BuscaChave = False
		Else
			BuscaChave = True
		End If
		'
Out: 
		' On the normal path the recordset is closed and its reference released here before returning.
		If Not qRst Is Nothing Then
			If qRst.State = ObjectStateEnum.adStateOpen Then qRst.Close()
		End If
		qRst = Nothing
		Exit Function
' The recordset is closed before the error is raised again, so a failed lookup does not leave it
' open. This raise passes no HelpFile.
Erro: 
		mCodErro = Err.Number
		mDescricao = Err.Description
		If Not qRst Is Nothing Then
			If qRst.State = ObjectStateEnum.adStateOpen Then qRst.Close()
		End If
		qRst = Nothing
		Err.Raise(mCodErro, ctObj & "BuscaChave", mDescricao)
		Resume Out
		' FIM...BuscaChave
	End Function
	
	''' <summary>
	''' Returns MAX(CodEscritorio)+1, for example 7 becomes 8. An empty table gives a NULL MAX and
	''' therefore 1, and -1 stays only if the query returns no row. A maximum of 32767 overflows
	''' Short on the +1, and that error is raised through Erro.
	''' </summary>
	Public Function ProximoCodigo() As Short
		On Error GoTo Erro
		Dim sSQL As String
		Dim qRst As Recordset
		Dim iRetorno As Short
		sSQL = "SELECT MAX(CodEscritorio) as M FROM CPJ_ESCR_ADVOCACIA"
		iRetorno = -1
		'
		With oSQL
			If Not .CR_Traduz(sSQL, False) Then
				Err.Raise(1019, ctObj & "ProximoCodigo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
				GoTo Out
			Else
				qRst = mCnx.Execute(.CR_SQLGerado, , 0)
			End If
		End With
		'
		If Not qRst.EOF Then
			If IsDBNull(qRst.Fields("M").Value) Then
				iRetorno = 1
			Else
				iRetorno = qRst.Fields("M").Value + 1
			End If
		End If
		qRst.Close()
		'
Out: 
		ProximoCodigo = iRetorno
		qRst = Nothing
		Exit Function
Erro: 
		mCodErro = Err.Number
		mDescricao = Err.Description
		mTipo = Err.HelpFile
		Err.Raise(mCodErro, ctObj & "ProximoCodigo", mDescricao, mTipo)
		Resume Out
		' FIM...ProximoCodigo
	End Function
	
	Private Sub Class_Initialize_VB6()
		'--------------------------------------------------------------------
		' Inicializacao do objeto
		'--------------------------------------------------------------------
		' FIM...Class_Initialize
	End Sub
	''' <summary>
	''' Releases this object's references to the recordset and the connection and ignores any
	''' failure while doing so. The connection belongs to the caller and is not closed here.
	''' </summary>
	Private Sub Class_Terminate_VB6()
		'--------------------------------------------------------------------
		' Finalizacao do objeto
		'--------------------------------------------------------------------
		On Error Resume Next
		mDset = Nothing
		mCnx = Nothing
		' FIM...Class_Terminate
	End Sub
	
	''' <summary>
	''' mTipoBanco starts at -1, so a caller must set BDClasse before loading or checking a key.
	''' </summary>
	Public Sub New()
		MyBase.New()
		mDescricao = ""
		mTipo = ""
		mCnx = Nothing
		mDset = Nothing
		mTipoBanco = -1
		Class_Initialize_VB6()
	End Sub
	''' <summary>
	''' Runs Class_Terminate_VB6 through Dispose(True), then skips finalization because the
	''' references are already released.
	''' </summary>
	Public Sub Dispose() Implements System.IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
