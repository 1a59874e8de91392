' Loads, checks, inserts, updates and deletes rows of the CPJ_ADVOGADO table through an ADO
' connection supplied by the caller, and maps each row to an o77Advogado object. Callers must set
' BDConexao and BDClasse first. Every data method raises 1002 when there is no connection and 1020
' while the database class is still -1. Each method builds SQL text with value markers, passes it
' to CR77Lib.oSQL.CR_Traduz, and runs the resulting CR_SQLGerado on the connection; when
' translation fails it raises 1019 with the library's message. Carrega fills the collection read
' through Advogados, Item and Contador, while Edita and Inclui call BuscaChave to require or
' forbid an existing code.
Option Strict Off
Option Explicit On
Friend Class o77CadAdvogado
	Implements System.IDisposable
	'Enquadramento: CAMADA DE NEGOCIOS
	'Finalidade   : Rotinas de acesso a tabela de Advogados

	
	Const ctObj As String = "o77CadAdvogado:" 'nome da classe para a trilha de auditoria
	''' <summary>
	''' Passed in the HelpFile argument position of every Err.Raise in this class.
	''' </summary>
	Const ctErr As String = "HUMANUS" 'conta padrao cliente do GER
	
	
	''' <summary>
	''' Set to 45 or 15 just before Edita or Inclui raises that same number.
	''' </summary>
	Private mCodErro As Integer
	Private mDescErro As String = ""
	Private mTipoErro As Short
	
	Private mCnx As ADODB.Connection = Nothing
	Private mDset As ADODB.Recordset = Nothing
	''' <summary>
	''' Created only by Carrega, so Item and Contador fail with a null reference until Carrega has
	''' run at least once.
	''' </summary>
	Private mAdvogados As Collection
	
	Private mOrdemSet As Short
	
	''' <summary>
	''' -1 means not yet set; BDClasse must assign another value before any query method will run.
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
	
	Public ReadOnly Property Advogados() As Collection
		Get
			
			Advogados = mAdvogados
			
		End Get
	End Property
	
	''' <summary>
	''' Collection indexes start at 1, so valid values run from 1 to Contador, and the stored object
	''' is handed back as o77Advogado.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Advogado
		Get
			Item = mAdvogados.Item(pIndice)
		End Get
	End Property
	
	Public ReadOnly Property Contador() As Short
		Get
			Contador = mAdvogados.Count
		End Get
	End Property
	
	''' <summary>
	''' Returns True when at least one row has Codigo equal to pCodigo, found by running the SELECT
	''' and testing EOF; the recordset is closed before returning.
	''' </summary>
	Private Function BuscaChave(ByVal pCodigo As Short) As Boolean
		Dim vSQL As String
		Dim rx As ADODB.Recordset
		Dim oSQL As CRSql80.CRSql
		
		vSQL = ""
		
		'Conexao
        If mCnx Is Nothing Then Err.Raise(1002, "o77CadAdvogado:BuscaChave",  , ctErr)
		If mTipoBanco = -1 Then Err.Raise(1020, "o77CadAdvogado:BuscaChave",  , ctErr)
		
		vSQL = "SELECT * FROM CPJ_ADVOGADO"
		vSQL = vSQL & " WHERE Codigo = %" & pCodigo
		
        oSQL = CR77Lib.oSQL
		With oSQL
			If .CR_Traduz(vSQL) Then
				rx = mCnx.Execute(.CR_SQLGerado,  , 0)
			Else
                Err.Raise(1019, "o77CadAdvogado:BuscaChave",  .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
        oSQL = Nothing
		
		If rx.EOF Then
			BuscaChave = False
		Else
			BuscaChave = True
		End If
		rx.Close()
		
		rx = Nothing
		
	End Function
	
	''' <summary>
	''' Replaces the Advogados collection with the matching rows; a pCodigo or pDefende of zero or
	''' less removes that filter.
	''' </summary>
	Public Sub Carrega(ByVal pCodigo As Short, Optional ByVal pDefende As Short = 0)
		
		'------------------------------------------------
		'Finalidade   : Retornar um conjunto de Advogados
		'Parametros   : pCodigo = codigo
		'------------------------------------------------
		Dim mObj As o77Advogado
		Dim vSQL As String
		
		Dim oSQL As CRSql80.CRSql
		
		vSQL = ""
		
		'Conexao
        If mCnx Is Nothing Then Err.Raise(1002, "o77CadAdvogado:Carrega",  , ctErr)
		If mTipoBanco = -1 Then Err.Raise(1020, "o77CadAdvogado:Carrega",  , ctErr)
		
		'Limpa set de objetos
		mDset = Nothing
		mDset = New ADODB.Recordset
		
		
		' The previous collection is dropped rather than cleared, so a reference a caller took
		' earlier from Advogados still holds the old items.
		If Not mAdvogados Is Nothing Then
			mAdvogados = Nothing
		End If
		
		'Alocando novamente o set de objetos
		mAdvogados = New Collection
		
		'Efetua a consulta
		Err.Clear()
		
		vSQL = "SELECT * FROM CPJ_ADVOGADO"
		' For pCodigo 0 and pDefende 3 the text becomes SELECT * FROM CPJ_ADVOGADO WHERE Defende =
		' %3 Order By Codigo, while pCodigo 5 with pDefende 0 gives WHERE Codigo = %5 with no
		' ORDER BY.
		If pCodigo > 0 Then
			vSQL = vSQL & " WHERE Codigo = %" & pCodigo
			If pDefende > 0 Then
				vSQL = vSQL & " AND Defende = %" & pDefende
			End If
		Else
			If pDefende > 0 Then
				vSQL = vSQL & " WHERE Defende = %" & pDefende
			End If
			vSQL = vSQL & " Order By Codigo "
		End If
		
        oSQL = CR77Lib.oSQL
		With oSQL
			If .CR_Traduz(vSQL) Then
				mDset = mCnx.Execute(.CR_SQLGerado,  , 0)
			Else
                Err.Raise(1019, "o77CadAdvogado:Carrega",  .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
        oSQL = Nothing
		
		Do While Not mDset.EOF
			mObj = New o77Advogado
			
			' Prefixing 0 turns a null column into "0" and a value such as 12 into "012", so
			' CShort yields 0 or 12; the "" prefix on the text columns likewise turns a null into
			' an empty string.
			mObj.Codigo = CShort(0 & mDset.Fields("Codigo").Value)
			mObj.Nome = "" & mDset.Fields("Nome").Value
			mObj.OAB = "" & mDset.Fields("OAB").Value
			mObj.CodEscritorio = CShort(0 & mDset.Fields("CodEscritorio").Value)
			
			' The ten Observacao columns are joined in order 1 to 10 into one string, the reverse
			' of the 250-character split done by Edita and Inclui.
			mObj.Observacao = "" & mDset.Fields("Observacao1").Value & mDset.Fields("Observacao2").Value & mDset.Fields("Observacao3").Value & mDset.Fields("Observacao4").Value
			mObj.Observacao &= mDset.Fields("Observacao5").Value & mDset.Fields("Observacao6").Value & mDset.Fields("Observacao7").Value
			mObj.Observacao &= mDset.Fields("Observacao8").Value & mDset.Fields("Observacao9").Value & mDset.Fields("Observacao10").Value
			
			mObj.Defende = CShort(0 & mDset.Fields("Defende").Value)
			mObj.DINumero = "" & mDset.Fields("DINumero").Value
			mObj.DIDtEmissao = "" & mDset.Fields("DIDtEmissao").Value
			mObj.DIOrgaoEmissor = "" & mDset.Fields("DIOrgaoEmissor").Value
			mObj.DIEstado = "" & mDset.Fields("DIEstado").Value
			mObj.CPFNumeroDigito = "" & mDset.Fields("CPFNumeroDigito").Value
			mObj.Nacionalidade = "" & mDset.Fields("Nacionalidade").Value
			mObj.EstadoCivil = "" & mDset.Fields("EstadoCivil").Value
			mObj.Telefone = "" & mDset.Fields("Telefone").Value
			
			mAdvogados.Add(mObj)
			mDset.MoveNext()
			' Lets pending messages be processed once per row while a long result set is read.
			VBLibrary.VB6Methods.DoEvents6()
			
		Loop 
		
		mDset.Close()
		mDset = Nothing
		
	End Sub
	
	''' <summary>
	''' Rewrites every column of the row whose Codigo matches pObjeto.Codigo, and raises 45 when no
	''' such row exists, so the code itself cannot be changed through this method.
	''' </summary>
	Public Sub Edita(ByVal pObjeto As o77Advogado)
		
		Dim vSQL As String
		Dim oSQL As CRSql80.CRSql
		
		With pObjeto
			vSQL = ""
			
			'Conexao
            If mCnx Is Nothing Then Err.Raise(1002, "o77CadAdvogado:Edita",  , ctErr)
			If mTipoBanco = -1 Then Err.Raise(1020, "o77CadAdvogado:Edita",  , ctErr)
			
			If Not BuscaChave(.Codigo) Then
				mCodErro = 45
                Err.Raise(mCodErro, "o77CadAdvogado:Edita",  , ctErr)
			End If
			
			vSQL = "UPDATE CPJ_ADVOGADO SET "
			' Text values pass through CR_fCheckTexto and are wrapped in $[...], numbers get a %
			' prefix and dates an @ prefix, all left for CR_Traduz to turn into the final SQL.
			vSQL = vSQL & "Nome = $[" & CR77Lib.oLib.CR_fCheckTexto(.Nome) & "],"
			vSQL = vSQL & "OAB = $[" & CR77Lib.oLib.CR_fCheckTexto(.OAB) & "],"
			vSQL = vSQL & "CodEscritorio = %" & .CodEscritorio & ","
			
			' Observacao is cut into ten 250-character pieces: a 600-character note puts
			' characters 1-250 in Observacao1, 251-500 in Observacao2 and 501-600 in Observacao3,
			' and the rest get empty strings because Mid past the end returns ""; any text beyond
			' character 2500 is not stored.
			vSQL = vSQL & "Observacao1 = $[" & CR77Lib.oLib.CR_fCheckTexto(Left(.Observacao, 250)) & "],"
			vSQL = vSQL & "Observacao2 = $[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 251, 250)) & "],"
			vSQL = vSQL & "Observacao3 = $[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 501, 250)) & "],"
			vSQL = vSQL & "Observacao4 = $[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 751, 250)) & "],"
			vSQL = vSQL & "Observacao5 = $[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1001, 250)) & "],"
			vSQL = vSQL & "Observacao6 = $[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1251, 250)) & "],"
			vSQL = vSQL & "Observacao7 = $[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1501, 250)) & "],"
			vSQL = vSQL & "Observacao8 = $[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1751, 250)) & "],"
			vSQL = vSQL & "Observacao9 = $[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2001, 250)) & "],"
			vSQL = vSQL & "Observacao10 = $[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2251, 250)) & "],"
			
			vSQL = vSQL & "Defende = %" & .Defende & ","
			vSQL = vSQL & "DINumero = $[" & CR77Lib.oLib.CR_fCheckTexto(.DINumero) & "],"
			' A value that IsDate6 rejects is written as SQL NULL instead of an @ date marker.
			vSQL = vSQL & "DIDtEmissao = " & If(VBLibrary.VB6Methods.IsDate6(.DIDtEmissao), "@" & .DIDtEmissao, "NULL") & ","
			vSQL = vSQL & "DIOrgaoEmissor = $[" & CR77Lib.oLib.CR_fCheckTexto(.DIOrgaoEmissor) & "],"
			vSQL = vSQL & "DIEstado = $[" & CR77Lib.oLib.CR_fCheckTexto(.DIEstado) & "],"
			vSQL = vSQL & "CPFNumeroDigito = $[" & CR77Lib.oLib.CR_fCheckTexto(.CPFNumeroDigito) & "],"
			vSQL = vSQL & "Nacionalidade = $[" & CR77Lib.oLib.CR_fCheckTexto(.Nacionalidade) & "],"
			vSQL = vSQL & "Telefone = $[" & CR77Lib.oLib.CR_fCheckTexto(.Telefone) & "],"
			vSQL = vSQL & "EstadoCivil = $[" & CR77Lib.oLib.CR_fCheckTexto(.EstadoCivil) & "]"
			
			vSQL = vSQL & " WHERE Codigo = %" & .Codigo
			
			
            oSQL = CR77Lib.oSQL
			With oSQL
				If .CR_Traduz(vSQL) Then
					mCnx.Execute(.CR_SQLGerado,  , -1)
				Else
                    Err.Raise(1019, "o77CadAdvogado:Edita",  .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
				End If
			End With
            oSQL = Nothing
		End With
		
	End Sub
	
    ''' <summary>
    ''' Deletes by Codigo alone with no existence check, so a code that is not present simply
    ''' affects no rows.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77Advogado)
		Dim vSQL As String
		Dim oSQL As CRSql80.CRSql
		
		With pObjeto
			vSQL = ""
			
			'Conexao
            If mCnx Is Nothing Then Err.Raise(1002, "o77CadAdvogado:Exclui",  , ctErr)
			If mTipoBanco = -1 Then Err.Raise(1020, "o77CadAdvogado:Exclui",  , ctErr)
			
			vSQL = "DELETE FROM CPJ_ADVOGADO"
			vSQL = vSQL & " WHERE Codigo = %" & .Codigo
			
            oSQL = CR77Lib.oSQL
			With oSQL
				If .CR_Traduz(vSQL) Then
					mCnx.Execute(.CR_SQLGerado,  , -1)
				Else
                    Err.Raise(1019, "o77CadAdvogado:Exclui",  .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
				End If
			End With
            oSQL = Nothing
			
		End With
	End Sub
	
	''' <summary>
	''' Inserts pObjeto as a new row and raises 15 first if its Codigo is already present; no code
	''' is generated here, but Proximo can supply a free one.
	''' </summary>
	Public Sub Inclui(ByVal pObjeto As o77Advogado)
		Dim vSQL As String
		Dim oSQL As CRSql80.CRSql
		
		With pObjeto
			vSQL = ""
			'Conexão
            If mCnx Is Nothing Then Err.Raise(1002, "o77CadAdvogado:Inclui",  , ctErr)
			If mTipoBanco = -1 Then Err.Raise(1020, "o77CadAdvogado:Inclui",  , ctErr)
			
			If BuscaChave(.Codigo) Then
				mCodErro = 15
                Err.Raise(mCodErro, "o77CadAdvogado:Inclui",  , ctErr)
			End If
			
			' The 23 column names here and the 23 values below are matched by position, so both
			' lists must keep the same order.
			vSQL = "INSERT INTO CPJ_ADVOGADO("
			vSQL = vSQL & "Codigo,"
			vSQL = vSQL & "Nome,"
			vSQL = vSQL & "OAB,"
			vSQL = vSQL & "CodEscritorio,"
			
			vSQL = vSQL & "Observacao1,"
			vSQL = vSQL & "Observacao2,"
			vSQL = vSQL & "Observacao3,"
			vSQL = vSQL & "Observacao4,"
			vSQL = vSQL & "Observacao5,"
			vSQL = vSQL & "Observacao6,"
			vSQL = vSQL & "Observacao7,"
			vSQL = vSQL & "Observacao8,"
			vSQL = vSQL & "Observacao9,"
			vSQL = vSQL & "Observacao10,"
			
			vSQL = vSQL & "Defende,"
			vSQL = vSQL & "DINumero,"
			vSQL = vSQL & "DIDtEmissao,"
			vSQL = vSQL & "DIOrgaoEmissor,"
			vSQL = vSQL & "DIEstado,"
			vSQL = vSQL & "CPFNumeroDigito,"
			vSQL = vSQL & "Nacionalidade,"
			vSQL = vSQL & "Telefone,"
			vSQL = vSQL & "EstadoCivil"
			vSQL = vSQL & ")"
			vSQL = vSQL & " VALUES "
			vSQL = vSQL & "("
			
			'------------------------------------------------------------------
			vSQL = vSQL & "%" & .Codigo & ","
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.Nome) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.OAB) & "],"
			vSQL = vSQL & "%" & .CodEscritorio & ","
			
			
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Left(.Observacao, 250)) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 251, 250)) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 501, 250)) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 751, 250)) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1001, 250)) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1251, 250)) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1501, 250)) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 1751, 250)) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2001, 250)) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(Mid(.Observacao, 2251, 250)) & "],"
			
			vSQL = vSQL & "%" & .Defende & ","
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.DINumero) & "],"
			vSQL = vSQL & If(VBLibrary.VB6Methods.IsDate6(.DIDtEmissao), "@" & .DIDtEmissao, "NULL") & ","
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.DIOrgaoEmissor) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.DIEstado) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.CPFNumeroDigito) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.Nacionalidade) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.Telefone) & "],"
			vSQL = vSQL & "$[" & CR77Lib.oLib.CR_fCheckTexto(.EstadoCivil) & "]"
			
			vSQL = vSQL & ")"
			
            oSQL = CR77Lib.oSQL
			With oSQL
				If .CR_Traduz(vSQL) Then
					mCnx.Execute(.CR_SQLGerado,  , -1)
				Else
					Err.Raise(1019, "o77CadAdvogado:Inclui",  .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
				End If
			End With
            oSQL = Nothing
		End With
	End Sub
	
	''' <summary>
	''' Returns one more than the highest Codigo: a maximum of 41 gives 42, and an empty table makes
	''' MAX return NULL and so gives 1; -1 remains only if the query returns no row. Two callers
	''' that read the same maximum get the same code, and Inclui then rejects the second with error
	''' 15.
	''' </summary>
	Public Function Proximo() As Short
		Dim vSQL As String
		
		Dim rx As ADODB.Recordset
		
		Dim oSQL As CRSql80.CRSql
		
		vSQL = ""
		
		'Conexao
        If mCnx Is Nothing Then Err.Raise(1002, "o77CadAdvogado:Proximo",  , ctErr)
		If mTipoBanco = -1 Then Err.Raise(1020, "o77CadAdvogado:Proximo",  , ctErr)
		
		Proximo = -1
		
		vSQL = "SELECT MAX(Codigo) as M FROM CPJ_ADVOGADO"
        oSQL = CR77Lib.oSQL
		With oSQL
			If .CR_Traduz(vSQL) Then
				rx = mCnx.Execute(.CR_SQLGerado,  , 0)
			Else
				Err.Raise(1019, "o77CadAdvogado:Proximo",  .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
			End If
		End With
        oSQL = Nothing
		
		If Not rx.EOF Then
			If IsDbNull(rx.Fields("M").Value) Then
				Proximo = 1
			Else
				Proximo = rx.Fields("M").Value + 1
			End If
		End If
		rx.Close()
		
		rx = Nothing
	End Function
	
	
    Private Sub Class_Initialize_VB6()
    End Sub
	
    ''' <summary>
    ''' Drops the recordset and connection references, and On Error Resume Next ignores any error
    ''' raised during this teardown.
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

    Protected Overrides Sub Finalize()
        Class_Terminate_VB6()
        MyBase.Finalize()
    End Sub

    ''' <summary>
    ''' Runs the teardown and then suppresses finalization, so Finalize does not run it a second
    ''' time.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not consulted, so both the Dispose and finalizer paths run the same
    ''' teardown.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
