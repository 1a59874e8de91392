Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
''' <summary>
''' Loads a filtered list of records into a Collection of o77ProcImpetr objects. Each record joins
''' process, phase, claimant, judicial deposit and external registration data. The caller first sets
''' BDConexao and BDClasse and the write-only filter properties, then calls Carrega, then reads the
''' results through Item, Contador or ProcImpetr. Carrega builds marker-laden SQL, has
''' CR77Lib.oSQL.CR_Traduz translate it, executes the generated text, and copies each row into a new
''' object. Dispose drops the recordset and connection references without closing the connection.
''' </summary>
Friend Class o77CadProcImpetr
  Implements IDisposable

  '-->Constantes
  Const ctObj As String = "o77CadProcImpetr:"
  ''' <summary>
  ''' Passed as the fourth Err.Raise argument, the help file slot, in every raise in Carrega.
  ''' </summary>
  Const ctErr As String = "HUMANUS"

  '-->Erros
  Private mCodErro As Integer
  Private mDescErro As String
  Private mTipoErro As Short

  Private mCnx As Connection
  Private mDset As Recordset

  '-->Collection
  Private mProcImpetr As Collection

  '-->Atributos de Classe
  '-->Parâmetros de Carga da Classe
  Private mOrdemSet As Short
  ''' <summary>
  ''' Starts at -1 in New, and Carrega raises error 1020 while it is still -1, so BDClasse must be
  ''' set before loading.
  ''' </summary>
  Private mTipoBanco As Short

  '-->Campos Externos
  Private mCodEmpresa As String
  ''' <summary>
  ''' Used by Carrega only when pOpcGer is 2 or 3.
  ''' </summary>
  Private mNroFilial As Short
  ''' <summary>
  ''' The lotação range bounds are inclusive and apply only when pOpcGer is 3.
  ''' </summary>
  Private mCodLotacaoInicial As String
  Private mCodLotacaoFinal As String
  ''' <summary>
  ''' Each date filter is added only when its initial value is non-empty, and the final value is
  ''' then used as given, so set both ends together.
  ''' </summary>
  Private mDataEntradaInicial As String
  Private mDataEntradaFinal As String
  Private mDataEncerramentoInicial As String
  Private mDataEncerramentoFinal As String
  ''' <summary>
  ''' Zero, the default, means no filter on the process's CodAdvRecte.
  ''' </summary>
  Private mCodAdvRecte As Short

  '-->Atributos Públicos
  '-->Apenas leitura
  Public ReadOnly Property ProcImpetr() As Collection
    Get
      ' Returns the collection object itself, which Carrega replaces with a new one, so a
      ' reference taken before a reload keeps the old rows.
      ProcImpetr = mProcImpetr
    End Get
  End Property

  '-->Campos Externos de Entrada
  '-->Seleção por Lotação
  Public WriteOnly Property NroFilial() As Short
    Set(ByVal pNroFilial As Short)
      mNroFilial = pNroFilial
    End Set
  End Property

  '-->Seleção por Advogado Adverso
  Public WriteOnly Property CodAdvRecte() As Short
    Set(ByVal pCodAdv As Short)
      mCodAdvRecte = pCodAdv
    End Set
  End Property

  '-->Todos os outros campos para seleção
  Public WriteOnly Property CodEmpresa() As String
    Set(ByVal pCodEmpresa As String)
      mCodEmpresa = pCodEmpresa
    End Set
  End Property

  Public WriteOnly Property CodLotacaoInicial() As String
    Set(ByVal pCodLotacaoInicial As String)
      mCodLotacaoInicial = pCodLotacaoInicial
    End Set
  End Property

  Public WriteOnly Property CodLotacaoFinal() As String
    Set(ByVal pCodLotacaoFinal As String)
      mCodLotacaoFinal = pCodLotacaoFinal
    End Set
  End Property

  Public WriteOnly Property DataEncerramentoInicial() As String
    Set(ByVal pDataEncerramentoInicial As String)
      mDataEncerramentoInicial = pDataEncerramentoInicial
    End Set
  End Property

  Public WriteOnly Property DataEncerramentoFinal() As String
    Set(ByVal pDataEncerramentoFinal As String)
      mDataEncerramentoFinal = pDataEncerramentoFinal
    End Set
  End Property

  Public WriteOnly Property DataEntradaInicial() As String
    Set(ByVal pDataEntradaInicial As String)
      mDataEntradaInicial = pDataEntradaInicial
    End Set
  End Property

  Public WriteOnly Property DataEntradaFinal() As String
    Set(ByVal pDataEntradaFinal As String)
      mDataEntradaFinal = pDataEntradaFinal
    End Set
  End Property

  '-->Parametros da conexao
  Public Property BDConexao() As Connection
    Get
      BDConexao = mCnx
    End Get
    Set(ceCnx As Connection)
      mCnx = New Connection
      ' Keeps the caller's connection. Carrega executes on it as is and never opens or closes it.
      mCnx = ceCnx
    End Set
  End Property

  '-->Classe do Banco de Dados em uso
  Public WriteOnly Property BDClasse() As Short
    Set(ByVal pTipoBanco As Short)
      mTipoBanco = pTipoBanco
    End Set
  End Property

  '-->Ordenação do Recordset
  Public WriteOnly Property OrdemSet() As Short
    Set(osOrdem As Short)
      mOrdemSet = osOrdem
    End Set
  End Property

  '-->Coleção
  Public Default ReadOnly Property Item(ByVal pIndice As Short) As o77ProcImpetr
    Get
      ' Collection indexes are 1-based, running from 1 to Contador, and an index outside that
      ' range raises an error.
      Item = mProcImpetr.Item(pIndice)
    End Get
  End Property

  '-->Contador da classe
  Public ReadOnly Property Contador() As Short
    Get
      Contador = mProcImpetr.Count
    End Get
  End Property

  ''' <summary>
  ''' pOpcGer 2 filters by branch, 3 by branch plus lotação range, and any other value by company
  ''' only. pSit 1 keeps open processes, 2 keeps closed ones, and other values keep both.
  ''' </summary>
  Public Sub Carrega(pOpcGer As Short, ByRef pvtTpFases() As Integer, pVtn As Short, pParcial As Boolean, pSit As Short)

    Dim mvObj As o77ProcImpetr
    Dim mSQL As String
    mSQL = ""

    ' Preconditions: a connection and a database class must have been set.
    If mCnx Is Nothing Then
      Err.Raise(1002, "o77CadProcImpetr:Carrega", Nothing, ctErr, Nothing)
    End If

    If mTipoBanco = -1 Then
      Err.Raise(1020, "o77CadProcImpetr:Carrega", Nothing, ctErr, Nothing)
    End If

    ' Each call starts from a fresh recordset and a fresh collection, so results never accumulate
    ' across loads.
    mDset = Nothing
    mDset = New Recordset

    If Not mProcImpetr Is Nothing Then
      mProcImpetr = Nothing
    End If

    mProcImpetr = New Collection
    Err.Clear()

    'Cria SQL       --> Carga por Empresa ou Lotação
    mSQL = "SELECT PRC.*, RECTE.NomeReclamante, RECTE.NroFilial, RECTE.CodLotacao, RECTE.Matricula, RECTE.CodPessoa,"
    ' The INNER JOIN on phases means a process yields one row per matching phase, claimant and
    ' deposit. The NULL, $[...], % and @ tokens are left for CR_Traduz to rewrite, because only
    ' CR_SQLGerado is executed.
    mSQL = mSQL & " MTE.mteUltSituacao, DJUD.DataDeposito, DJUD.Valor, DJUD.Pago"
    mSQL = mSQL & " FROM ((((CPJ_PROCESSO PRC INNER JOIN CPJ_PROCESSO_FASE FASE"
    mSQL = mSQL & "  ON PRC.Numero = FASE.Numero)"
    mSQL = mSQL & " LEFT JOIN CPJ_FASE_DEPJUDICIAL DJUD"
    mSQL = mSQL & "  ON FASE.Numero = DJUD.Processo NULL"
    mSQL = mSQL & "  AND FASE.TipoFase = DJUD.CodFase NULL"
    mSQL = mSQL & "  AND FASE.DataFase = DJUD.DataFase NULL)"
    mSQL = mSQL & " INNER JOIN CPJ_PROCESSO_RECTE RECTE"
    mSQL = mSQL & "  ON PRC.Numero = RECTE.Processo)"
    mSQL = mSQL & " LEFT JOIN MATRICULA_EXTERNA MTE"
    mSQL = mSQL & "  ON RECTE.CodPessoa = MTE.mteCodPessoa NULL)"
    mSQL = mSQL & " WHERE PRC.CodEmpresa = $[" & mCodEmpresa & "]"
    ' Excludes claimant rows whose Preponderante is zero.
    mSQL = mSQL & " AND RECTE.Preponderante <> %0"

    If pOpcGer = 2 Then
      mSQL = mSQL & " AND RECTE.NroFilial = %" & mNroFilial
    ElseIf pOpcGer = 3 Then
      mSQL = mSQL & " AND RECTE.NroFilial = %" & mNroFilial
      mSQL = mSQL & " AND RECTE.CodLotacao >= $[" & mCodLotacaoInicial & "]"
      mSQL = mSQL & " AND RECTE.CodLotacao <= $[" & mCodLotacaoFinal & "]"
    End If

    If mDataEntradaInicial <> "" Then
      mSQL = mSQL & " AND PRC.DataEntrada BETWEEN @" & mDataEntradaInicial & " AND @" & mDataEntradaFinal
    End If

    If mDataEncerramentoInicial <> "" Then
      mSQL = mSQL & " AND PRC.DataEncerramento BETWEEN @" & mDataEncerramentoInicial & " AND @" & mDataEncerramentoFinal
    End If

    Dim vLngCont As Short

    If pParcial = True Then
      ' --> Sempre eviar as Fases que vc usar
      For vLngCont = 1 To pVtn
        If vLngCont = 1 Then
          ' With pVtn = 2 and pvtTpFases(1) = 5, pvtTpFases(2) = 9, this loop appends " AND
          ' (FASE.TipoFase = %5 OR FASE.TipoFase = %9)". Index 0 of the array is never read.
          mSQL = mSQL & " AND (FASE.TipoFase = %" & CStr(pvtTpFases(vLngCont))
        Else
          mSQL = mSQL & " OR FASE.TipoFase = %" & CStr(pvtTpFases(vLngCont))
        End If
      Next
      mSQL = mSQL & ")"
    End If

    If mCodAdvRecte <> 0 Then
      mSQL = mSQL & " AND PRC.CodAdvRecte = %" & mCodAdvRecte
    End If

    If pSit = 1 Then
      mSQL = mSQL & " AND PRC.DataEncerramento Is Null"
    ElseIf pSit = 2 Then
      mSQL = mSQL & " AND PRC.DataEncerramento Is Not Null"
    End If

    ' Rows for one process are adjacent, with its deposits in date order, because the process
    ' number comes before DataDeposito in the sort.
    mSQL = mSQL & " ORDER BY PRC.CodEmpresa, RECTE.NroFilial, RECTE.CodLotacao,"
    mSQL = mSQL & " PRC.DataEntrada,  PRC.Numero, DJUD.DataDeposito"

    With CR77Lib.oSQL
      ' CR_Traduz returns True on success and exposes the translated text in CR_SQLGerado. On
      ' failure, error 1019 carries its message together with the generated SQL.
      If .CR_Traduz(mSQL, False) = True Then
        mDset = mCnx.Execute(.CR_SQLGerado, , 0)
      Else
        Err.Raise(1019, "o77CadProcImpetr:Carrega", .CR_MsgErro & vbNewLine & _
                   .CR_SQLGerado, ctErr, Nothing)
      End If
    End With

    'percorre o recordset e cria o objeto vinculado 
    While (mDset.EOF = False)

      mvObj = New o77ProcImpetr
      ' Concatenating with "" turns a Null field into an empty string. For the "0 &" lines, Null
      ' becomes "0" and 12 becomes "012", which late conversion under Option Strict Off turns into
      ' 12 when the target property is numeric.
      mvObj.Numero = "" & mDset.Fields("Numero").Value
      mvObj.DataEntrada = "" & mDset.Fields("DataEntrada").Value
      mvObj.DataEncerramento = "" & mDset.Fields("DataEncerramento").Value
      mvObj.CodEmpresa = "" & mDset.Fields("CodEmpresa").Value
      mvObj.NroFilial = 0 & mDset.Fields("NroFilial").Value
      mvObj.CodLotacao = "" & mDset.Fields("CodLotacao").Value
      mvObj.CodPessoa = 0 & mDset.Fields("CodPessoa").Value
      mvObj.Matricula = 0 & mDset.Fields("Matricula").Value
      mvObj.NomeReclamante = "" & mDset.Fields("NomeReclamante").Value
      ' ValorLiquidado and the three value fields below come from PRC.*. They are passed through
      ' CR_fFormataValor before the zero prefix is applied.
      mvObj.ValorLiquidado = 0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorLiquidado").Value)
      mvObj.ValorINSS = 0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorINSS").Value)
      mvObj.ValorFGTS = 0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorFGTS").Value)
      mvObj.ValorCustas = 0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields("ValorCustas").Value)
      mvObj.CodAdvRecte = 0 & mDset.Fields("CodAdvRecte").Value
      mvObj.UltSituacao = "" & mDset.Fields("mteUltSituacao").Value
      mvObj.DataDeposito = "" & mDset.Fields("DataDeposito").Value
      mvObj.Valor = 0 & mDset.Fields("Valor").Value
      mvObj.Pago = 0 & mDset.Fields("Pago").Value
      ' Added without a key, so the collection keeps the ORDER BY sequence and repeated process
      ' numbers.
      mProcImpetr.Add(mvObj)

      mDset.MoveNext()

      ' Lets pending UI messages run during long loads, so event handlers may execute while the
      ' collection is only partly filled.
      VBLibrary.VB6Methods.DoEvents6()

    End While

    'fecha o recordset da classe
    mDset.Close()

    mDset = Nothing

  End Sub

  Private Sub Class_Initialize_VB6()

  End Sub

  Private Sub Class_Terminate_VB6()
    On Error Resume Next
    ' Only drops references. The connection belongs to the caller and stays open.
    mDset = Nothing
    mCnx = Nothing
  End Sub

  Public Sub New()
    MyBase.New()
    mDescErro = ""
    mCnx = Nothing
    mDset = Nothing
    ' Sentinel checked in Carrega to detect a missing BDClasse.
    mTipoBanco = -1
    mCodEmpresa = ""
    mCodLotacaoInicial = ""
    mCodLotacaoFinal = ""
    mDataEntradaInicial = ""
    mDataEntradaFinal = ""
    mDataEncerramentoInicial = ""
    mDataEncerramentoFinal = ""
    Class_Initialize_VB6()
  End Sub

#Region "IDisposable Support"
  ''' <summary>
  ''' Suppresses finalization because there is no finalizer work beyond Class_Terminate_VB6.
  ''' </summary>
  Public Sub Dispose() Implements IDisposable.Dispose
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub

  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    ' Both values of disposing release the same references.
    Class_Terminate_VB6()
  End Sub
#End Region

End Class
