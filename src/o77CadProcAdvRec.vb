''' <summary>
''' Reads and writes rows of CPJ_PROCESSO_ADV_RECLAMANTE, keyed by the pair Processo and
''' codAdvReclam, and also offers two lookups on person tables. Callers must set BDConexao and
''' BDClasse first. Until then, each data method raises 1002 while the connection is Nothing and
''' 1020 while the database type still holds the -1 set at construction. Each statement marks text
''' values with $[...] and numbers with %, and is passed to CR_Traduz on the object taken from oSQL.
''' The CR_SQLGerado it returns is run on the connection; a translation failure raises 1019 with
''' CR_MsgErro and the generated text. Carrega fills the AdvRecl collection that Item and Contador
''' read, and Inclui, Edita and AtualizaPrep check the key with BuscaChave before writing.
''' </summary>
Friend Class o77CadProcAdvRec
  Implements IDisposable

  Private Const ctObj As String = "o77CadProcAdvRec:"
  Private Const ctErr As String = "HUMANUS"

  ''' <summary>
  ''' Holds the last key-check error code raised: 15 when Inclui finds the key already present, 45
  ''' when Edita or AtualizaPrep find it absent.
  ''' </summary>
  Private mCodErro                  As Integer
  Private mDescErro                 As String
  Private mTipoErro                 As Short
  Private mCnx                      As ADODB.Connection
  Private mDset                     As ADODB.Recordset
  Private mAdvRecl                  As Collection
  Private mOrdemSet                 As Short
  ''' <summary>
  ''' Starts at -1 in Class_Initialize_VB6, and any data method raises 1020 until BDClasse stores
  ''' another value.
  ''' </summary>
  Private mTipoBanco                As Short
  ''' <summary>
  ''' When set to 1, Carrega leaves out rows whose Preponderante is 0; any other value loads all
  ''' rows.
  ''' </summary>
  Private mAdvPreponderante         As Short


  ''' <summary>
  ''' Changes only the Preponderante flag of an existing row and raises 45 if the key pair is not
  ''' found. Its errors carry the source name Edita, the same as Edita itself, so callers cannot
  ''' tell the two apart by source.
  ''' </summary>
  Public Sub AtualizaPrep(pProcesso As String, pcodAdvReclam As String, pPreponderante As Short)
    Dim xSQL As String
    Dim xSQLTmp As CRSql80.CRSql

    xSQL = ""
    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Edita", , ctErr)
    End If
    If mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Edita", , ctErr)
    End If
    ' The existence check runs before the UPDATE, so an unknown key surfaces as error 45 rather
    ' than as an update of zero rows.
    If BuscaChave(pProcesso, pcodAdvReclam) = False Then
      mCodErro = 45
      Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
    End If
    xSQL = "UPDATE CPJ_PROCESSO_ADV_RECLAMANTE SET "
    xSQL = xSQL & "Preponderante = %" & pPreponderante
    xSQL = xSQL & " WHERE Processo =$[" & pProcesso & "]"
    xSQL = xSQL & " AND codAdvReclam = $[" & pcodAdvReclam & "]"
    xSQLTmp = oSQL
    If xSQLTmp.CR_Traduz(xSQL, False) = False Then
      Err.Raise(1019, ctObj & "Edita", xSQLTmp.CR_MsgErro & vbNewLine & xSQLTmp.CR_SQLGerado, ctErr)
    Else
      mCnx.Execute(xSQLTmp.CR_SQLGerado, , -1)
    End If
    xSQLTmp = Nothing
  End Sub


#Region "Propriedades"

  Public WriteOnly Property BDClasse As Short
    Set(pTipoBanco As Short)
      mTipoBanco = pTipoBanco
    End Set
  End Property


  ''' <summary>
  ''' The getter returns the same connection object the caller assigned, so every statement here
  ''' runs on that caller's connection.
  ''' </summary>
  Public Property BDConexao As ADODB.Connection
    Get
      BDConexao = mCnx
    End Get
    Set(pCnx As ADODB.Connection)
      mCnx = New ADODB.Connection
      mCnx = pCnx
    End Set
  End Property


  Public WriteOnly Property OrdemSet As Short
    Set(pOrdem As Short)
      mOrdemSet = pOrdem
    End Set
  End Property

  Public WriteOnly Property AdvPreponderante As Short
    Set(pAdvPreponderante As Short)
      mAdvPreponderante = pAdvPreponderante
    End Set
  End Property

  Public ReadOnly Property AdvRecl As Collection
    Get
      AdvRecl = mAdvRecl
    End Get
  End Property

  ''' <summary>
  ''' Requires Carrega to have run, because mAdvRecl is only created there. The index follows the
  ''' Collection's 1-based positions, so Item(1) is the first row loaded.
  ''' </summary>
  Default Public ReadOnly Property Item(pIndice As Short) As o77AdvRec
    Get
      Item = mAdvRecl.Item(pIndice)
    End Get
  End Property


  ''' <summary>
  ''' Number of rows loaded by the last Carrega, with the same precondition as Item.
  ''' </summary>
  Public ReadOnly Property Contador As Short
    Get
      Contador = mAdvRecl.Count
    End Get
  End Property

#End Region


  ''' <summary>
  ''' Gives the next codAdvReclam for a process as MAX plus one. If the largest code is 4 the result
  ''' is 5; a process with no rows makes MAX return NULL, and the result is then 1.
  ''' </summary>
  Public Function Proximo(pProcesso As String) As Integer
    Dim xSQL As String
    Dim xDset As ADODB.Recordset
    Dim xSQLTmp As CRSql80.CRSql

    xSQL = ""
    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Proximo", , ctErr)
    End If
    If mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Proximo", , ctErr)
    End If

    Proximo = -1
    xSQL = "SELECT MAX(codAdvReclam) as M FROM CPJ_PROCESSO_ADV_RECLAMANTE WHERE Processo =$[" & pProcesso & "]"
    xSQLTmp = oSQL
    If xSQLTmp.CR_Traduz(xSQL, False) = False Then
      Err.Raise(1019, ctObj & "Proximo", xSQLTmp.CR_MsgErro & vbNewLine & xSQLTmp.CR_SQLGerado, ctErr)
    Else
      xDset = mCnx.Execute(xSQLTmp.CR_SQLGerado, , 0)
    End If
    xSQLTmp = Nothing
    If xDset.EOF = False Then
      If IsDBNull(xDset.Fields("M").Value) = True Then
        Proximo = 1
      Else
        Proximo = CShort(xDset.Fields("M").Value + 1)
      End If
    End If
    xDset.Close()
    xDset = Nothing
  End Function


  ''' <summary>
  ''' Replaces AdvRecl with a new collection holding one o77AdvRec per matching row. An empty
  ''' pcodAdvReclam loads every advocate of the process; otherwise only rows with that code are
  ''' loaded.
  ''' </summary>
  Public Sub Carrega(pProcesso As String, pcodAdvReclam As String)
    Dim xSQL As String
    Dim xSQLTmp As CRSql80.CRSql
    Dim xAdvRecl As o77AdvRec

    xSQL = ""
    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Carrega", , ctErr)
    End If
    If mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Carrega", , ctErr)
    End If

    mDset = Nothing
    mDset = New ADODB.Recordset

    If Not mAdvRecl Is Nothing Then
      mAdvRecl = Nothing
    End If
    mAdvRecl = New Collection

    Err.Clear()

    xSQL = "SELECT * FROM CPJ_PROCESSO_ADV_RECLAMANTE"
    xSQL = xSQL & " WHERE Processo =$[" & pProcesso & "]"
    ' Adds the filter that keeps only rows with a nonzero Preponderante.
    If mAdvPreponderante = 1 Then
      xSQL = xSQL & " AND Preponderante <> %0"
    End If
    If pcodAdvReclam <> "" Then
      xSQL = xSQL & " AND codAdvReclam = $[" & pcodAdvReclam & "]"
    End If

    xSQLTmp = oSQL
    If xSQLTmp.CR_Traduz(xSQL, False) = False Then
      Err.Raise(1019, ctObj & "Carrega", xSQLTmp.CR_MsgErro & vbNewLine & xSQLTmp.CR_SQLGerado, ctErr)
    Else
      Me.mDset = mCnx.Execute(xSQLTmp.CR_SQLGerado, , 0)
    End If
    xSQLTmp = Nothing

    While Me.mDset.EOF = False
      xAdvRecl = New o77AdvRec
      ' Concatenating with "" turns a database Null into an empty string.
      xAdvRecl.Processo = "" & mDset.Fields("Processo").Value
      xAdvRecl.codAdvReclam = "" & mDset.Fields("codAdvReclam").Value
      ' "0" & value is a text concatenation, so Null gives "0" and 1 gives "01"; these convert to
      ' the Short property as 0 and 1.
      xAdvRecl.Preponderante = 0 & mDset.Fields("Preponderante").Value
      mAdvRecl.Add(xAdvRecl)

      Me.mDset.MoveNext()
      VBLibrary.VB6Methods.DoEvents6()
    End While
    Me.mDset.Close()
    Me.mDset = Nothing
  End Sub


  ''' <summary>
  ''' Inserts one row from pObjeto and raises 15 if its Processo/codAdvReclam pair already exists.
  ''' Proximo gives a code not yet used for the process.
  ''' </summary>
  Public Sub Inclui(pObjeto As o77AdvRec)
    Dim xSQL As String
    Dim xSQLTmp As CRSql80.CRSql
    Dim xObj As o77AdvRec

    xSQL = ""
    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Inclui", , ctErr)
    End If
    If mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Inclui", , ctErr)
    End If
    If BuscaChave(pObjeto.Processo, pObjeto.codAdvReclam) = True Then
      mCodErro = 15
      Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
    End If

    xObj = pObjeto
    xSQL = "INSERT INTO CPJ_PROCESSO_ADV_RECLAMANTE"
    xSQL = xSQL & "("
    xSQL = xSQL & "Processo,"
    xSQL = xSQL & "codAdvReclam,"
    xSQL = xSQL & "Preponderante"
    xSQL = xSQL & ")"
    xSQL = xSQL & " VALUES "
    xSQL = xSQL & "("
    xSQL = xSQL & "$[" & xObj.Processo & "],"
    xSQL = xSQL & "$[" & xObj.codAdvReclam & "],"
    xSQL = xSQL & "%" & xObj.Preponderante
    xSQL = xSQL & ")"

    xSQLTmp = oSQL
    If xSQLTmp.CR_Traduz(xSQL, False) = False Then
      Err.Raise(1019, ctObj & "Inclui", xSQLTmp.CR_MsgErro & vbNewLine & xSQLTmp.CR_SQLGerado, ctErr)
    Else
      mCnx.Execute(xSQLTmp.CR_SQLGerado, , -1)
    End If
    xSQLTmp = Nothing
    xObj = Nothing
  End Sub


  ''' <summary>
  ''' Rewrites only Preponderante for the row matching pObjeto's key and raises 45 if that row is
  ''' absent. Processo and codAdvReclam act as the key and are not changed by this method.
  ''' </summary>
  Public Sub Edita(pObjeto As o77AdvRec)
    Dim xSQL As String
    Dim xSQLTmp As CRSql80.CRSql
    Dim xObj As o77AdvRec

    xSQL = ""
    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Edita", , ctErr)
    End If
    If mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Edita", , ctErr)
    End If
    If BuscaChave(pObjeto.Processo, pObjeto.codAdvReclam) = False Then
      mCodErro = 45
      Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
    End If

    xObj = pObjeto
    xSQL = "UPDATE CPJ_PROCESSO_ADV_RECLAMANTE SET "
    xSQL = xSQL & "Preponderante = %" & xObj.Preponderante
    xSQL = xSQL & " WHERE Processo =$[" & xObj.Processo & "]"
    xSQL = xSQL & " AND codAdvReclam = $[" & xObj.codAdvReclam & "]"

    xSQLTmp = oSQL
    If xSQLTmp.CR_Traduz(xSQL, False) = False Then
      Err.Raise(1019, ctObj & "Edita", xSQLTmp.CR_MsgErro & vbNewLine & xSQLTmp.CR_SQLGerado, ctErr)
    Else
      mCnx.Execute(xSQLTmp.CR_SQLGerado, , -1)
    End If
    xSQLTmp = Nothing
    xObj = Nothing
  End Sub


  ''' <summary>
  ''' Returns True when at least one row has the given pair. Inclui, Edita and AtualizaPrep call it
  ''' before they write.
  ''' </summary>
  Private Function BuscaChave(pProcesso As String, pcodAdvReclam As String) As Boolean
    Dim xSQL As String
    Dim xDSet As ADODB.Recordset
    Dim xSQLTmp As CRSql80.CRSql

    xSQL = ""
    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
    End If
    If mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
    End If

    xSQL = "SELECT * FROM CPJ_PROCESSO_ADV_RECLAMANTE"
    xSQL = xSQL & " WHERE Processo =$[" & pProcesso & "]"
    xSQL = xSQL & " AND codAdvReclam = $[" & pcodAdvReclam & "]"

    xSQLTmp = oSQL
    If xSQLTmp.CR_Traduz(xSQL, False) = False Then
      Err.Raise(1019, ctObj & "BuscaChave", xSQLTmp.CR_MsgErro & vbNewLine & xSQLTmp.CR_SQLGerado, ctErr)
    Else
      xDSet = mCnx.Execute(xSQLTmp.CR_SQLGerado, , 0)
    End If
    xSQLTmp = Nothing
    If xDSet.EOF = True Then
      BuscaChave = False
    Else
      BuscaChave = True
    End If
    xDSet.Close()
    xDSet = Nothing
  End Function


  ''' <summary>
  ''' Deletes by pObjeto's key without a prior BuscaChave check, so a key that does not exist simply
  ''' removes nothing.
  ''' </summary>
  Public Sub Exclui(pObjeto As o77AdvRec)
    Dim xSQL As String
    Dim xSQLTmp As CRSql80.CRSql
    Dim xObj As o77AdvRec
    xSQL = ""
    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Exclui", , ctErr)
    End If
    If mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Exclui", , ctErr)
    End If
    xObj = pObjeto
    xSQL = "DELETE FROM CPJ_PROCESSO_ADV_RECLAMANTE"
    xSQL = xSQL & " WHERE Processo =$[" & xObj.Processo & "]"
    xSQL = xSQL & " AND codAdvReclam = $[" & xObj.codAdvReclam & "]"
    xObj = Nothing
    xSQLTmp = oSQL
    If xSQLTmp.CR_Traduz(xSQL, False) = False Then
      Err.Raise(1019, ctObj & "Exclui", xSQLTmp.CR_MsgErro & vbNewLine & xSQLTmp.CR_SQLGerado, ctErr)
    Else
      mCnx.Execute(xSQLTmp.CR_SQLGerado, , -1)
    End If
    xSQLTmp = Nothing
  End Sub


  ' retorna o id do titular do documento informado
  Public Function PesquisaID(pDoc As String, pTipo As Short) As Integer
    Dim xDSet As ADODB.Recordset
    Dim xSQLTmp As CRSql80.CRSql
    Dim xSQL As String

    ' Returns -1 when no person matches. A pTipo of 0 searches the CPF column and any other value
    ' the DI column; if several rows match, the code from the first row is returned.
    PesquisaID = -1
    xSQL = ""
    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "PesquisaID", , ctErr)
    End If
    If mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "PesquisaID", , ctErr)
    End If
    xSQL = "SELECT pfiCodPessoa"
    xSQL = xSQL & " FROM PESSOA_FISICA"
    If pTipo = 0 Then
      xSQL = xSQL & " WHERE pfiCPFNumeroDigito =$[" & pDoc & "]"
    Else
      xSQL = xSQL & " WHERE pfiDINumero =$[" & pDoc & "]"
    End If
    xSQLTmp = oSQL
    If xSQLTmp.CR_Traduz(xSQL, False) = False Then
      Err.Raise(1019, ctObj & "PesquisaID", xSQLTmp.CR_MsgErro & vbNewLine & xSQLTmp.CR_SQLGerado, ctErr)
    Else
      xDSet = mCnx.Execute(xSQLTmp.CR_SQLGerado, , 0)
    End If
    xSQLTmp = Nothing

    If xDSet.EOF = False Then
      PesquisaID = xDSet.Fields("pfiCodPessoa").Value
    End If
    xDSet.Close()
    xDSet = Nothing
  End Function


  ''' <summary>
  ''' Loads employment data for person pIUP by joining four tables on the person code. It returns a
  ''' new, unfilled o77RecmteColab when nothing matches and reads only the first row otherwise.
  ''' </summary>
  Public Function BuscaRecmte(pIUP As Integer) As o77RecmteColab
    Dim xSQL As String
    Dim xSQLTmp As CRSql80.CRSql
    Dim xDset As ADODB.Recordset

    xSQL = ""
    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "BuscaRecmte", , ctErr)
    End If
    If mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "BuscaRecmte", , ctErr)
    End If
    BuscaRecmte = New PrcJud.o77RecmteColab
    xSQL = "SELECT pfuDTInicioContrato, pfuCodLotacao, pffCodCargo, mteNroFilial,"
    xSQL = xSQL & "pffDtRescisao, pesMatrExterna,pesNomeExtenso, mteCodEmpresa"
    xSQL = xSQL & " FROM PESSOA_FUNC, PESSOA_FIS_FUNC,PESSOA_PESS, MATRICULA_EXTERNA"
    xSQL = xSQL & " WHERE pfuCodPessoa=pffCodPessoa"
    xSQL = xSQL & " AND pfuCodPessoa=pesCodPessoa"
    xSQL = xSQL & " AND pfuCodPessoa=mteCodPessoa"
    xSQL = xSQL & " AND pfuCodPessoa=%" & pIUP
    xSQLTmp = oSQL
    If xSQLTmp.CR_Traduz(xSQL, False) = False Then
      Err.Raise(1019, ctObj & "BuscaRecmte", xSQLTmp.CR_MsgErro & vbNewLine & xSQLTmp.CR_SQLGerado, ctErr)
    Else
      xDset = mCnx.Execute(xSQLTmp.CR_SQLGerado, , 0)
    End If
    xSQLTmp = Nothing

    If xDset.EOF = False Then
      BuscaRecmte.NomeReclamante = "" & xDset.Fields("pesNomeExtenso").Value
      BuscaRecmte.CodCargo = "" & xDset.Fields("pffCodCargo").Value
      BuscaRecmte.CodLotacao = "" & xDset.Fields("pfuCodLotacao").Value
      BuscaRecmte.DataAdmissao = "" & xDset.Fields("pfuDtInicioContrato").Value
      BuscaRecmte.DataSaida = "" & xDset.Fields("pffDtRescisao").Value
      ' Matricula and NroFilial use the same "0" & value conversion as Carrega, which gives 0 for
      ' Null.
      BuscaRecmte.Matricula = 0 & xDset.Fields("pesMatrExterna").Value
      BuscaRecmte.NroFilial = 0 & xDset.Fields("mteNroFilial").Value
      BuscaRecmte.CodEmpresa = "" & xDset.Fields("mteCodEmpresa").Value
    End If
    xDset.Close()
    xDset = Nothing
  End Function

#Region "Construtores"
  ''' <summary>
  ''' Setting mTipoBanco to -1 makes the data methods refuse to run until BDClasse is set.
  ''' </summary>
  Private Sub Class_Initialize_VB6()
    mDescErro = ""
    mCnx = Nothing
    mDset = Nothing
    mTipoBanco = -1
  End Sub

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
  ''' Dispose(True) runs Class_Terminate_VB6, which drops the class's references to the connection
  ''' and recordset; GC.SuppressFinalize is then called.
  ''' </summary>
  Public Sub Dispose() Implements IDisposable.Dispose
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub

  ''' <summary>
  ''' The disposing flag is not read, so both call paths run the same cleanup.
  ''' </summary>
  Protected Overridable Sub Dispose(disposing As Boolean)
    Class_Terminate_VB6()
  End Sub


#End Region

End Class
