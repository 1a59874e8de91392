' Reads and writes rows of the CPJ_VARA table (CodigoVara, Denominacao) as o77Vara objects, over
' an ADO connection the caller supplies. BDConexao and BDClasse must be set before any query
' method runs, or that method raises 1002 or 1020. Each statement is written with % and $[ ]
' markers and passed to CR_Traduz on CR77Lib.oSQL; only the CR_SQLGerado text is executed, and a
' failed translation raises 1019 with CR_MsgErro and the generated text. Carrega fills the
' collection exposed by Varas, Item and Contador. Inclui and Edita first test the key through
' BuscaChave, and Proximo proposes the next free code.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary
Imports VB = Microsoft.VisualBasic
Friend Class o77CadVara
	Implements IDisposable
	
    Private Const ctObj As String = "o77CadVara:"
    ''' <summary>
    ''' ctErr is passed as the fourth (HelpFile) argument of every Err.Raise in this class.
    ''' </summary>
    Private Const ctErr As String = "HUMANUS"

	Private mCodErro As Integer
	Private mDescErro As String = ""
	Private mTipoErro As Short

    ''' <summary>
    ''' This holds the caller's connection object; this class never opens or closes it.
    ''' </summary>
    Private mCnx As Connection = Nothing
    Private mDset As Recordset = Nothing
    ''' <summary>
    ''' Each Carrega replaces this collection, so items loaded earlier do not survive a reload.
    ''' </summary>
    Private mVaras As VB.Collection

	Private mOrdemSet As Short
	''' <summary>
	''' The value -1 means BDClasse was never set, and every query method refuses to run in that
	''' state.
	''' </summary>
	Private mTipoBanco As Short = - 1
	
	Property BDConexao() As Connection
		Get
			BDConexao = mCnx
		End Get
		Set(ByVal Value As Connection)
			' The new Connection is discarded at once, so the stored reference is the object the
			' caller passed in.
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
	
    ''' <summary>
    ''' This returns Nothing after a load that found no rows, so Item then fails, while Contador
    ''' gives zero.
    ''' </summary>
    ReadOnly Property Varas() As VB.Collection
        Get
            Varas = mVaras
        End Get
    End Property
	
	
	Default ReadOnly Property Item(ByVal pIndice As Short) As o77Vara
		Get
			Item = mVaras.Item(pIndice)
		End Get
	End Property
	
	ReadOnly Property Contador() As Short
		Get
			' Contador checks for Nothing, so it gives 0 after an empty load.
			If mVaras Is Nothing Then Contador = 0 Else Contador = mVaras.Count
		End Get
	End Property
	
	''' <summary>
	''' Loads one vara when pCodigoVara is above zero, or every vara when it is 0 or negative.
	''' </summary>
	Sub Carrega(ByVal pCodigoVara As Integer)
		
		Dim oObj As o77Vara
        Dim sSql As String = ""
		
		If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadVara:Carrega", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
            Err.Raise(1020, "o77CadVara:Carrega", , ctErr)
		End If
		
		' Both the recordset and the previous collection are dropped before the query, so a load
		' that returns no rows leaves no old data behind.
		mDset = Nothing
		mDset = New ADODB.Recordset
		
		If mVaras Is Nothing = False Then
			mVaras = Nothing
		End If
		
		Err.Clear()
		
		sSql = "SELECT * FROM CPJ_VARA"
		
		
		' For example, 12 filters to that code alone, while 0 returns the whole table sorted by
		' CodigoVara.
		If pCodigoVara > 0 Then
			sSql = sSql & " WHERE CodigoVara = %" & CStr(pCodigoVara)
		Else
            sSql = sSql & " ORDER BY CodigoVara "
		End If
		
		
		'Faz a tradução do SQL
		Dim oSQL As CRSql80.CRSql
		oSQL = CR77Lib.oSQL
		If oSQL.CR_Traduz(sSql, False) = True Then
            mDset = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019,"o77CadVara:Carrega",oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado,ctErr,)
		End If
		oSQL = Nothing
		
		' The collection is created only when at least one row came back.
		If mDset.EOF = False Then
			mVaras = New VB.Collection
			
			While Not (mDset.EOF)
                oObj = New o77Vara
                ' Prefixing "0" or "" turns the field into a string, so a database null arrives as
                ' "0" or "" rather than as a null value; for example, 12 becomes "012".
                oObj.CodigoVara = 0 & mDset.Fields("CodigoVara").Value
                oObj.Denominacao = "" & mDset.Fields("Denominacao").Value

				mVaras.Add(oObj)
				mDset.MoveNext()
                ' DoEvents runs once per row, so the caller's events are processed during a long
                ' load.
                VB6Methods.DoEvents6()
			End While
		End If
		
		' The recordset is closed on both paths: with or without rows.
		mDset.Close()
		mDset = Nothing
		
	End Sub
	
	Sub Inclui(ByVal pObjeto As o77Vara)
		
		Dim sSql As String = ""
		
		If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadVara:Inclui", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
            Err.Raise(1020, "o77CadVara:Inclui", , ctErr)
		End If
		
		'Verifica Chave Primaria
		If BuscaChave(pObjeto.CodigoVara) Then
			' If the code already exists, the insert stops with error 15 before any SQL is built.
			mCodErro = 15
            Err.Raise(mCodErro, "o77CadVara:Inclui", , ctErr)
		End If
		
		With pObjeto
			
			sSql = "INSERT INTO CPJ_VARA"
			sSql = sSql & "("
			sSql = sSql & "CodigoVara,"
			sSql = sSql & "Denominacao"
			sSql = sSql & ")"
			sSql = sSql & " VALUES "
			sSql = sSql & "("
			sSql = sSql & "%" & .CodigoVara & ","
            ' Denominacao is placed inside the $[ ] marker exactly as it is held in the object.
            sSql = sSql & "$[" & .Denominacao & "]"
			sSql = sSql & ")"
			
		End With
		
		'Faz a tradução do SQL
		Dim oSQL As CRSql80.CRSql
		oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(sSql, False) = True Then
            mCnx.Execute(oSQL.CR_SQLGerado)
        Else
            Err.Raise(1019,"o77CadVara:Inclui",oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado,ctErr,)
		End If
		oSQL = Nothing
		
	End Sub
	
	''' <summary>
	''' Only Denominacao is rewritten; CodigoVara acts as the key and cannot be changed here.
	''' </summary>
	Sub Edita(ByVal pObjeto As o77Vara)
		
		Dim sSql As String = ""
		
		If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadVara:Edita", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
            Err.Raise(1020, "o77CadVara:Edita", , ctErr)
		End If
		
		'Verifica Chave Primaria
		If BuscaChave(pObjeto.CodigoVara) = False Then
			' If no row has this code, the update stops with error 45.
			mCodErro = 45
            Err.Raise(mCodErro, "o77CadVara:Edita", , ctErr)
		End If
		
		With pObjeto
			
			sSql = "UPDATE CPJ_VARA SET "
            sSql = sSql & "Denominacao =$[" & .Denominacao & "]"
			sSql = sSql & " WHERE CodigoVara = %" & .CodigoVara
			
		End With
		
		'Faz a tradução do SQL
		Dim oSQL As CRSql80.CRSql
		oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(sSql, False) = True Then
            mCnx.Execute(oSQL.CR_SQLGerado)
        Else
            Err.Raise(1019,"o77CadVara:Edita",oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado,ctErr,)
		End If
		oSQL = Nothing
		
	End Sub
	
	
	''' <summary>
	''' Returns True when at least one CPJ_VARA row has the given code.
	''' </summary>
	Private Function BuscaChave(ByVal pCodigoVara As Integer) As Boolean
		
		Dim Dset As Recordset
        Dim sSql As String = ""
		
		If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadVara:BuscaChave", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
            Err.Raise(1020, "o77CadVara:BuscaChave", , ctErr)
		End If
		
		sSql = "SELECT * FROM CPJ_VARA WHERE CodigoVara = %" & CStr(pCodigoVara)

		'Faz a Tradução do SQL
		Dim oSQL As CRSql80.CRSql
		oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(sSql, False) = True Then
            Dset = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019,"o77CadVara:BuscaChave",oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado,ctErr,)
		End If
		oSQL = Nothing
		
		If Dset.EOF Then
			BuscaChave = False
		Else
			BuscaChave = True
		End If
		Dset.Close()
		
		Dset = Nothing
		
	End Function
	
	''' <summary>
	''' No BuscaChave check runs here, so the DELETE is sent for any code passed in.
	''' </summary>
	Sub Exclui(ByVal pObjeto As o77Vara)
		
		Dim sSql As String = ""
		
		If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadVara:Exclui", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
            Err.Raise(1020, "o77CadVara:Exclui", , ctErr)
		End If
		
		With pObjeto
			
			sSql = "DELETE FROM CPJ_VARA WHERE CodigoVara = %" & .CodigoVara
			
		End With
		
		'Faz a tradução do SQL
		Dim oSQL As CRSql80.CRSql
		oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(sSql, False) = True Then
            mCnx.Execute(oSQL.CR_SQLGerado)
        Else
            Err.Raise(1019,"o77CadVara:Exclui",oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado,ctErr,)
		End If
		oSQL = Nothing
		
	End Sub
	
	''' <summary>
	''' Returns the highest CodigoVara plus one. For example, a maximum of 7 gives 8, and an empty
	''' table gives 1.
	''' </summary>
	Function Proximo() As Short
		
		Dim Dset As Recordset
        Dim sSql As String = ""
		
		If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadVara:Proximo", , ctErr)
		End If
		
		If mTipoBanco = - 1 Then
            Err.Raise(1020, "o77CadVara:Proximo", , ctErr)
		End If
		
		' -1 is what remains if the MAX query returns no row at all.
		Proximo = - 1
		
		sSql = "SELECT MAX(CodigoVara) as M FROM CPJ_VARA"
		
		'Faz a tradução do SQL
		Dim oSQL As CRSql80.CRSql
		oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(sSql, False) = True Then
            Dset = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019,"o77CadVara:Proximo",oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado,ctErr,)
		End If
		oSQL = Nothing
		
		If Dset.EOF = False Then
			' On an empty table MAX returns a single row whose value is null, and that case is
			' answered with 1.
			If IsDBNull(Dset.Fields("M").Value) Then
				Proximo = 1
			Else
				Proximo = Dset.Fields("M").Value + 1
			End If
		End If
		Dset.Close()
		
		Dset = Nothing
		
	End Function
	
	''' <summary>
	''' This only drops the references; it does not close mCnx, which stays with its caller.
	''' </summary>
	Private Sub Class_Terminate_VB6()
        On Error Resume Next
        mDset = Nothing
        mCnx = Nothing

	End Sub
	
#Region "Construtor e Destruidor da Classe"
    Public Sub New()
        Class_Initialize_VB6()
    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Both Dispose paths reach the same cleanup, whatever the value of disposing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
#End Region

End Class
