''' <summary>
''' Reads, inserts, updates and deletes rows of the CPJ_FASE_DEPJUDICIAL table through an ADODB
''' connection, and holds the loaded rows as o77FaseDepJud objects in a collection. Callers must set
''' BDConexao and BDClasse (to a value other than -1) before calling any method, or it raises 1002
''' or 1020. Each method builds SQL text that marks each value by its kind: $[...] around the
''' process text, % for short codes, @ for dates and # for Valor and Pago. oSQL.CR_Traduz turns that
''' text into CR_SQLGerado, which is then executed; if the translation fails, error 1019 is raised
''' with the message and the generated SQL. Inclui and Edita first call BuscaChave on the five key
''' fields.
''' </summary>
Friend Class o77CadFaseDepJud
Implements IDisposable

'--- Objetivo        : Classe geradora de classe Equivalente a tabela (de banco de dados)
'-------------------------------------------------------------------------------------------------------------------------------------------------------------------

'--- Dados de controle das propriedades do objeto da Classe
    '--- Campos Principais do Objeto
    Private Const ctObj = "o77CadFaseDepJud:"
    ''' <summary>
    ''' Passed as the fourth Err.Raise argument on every raise, while the Source argument is ctObj
    ''' followed by the method name.
    ''' </summary>
    Private Const ctErr = "HUMANUS"
    ''' <summary>
    ''' Set just before raising, to 15 by Inclui when the key already exists and to 45 by Edita when
    ''' it is missing.
    ''' </summary>
    Private mCodErro As Integer
    Private mDescErro As String
    Private mTipoErro As Short

'-------------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- Dados de controle dos ponteiros do objeto da Classe
    Private mCnx As ADODB.Connection
        'Conexao com o banco de dados
    Private mDset As ADODB.Recordset
        'Conjunto de dados
    Private mDepositos As Collection
        'Colecao que ira armazenar os objetos desta classe
    Private mOrdemSet As Short
        'Campo de ordenacao do select
    Private mTipoBanco As Short
        'Indica se banco é compativel com este oCR

'-------------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- EVENTOS
    '-----------------------------------------------------------------------------
    'Declaracao de Enumeracao de eventos da classe
        'Nao ha eventos
    '-----------------------------------------------------------------------------
    'Declaracao de eventos de controle da classe
        'Nao ha eventos

'-------------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- Fim das Declaracoes das Propriedades, dos Ponteiros, Enumeracoes, Mensagens de Controle
'-------------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- PROPRIEDADES

Public Property BDConexao() As ADODB.Connection
Get
BDConexao = mCnx
End Get
Set(ByVal Value As ADODB.Connection)
mCnx = New ADODB.Connection
' Keeps the caller's connection object; termination only drops this reference.
mCnx = Value
End Set
End Property

''' <summary>
''' New sets this to -1, and every data method raises 1020 while it is still -1, so it must be
''' assigned first.
''' </summary>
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
''' Returns the live collection, which Carrega replaces on each call; it is Nothing until Carrega
''' has run once, and Item and Contador depend on it too.
''' </summary>
Public ReadOnly Property Depositos() As Collection
Get
Depositos = mDepositos
End Get
End Property

''' <summary>
''' Collection indexes start at 1, so pIndice runs from 1 to Contador.
''' </summary>
Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77FaseDepJud
Get
Item = mDepositos(pIndice)
End Get
End Property

Public ReadOnly Property Contador() As Short
Get
Contador = mDepositos.Count
End Get
End Property


'------------------------------------------------------------------------
'--- METODOS
'--- Carrega Fases de uma Determinada Fase no Objeto
Public Sub Carrega(ByVal pProcesso As String, ByVal pCodFase As Short, _
                   ByVal pDataDeposito As String, ByVal pDataFase As String, _
                   ByVal pCodMotivo As Short)
Dim oCadDepJud As o77FaseDepJud
Dim mSql As String

mSql = ""

If mCnx Is Nothing Then
    Err.Raise(1002, ctObj & "Carrega", , ctErr)
End If

If mTipoBanco = -1 Then
    Err.Raise(1020, ctObj & "Carrega", , ctErr)
End If

' A fresh recordset is used for each load, but the Execute call below replaces it anyway.
mDset = Nothing
mDset = New ADODB.Recordset
'aqui toda vez que carregar o systemino é limpo caso tenha carregado alguma vez

If Not mDepositos Is Nothing Then
    ' Each load throws away the objects from the earlier load, so references the caller got from
    ' Depositos before do not see the new rows.
    mDepositos = Nothing
End If

mDepositos = New Collection

Err.Clear()

mSql = "SELECT * FROM CPJ_FASE_DEPJUDICIAL"
' Processo, CodFase and DataFase always filter the rows; the remaining filters depend on whether a
' deposit date is given.
mSql = mSql & " WHERE Processo =$[" & pProcesso & "]"
mSql = mSql & " AND CodFase = %" & pCodFase
mSql = mSql & " AND DataFase = @" & pDataFase

' With a deposit date, the full five-field key narrows the result to at most the single matching
' row. With an empty date, pCodMotivo is ignored and every deposit of that process, phase and
' phase date comes back, ordered by DataDeposito and then CodMotivo.
If pDataDeposito <> "" Then
    mSql = mSql & " AND DataDeposito = @" & pDataDeposito
    mSql = mSql & " AND CodMotivo = % " & pCodMotivo
Else
    mSql = mSql & " Order By DataDeposito, CodMotivo "
End If

With oSQL
    If .CR_Traduz(mSql, False) Then
        ' The recordset returned by Execute becomes mDset, which the loop below walks until EOF.
        Me.mDset = mCnx.Execute(.CR_SQLGerado, , 0)
    Else
        Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
    End If
End With

Do While Not Me.mDset.EOF
    oCadDepJud = New o77FaseDepJud
    ' Joining "" or 0 in front of each value turns a Null field into "" or "0" before the
    ' conversion: a Null CodFase becomes "0" and so 0, and a stored 12 becomes "012" and so 12.
    oCadDepJud.Processo = CStr("" & Me.mDset.Fields("Processo").Value)
    oCadDepJud.CodFase = CShort(0 & Me.mDset.Fields("CodFase").Value)
    oCadDepJud.DataFase = CStr("" & Me.mDset.Fields("DataFase").Value)
    oCadDepJud.DataDeposito = CStr("" & Me.mDset.Fields("DataDeposito").Value)
    ' The value is passed through oLib.CR_fFormataValor and prefixed with "0" before CDbl, so a
    ' Null or empty result still converts to 0.
    oCadDepJud.Valor = CDbl(CStr(0) & oLib.CR_fFormataValor(Me.mDset.Fields("Valor").Value))
    oCadDepJud.CodMotivo = CShort(0 & Me.mDset.Fields("CodMotivo").Value)
    ' Pago is converted directly, without the Null prefix that the other fields get.
    oCadDepJud.Pago = CShort(Me.mDset.Fields("Pago").Value)

    Me.mDepositos.Add(oCadDepJud)

    '--- Proximo registro
    Me.mDset.MoveNext()
    ' Lets the application process pending messages between rows while a large load runs.
    VBLibrary.VB6Methods.DoEvents6()
Loop

    'Fechamento conjunto dados e destruicao deste
Me.mDset.Close()
' The recordset is closed and dropped, so mDset holds nothing between calls; only mDepositos keeps
' the results.
Me.mDset = Nothing

End Sub

'----------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- Inclui Fase a Determinada Fase no Objeto
Public Sub Inclui(ByVal pObjeto As o77FaseDepJud)
Dim mSql As String

mSql = ""

If mCnx Is Nothing Then
    Err.Raise(1002, ctObj & "Inclui", , ctErr)
End If

If mTipoBanco = -1 Then
    Err.Raise(1020, ctObj & "Inclui", , ctErr)
End If

'-- Primeiro verifica se já existe
If BuscaChave(pObjeto.Processo, pObjeto.CodFase, pObjeto.DataFase, pObjeto.DataDeposito, pObjeto.CodMotivo) Then
    ' The insert is refused with code 15 when BuscaChave finds a row with the same five key
    ' values.
    mCodErro = 15
    Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
End If

'--- Insere o Objeto no Banco de Dados
mSql = "INSERT INTO CPJ_FASE_DEPJUDICIAL("
mSql = mSql & "Processo,"
mSql = mSql & "CodFase,"
mSql = mSql & "DataFase,"
mSql = mSql & "DataDeposito,"
mSql = mSql & "Valor,"
mSql = mSql & "CodMotivo, Pago)"
mSql = mSql & " VALUES ("

With pObjeto
    mSql = mSql & "$[" & .Processo & "],"
    mSql = mSql & "%" & .CodFase & ","

    ' A blank or space-only date is written as NULL instead of an @ date marker.
    If Trim(.DataFase) = "" Then
        mSql = mSql & "NULL,"
    Else
        mSql = mSql & "@" & .DataFase & ","
    End If

    If Trim(.DataDeposito) = "" Then
        mSql = mSql & "NULL,"
    Else
        mSql = mSql & "@" & .DataDeposito & ","
    End If

    mSql = mSql & "#" & .Valor & ","
    ' CodMotivo is marked as a short code, while Pago uses the # numeric marker, as Valor does.
    mSql = mSql & "%" & .CodMotivo & ",#" & .Pago & ")"

End With

With oSQL
    If .CR_Traduz(mSql, False) Then
        mCnx.Execute(.CR_SQLGerado)
    Else
        Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
    End If
End With

End Sub

'-------------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- Edita Fases a Determinada Fase no Objeto
Public Sub Edita(ByVal pObjeto As o77FaseDepJud)
Dim mSql As String

mSql = ""

If mCnx Is Nothing Then
    Err.Raise(1002, ctObj & "Edita", , ctErr)
End If

If mTipoBanco = -1 Then
    Err.Raise(1020, ctObj & "Edita", , ctErr)
End If

'--- Verifica a Existencia
If BuscaChave(pObjeto.Processo, pObjeto.CodFase, pObjeto.DataFase, pObjeto.DataDeposito, pObjeto.CodMotivo) = False Then
    ' An update of a row that does not exist is refused with code 45.
    mCodErro = 45
    Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
End If

'Atualiza o Objeto no Banco de Dados
With pObjeto
    ' Only Valor and Pago are changed; the five key fields only pick out the row, so changing a
    ' key needs Exclui followed by Inclui.
    mSql = "UPDATE CPJ_FASE_DEPJUDICIAL SET "
    mSql = mSql & "Valor = #" & .Valor & ","
    mSql = mSql & "Pago = #" & .Pago
    mSql = mSql & " WHERE Processo =$[" & .Processo & "]"
    mSql = mSql & " AND CodFase = %" & .CodFase
    mSql = mSql & " AND DataFase = @" & .DataFase
    mSql = mSql & " AND DataDeposito = @" & .DataDeposito
    mSql = mSql & " AND CodMotivo = %" & .CodMotivo
End With

With oSQL
    If .CR_Traduz(mSql, False) Then
        mCnx.Execute(.CR_SQLGerado)
    Else
        Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
    End If
End With

End Sub

'-------------------------------------------------------------------------------------------------------------------------------------------------------------------
Private Function BuscaChave(ByVal pProcesso As String, ByVal pCodFase As Short, _
                            ByVal pDataFase As String, ByVal pDataDeposito As String, _
                            ByVal pCodMotivo As Short) _
                            As Boolean
Dim mSql As String
Dim rsChave As ADODB.Recordset

mSql = ""

If mCnx Is Nothing Then
    Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
End If

If mTipoBanco = -1 Then
    Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
End If

'--- Localiza Fase do Processo conforme sua Chave Primaria
mSql = "SELECT * FROM CPJ_FASE_DEPJUDICIAL"
mSql = mSql & " WHERE Processo =$[" & pProcesso & "]"
mSql = mSql & " AND CodFase = %" & pCodFase
mSql = mSql & " AND DataFase = @" & pDataFase
mSql = mSql & " AND DataDeposito = @" & pDataDeposito
mSql = mSql & " AND CodMotivo = %" & pCodMotivo

With oSQL
    If .CR_Traduz(mSql, False) Then
        rsChave = mCnx.Execute(.CR_SQLGerado, , 0)
    Else
        Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
    End If
End With

' EOF right after Execute means no row matched the key, so the function returns False; any row at
' all makes it True.
If rsChave.EOF = True Then
    BuscaChave = False
Else
    BuscaChave = True
End If

' The recordset is closed before returning, so each check leaves no open recordset behind.
rsChave.Close()
rsChave = Nothing

End Function

'-------------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- Exclui Fases a Determinada Fase no Objeto
Public Sub Exclui(ByVal pObjeto As o77FaseDepJud)
Dim mSql As String

mSql = ""

If mCnx Is Nothing Then
    Err.Raise(1002, ctObj & "Exclui", , ctErr)
End If

If mTipoBanco = -1 Then
    Err.Raise(1020, ctObj & "Exclui", , ctErr)
End If

'-- Exclui o Objeto do Banco de Dados
With pObjeto
    ' No existence check is made here; a DELETE that matches no row simply removes nothing.
    mSql = "DELETE FROM CPJ_FASE_DEPJUDICIAL"
    mSql = mSql & " WHERE Processo =$[" & .Processo & "]"
    mSql = mSql & " AND CodFase = %" & .CodFase
    mSql = mSql & " AND DataFase = @" & .DataFase
    mSql = mSql & " AND DataDeposito = @" & .DataDeposito
    mSql = mSql & " AND CodMotivo = %" & .CodMotivo
End With
With oSQL
    If .CR_Traduz(mSql, False) Then
        mCnx.Execute(.CR_SQLGerado)
    Else
        Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
    End If
End With

End Sub

'-------------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- Eventos da Classe
Private Sub Class_Initialize_VB6()

'Object initialize

End Sub

Private Sub Class_Terminate_VB6()
' Errors are ignored so that releasing the references can never raise during Dispose.
On Error Resume Next

'Object terminate
    mDset = Nothing
    mCnx = Nothing

End Sub

'----------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- Inicializacoes da Classe
Public Sub New()
    MyBase.New()
    mDescErro = ""
    mCnx = Nothing
    mDset = Nothing
    ' -1 marks the object as unusable until BDClasse is set, which each data method checks.
    mTipoBanco = -1  'reportlib nao aceita esta classe
    Class_Initialize_VB6()
End Sub

'-------------------------------------------------------------------------------------------------------------------------------------------------------------------
'--- Terminacao da Classe
Public Overloads Sub Dispose() Implements IDisposable.Dispose
    ' Both overloads end in Class_Terminate_VB6, whatever the disposing flag is, and the finalizer
    ' is then suppressed.
    Dispose(True)
    GC.SuppressFinalize(Me)
End Sub
Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
  Class_Terminate_VB6()
End Sub

End Class
