Imports ADODB
''' <summary>
''' Wraps the table CPJ_FASE_BLOQUEIOBANCO. Carrega reads rows into mBloqueios as
''' o77FaseBloqueioBanco objects, while Inclui, Edita and Exclui write single rows picked by the
''' five key columns Processo, CodFase, DataFase, DataBloqueio and CodBanco. Every database method
''' needs BDConexao and BDClasse set first, and every statement goes through CR77Lib.oSQL.CR_Traduz
''' before it runs on mCnx.
''' </summary>
Class o77CadFaseBloqueioBanco
  Implements IDisposable

  '#040fAG01 ID:04.0f

  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  ' Propriedades Nome Objeto - CPJ_Fase_BloqueioBanco
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Private Const ctObj As String = "o77CadFaseBloqueioBanco:"
  ''' <summary>
  ''' Passed as the fourth argument of Err.Raise, which is the help-file slot, on each error this
  ''' class raises.
  ''' </summary>
  Private Const ctErr As String = "HUMANUS"

  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Definicao da estrutura interna da classe
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Private mCodErro As Integer
  Private mDescErro As String = ""
  Private mTipoErro As Short

  ''' <summary>
  ''' Supplied by the caller through BDConexao; no method of this class opens or closes it.
  ''' </summary>
  Private mCnx As ADODB.Connection = Nothing
  ''' <summary>
  ''' Holds a recordset only while Carrega runs; Carrega closes and clears it before returning.
  ''' </summary>
  Private mDset As ADODB.Recordset = Nothing
  ''' <summary>
  ''' Each Carrega call creates this anew, so results from an earlier call are replaced, not
  ''' appended.
  ''' </summary>
  Private mBloqueios As Collection
  Private mOrdemSet As Short
  ''' <summary>
  ''' The value -1 means BDClasse was never set; each database method raises error 1020 while it
  ''' holds that value.
  ''' </summary>
  Private mTipoBanco As Short = -1

  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Codigos de erro interno da classe
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '   15   = Conta ja cadastrada
  '   45   = Conta nao cadastrada

  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Conexao com banco de dados
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public WriteOnly Property BDClasse() As Short
    Set(ByVal vBanco As Short)
      ' Any value other than -1 lets the methods run; nothing else in this class reads the value
      ' itself.
      Me.mTipoBanco = vBanco
    End Set
  End Property
  Public Property BDConexao() As ADODB.Connection
    Get
      BDConexao = Me.mCnx
    End Get
    Set(ByVal vConexao As ADODB.Connection)
      Me.mCnx = New ADODB.Connection
      ' The field ends up holding the caller's own connection object, so closing it elsewhere
      ' affects this class too.
      Me.mCnx = vConexao
    End Set
  End Property
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Ordem de leitura da consulta
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public WriteOnly Property OrdemSet() As Short
    Set(ByVal vIndice As Short)
      Me.mOrdemSet = vIndice
    End Set
  End Property
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Atribuicao de objeto lido no banco para Classe
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public ReadOnly Property Bloqueios() As Collection
    Get
      ' Stays Nothing until Carrega has run once.
      Bloqueios = Me.mBloqueios
    End Get
  End Property
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Recupera o objeto(indice) da colecao
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77FaseBloqueioBanco
    Get
      ' VB Collection indices start at 1, so Item(1) is the first row Carrega read and
      ' Item(Contador) is the last; as the default property it also answers obj(1).
      Item = Me.mBloqueios.Item(pIndice)
    End Get
  End Property
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public ReadOnly Property Contador() As Short
    Get
      ' Raises if Carrega has not run yet, because mBloqueios is only created there.
      Contador = Me.mBloqueios.Count()
    End Get
  End Property
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Leitura do objeto do banco de dados Nome Objeto - CPJ_Fase_BloqueioBanco
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public Sub Carrega(ByVal pProcesso As String, ByVal pCodFase As Short, ByVal pDataBloqueio As String, ByVal pCodBanco As String, ByVal pDataFase As String)
    Dim LvObj As o77FaseBloqueioBanco
    Dim LvSQL As String = ""

    ' Both checks run before any state is reset, so a call that fails here leaves the previous
    ' mBloqueios intact.
    If Me.mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Carrega", , ctErr)
    End If
    If Me.mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Carrega", , ctErr)
    End If

    Me.mDset = Nothing
    Me.mDset = New ADODB.Recordset
    If Me.mBloqueios IsNot Nothing Then Me.mBloqueios = Nothing
    Me.mBloqueios = New Collection

    Err.Clear()
    LvSQL = "SELECT * FROM CPJ_FASE_BLOQUEIOBANCO"
    LvSQL = LvSQL & " WHERE Processo =$[" & pProcesso & "]" & ""
    LvSQL = LvSQL & " AND CodFase = %" & CStr(pCodFase) & ""
    LvSQL = LvSQL & " AND DataFase = @" & CStr(pDataFase) & ""
    ' The query narrows to one key only when both DataBloqueio and CodBanco are given; if either
    ' is empty, both are ignored and every row for the process, phase and date comes back sorted.
    ' Example: Carrega("P1", 3, "", "001", d) ignores "001" and lists every row of P1, phase 3,
    ' date d, ordered by DataBloqueio then CodBanco.
    If pDataBloqueio <> "" And pCodBanco <> "" Then
      LvSQL = LvSQL & " AND DataBloqueio = @" & CStr(pDataBloqueio) & ""
      LvSQL = LvSQL & " AND CodBanco =$[" & pCodBanco & "]" & ""
    Else
      LvSQL = LvSQL & " Order By DataBloqueio, CodBanco  "
    End If
    With CR77Lib.oSQL
      ' CR_Traduz receives the text with its markers ($[...] around strings, % before integers, @
      ' before dates, # before the amount). When it returns True, the statement in CR_SQLGerado is
      ' executed. Otherwise error 1019 carries CR_MsgErro plus that text.
      If .CR_Traduz(LvSQL, False) Then
        Me.mDset = mCnx.Execute(.CR_SQLGerado, , 0)
      Else
        Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
      End If
    End With

    ' Each row becomes one object in read order, so a position in the collection follows the ORDER
    ' BY when one applies.
    Do While Me.mDset.EOF = False
      LvObj = New o77FaseBloqueioBanco
      LvObj.Processo = "" & Me.mDset.Fields("Processo").Value
      ' Prefixing "0" turns a null field into "0" and a value such as 5 into "05", which convert
      ' to the Short 0 and 5; the "" prefix on the text fields likewise turns nulls into empty
      ' strings.
      LvObj.CodFase = 0 & Me.mDset.Fields("CodFase").Value
      LvObj.DataFase = "" & Me.mDset.Fields("DataFase").Value
      LvObj.DataBloqueio = "" & Me.mDset.Fields("DataBloqueio").Value
      LvObj.CodBanco = "" & Me.mDset.Fields("CodBanco").Value
      LvObj.NumeroConta = "" & Me.mDset.Fields("NumeroConta").Value
      ' The amount goes through CR_fFormataValor first, and the "0" prefix applies to its result.
      LvObj.ValorBloqueado = 0 & CR77Lib.oLib.CR_fFormataValor(Me.mDset.Fields("ValorBloqueado").Value)
      LvObj.DataDesBloqueio = "" & Me.mDset.Fields("DataDesBloqueio").Value
      LvObj.Pagto = 0 & Me.mDset.Fields("Pagto").Value
      Me.mBloqueios.Add(LvObj)
      Me.mDset.MoveNext()
      ' Yields to the message loop once per row so that a long read does not freeze the interface.
      VBLibrary.VB6Methods.DoEvents6()
    Loop

    ' Closing here, after the last row, means no recordset stays open between calls.
    Me.mDset.Close()
    Me.mDset = Nothing

  End Sub

  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Inclusao de novos registros  Nome Objeto - CPJ_Fase_BloqueioBanco
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public Sub Inclui(ByVal pObjeto As o77FaseBloqueioBanco)
    Dim LvSQL As String = ""

    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Inclui", , ctErr)
    End If
    If Me.mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Inclui", , ctErr)
    End If

    ' Refuses an existing key with error 15 before the INSERT is built, so only keys that
    ' BuscaChave cannot find reach the database.
    If BuscaChave(pObjeto.Processo, pObjeto.CodFase, pObjeto.DataFase, pObjeto.DataBloqueio, pObjeto.CodBanco) = True Then
      mCodErro = 15
      Err.Raise(CInt(mCodErro), ctObj & "Inclui", , ctErr)
    End If

    LvSQL = "INSERT INTO CPJ_FASE_BLOQUEIOBANCO("
    LvSQL = LvSQL & "Processo,"
    LvSQL = LvSQL & "CodFase,"
    LvSQL = LvSQL & "DataFase,"
    LvSQL = LvSQL & "DataBloqueio,"
    LvSQL = LvSQL & "CodBanco,"
    LvSQL = LvSQL & "NumeroConta,"
    LvSQL = LvSQL & "ValorBloqueado,"
    LvSQL = LvSQL & "DataDesBloqueio,"
    LvSQL = LvSQL & "Pagto)"
    LvSQL = LvSQL & " VALUES ("
    With pObjeto
      LvSQL = LvSQL & "$[" & .Processo & "],"
      LvSQL = LvSQL & "%" & CStr(.CodFase) & ","
      ' A blank or whitespace-only date is written as NULL rather than as a marked empty value;
      ' the same rule holds for DataBloqueio and DataDesBloqueio below.
      If Trim(.DataFase) = "" Then
        LvSQL = LvSQL & "NULL,"
      Else
        LvSQL = LvSQL & "@" & CStr(.DataFase) & ","
      End If
      If Trim(.DataBloqueio) = "" Then
        LvSQL = LvSQL & "NULL,"
      Else
        LvSQL = LvSQL & "@" & CStr(.DataBloqueio) & ","
      End If
      LvSQL = LvSQL & "$[" & .CodBanco & "],"
      LvSQL = LvSQL & "$[" & .NumeroConta & "],"
      LvSQL = LvSQL & "#" & CStr(.ValorBloqueado) & ","
      If Trim(.DataDesBloqueio) = "" Then
        LvSQL = LvSQL & "NULL,"
      Else
        LvSQL = LvSQL & "@" & CStr(.DataDesBloqueio) & ","
      End If
      ' The closing parenthesis comes after Pagto, matching the nine-column list above.
      LvSQL = LvSQL & "%" & CStr(.Pagto) & ")"
    End With

    With CR77Lib.oSQL
      If .CR_Traduz(LvSQL, False) Then
        mCnx.Execute(.CR_SQLGerado)
      Else
        Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
      End If
    End With
  End Sub
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Alteracao do registro Nome Objeto - CPJ_Fase_BloqueioBanco
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public Sub Edita(ByVal pObjeto As o77FaseBloqueioBanco)
    Dim LvSQL As String = ""

    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Edita", , ctErr)
    End If
    If Me.mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Edita", , ctErr)
    End If

    ' Error 45 is raised when no row has this five-column key, so an edit of a missing row fails
    ' loudly instead of updating nothing.
    If BuscaChave(pObjeto.Processo, pObjeto.CodFase, pObjeto.DataFase, pObjeto.DataBloqueio, pObjeto.CodBanco) = False Then
      mCodErro = 45
      Err.Raise(CInt(mCodErro), ctObj & "Edita", , ctErr)
    End If

    With pObjeto
      ' Only the four non-key columns are rewritten; the key fields select the row, so changing a
      ' key needs Exclui followed by Inclui.
      LvSQL = "UPDATE CPJ_FASE_BLOQUEIOBANCO SET "
      LvSQL = LvSQL & "NumeroConta =$[" & .NumeroConta & "],"
      LvSQL = LvSQL & "ValorBloqueado = #" & CStr(.ValorBloqueado) & ","
      ' Blanking DataDesBloqueio on the object stores NULL, which is how a release date is
      ' removed.
      If Trim(.DataDesBloqueio) = "" Then
        LvSQL = LvSQL & "DataDesBloqueio = NULL,"
      Else
        LvSQL = LvSQL & "DataDesBloqueio = @" & CStr(.DataDesBloqueio) & ","
      End If
      LvSQL = LvSQL & "Pagto = %" & CStr(.Pagto)
      LvSQL = LvSQL & " WHERE Processo =$[" & .Processo & "]"
      LvSQL = LvSQL & " AND CodFase = %" & CStr(.CodFase) & ""
      LvSQL = LvSQL & " AND DataFase = @" & CStr(.DataFase) & ""
      LvSQL = LvSQL & " AND DataBloqueio = @" & CStr(.DataBloqueio) & ""
      LvSQL = LvSQL & " AND CodBanco =$[" & .CodBanco & "]" & ""
    End With

    With CR77Lib.oSQL
      If .CR_Traduz(LvSQL, False) Then
        mCnx.Execute(.CR_SQLGerado)
      Else
        Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
      End If
    End With
  End Sub
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Busca CHAVE-PRIMARIA do registro Nome Objeto - CPJ_Fase_BloqueioBanco
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Private Function BuscaChave(ByVal pProcesso As String, ByVal pCodFase As Short, ByVal pDataFase As String, ByVal pDataBloqueio As String, ByVal pCodBanco As String) As Boolean
    Dim LvSQL As String = ""
    Dim LvDsetA As ADODB.Recordset

    If Me.mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
    End If
    If Me.mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
    End If

    LvSQL = "SELECT * FROM CPJ_FASE_BLOQUEIOBANCO"
    LvSQL = LvSQL & " WHERE Processo =$[" & pProcesso & "]" & ""
    LvSQL = LvSQL & " AND CodFase = %" & CStr(pCodFase) & ""
    LvSQL = LvSQL & " AND DataFase = @" & CStr(pDataFase) & ""
    LvSQL = LvSQL & " AND DataBloqueio = @" & CStr(pDataBloqueio) & ""
    LvSQL = LvSQL & " AND CodBanco =$[" & pCodBanco & "]" & ""

    With CR77Lib.oSQL
      If .CR_Traduz(LvSQL, False) Then
        LvDsetA = mCnx.Execute(.CR_SQLGerado, , 0)
      Else
        Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
      End If
    End With

    ' EOF right after Execute means the result set is empty.
    If LvDsetA.EOF = True Then
      BuscaChave = False
    Else
      BuscaChave = True
    End If
    ' The recordset is closed before returning, so each lookup leaves nothing open on the
    ' connection.
    LvDsetA.Close()
    LvDsetA = Nothing
  End Function
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  '- Exclusao de registros Nome Objeto - CPJ_Fase_BloqueioBanco
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public Sub Exclui(ByVal pObjeto As o77FaseBloqueioBanco)
    Dim LvSQL As String = ""

    If mCnx Is Nothing Then
      Err.Raise(1002, ctObj & "Exclui", , ctErr)
    End If
    If Me.mTipoBanco = -1 Then
      Err.Raise(1020, ctObj & "Exclui", , ctErr)
    End If

    ' Unlike Inclui and Edita, no existence check runs first, so deleting an absent key raises
    ' nothing here and simply affects no rows.
    With pObjeto
      LvSQL = "DELETE FROM CPJ_FASE_BLOQUEIOBANCO"
      LvSQL = LvSQL & " WHERE Processo =$[" & .Processo & "]" & ""
      LvSQL = LvSQL & " AND CodFase = %" & CStr(.CodFase) & ""
      LvSQL = LvSQL & " AND DataFase = @" & CStr(.DataFase) & ""
      LvSQL = LvSQL & " AND DataBloqueio = @" & CStr(.DataBloqueio) & ""
      LvSQL = LvSQL & " AND CodBanco =$[" & .CodBanco & "]" & ""
    End With

    With CR77Lib.oSQL
      If .CR_Traduz(LvSQL, False) Then
        Me.mCnx.Execute(.CR_SQLGerado)
      Else
        Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
      End If
    End With
  End Sub
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Private Sub Class_Initialize_VB6()
   'Rotinas de iniciacao da classe

  End Sub
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Private Sub Class_Terminate_VB6()
    ' Errors while releasing are ignored, so teardown always runs to its end.
    On Error Resume Next

    Me.mDset = Nothing
    ' Only the reference is dropped; the connection is not closed, as it is the one the caller set
    ' through BDConexao.
    Me.mCnx = Nothing

  End Sub
  '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
  Public Sub New()
    MyBase.New()
    ' Routes construction through the VB6-style hook, whose body is empty.
    Class_Initialize_VB6()
  End Sub
  Public Overloads Sub Dispose() Implements IDisposable.Dispose
    Dispose(True)
    ' Dispose(True) already does the teardown, so the finalizer is suppressed.
    GC.SuppressFinalize(Me)
  End Sub
  Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
    ' The disposing flag is ignored; both paths drop the same two references.
    Class_Terminate_VB6()
  End Sub
End Class
