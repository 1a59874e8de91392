Option Strict Off
Option Explicit On

''' <summary>
''' Data access for rows of CPJ_PROCESSO_MOTIVO_RELV, each keyed by the pair Processo and
''' codMotivoRelv. Every query is written with $[...] or % markers and passed through
''' CR77Lib.oSQL.CR_Traduz; only the text it generates (CR_SQLGerado) is run on the connection. Set
''' BDConexao and BDClasse before calling any query method.
''' </summary>
Friend Class o77CadProcMotRelv
    Implements IDisposable

    ''
    '' Declarações de atributos.
    ''

    '' Constantes de erro
    Private Const ctObj As String = "o77CadProcMotRelv:"
    Private Const ctErr As String = "HUMANUS"

    '' Variáveis de controle de erro
    Private mCodErro As Integer
    Private mDescErro As String
    Private mTipoErro As Short

    '' Objeto de conexao com a base de dados
    Private mCnx As ADODB.Connection

    '' Objeto Recordset de trabalho
    Private mDset As ADODB.Recordset

    '' Itens do objeto
    Private mMotRelv As Collection

    '' Variáveis
    Private mOrdemSet As Short
    ''' <summary>
    ''' Starts at -1 in New, and every query method raises error 1020 while it is still -1. BDClasse
    ''' must therefore be set, with any other value, before the first call.
    ''' </summary>
    Private mTipoBanco As Short

    '' Propriedades case sensitive...
    Private mAdvPreponderante As Short

    ''
    '' Propriedades do objeto.
    ''
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(value As ADODB.Connection)
            ' The connection made on the previous line is replaced at once, so the class keeps the
            ' caller's connection object and shares it with the caller.
            mCnx = New ADODB.Connection()
            mCnx = value
        End Set
    End Property
    Public WriteOnly Property BDClasse() As Short
        Set(value As Short)
            mTipoBanco = value
        End Set
    End Property
    Public WriteOnly Property OrdemSet() As Short
        Set(value As Short)
            mOrdemSet = value
        End Set
    End Property
    Public WriteOnly Property AdvPreponderante() As Short
        Set(value As Short)
            mAdvPreponderante = value
        End Set
    End Property
    Public ReadOnly Property MotRelv() As Collection
        Get
            ' Returns the live collection, so changes made by the caller are seen by Item and
            ' Contador. It is Nothing until Carrega has run once.
            MotRelv = mMotRelv
        End Get
    End Property

    ''' <summary>
    ''' Indexes the VB Collection filled by Carrega, which is 1-based, so valid values run from 1 to
    ''' Contador.
    ''' </summary>
    Default Public ReadOnly Property Item(pIndice As Short) As o77MotRelv
        Get
            Item = mMotRelv.Item(pIndice)
        End Get
    End Property
    Public ReadOnly Property Contador() As Short
        Get
            Contador = mMotRelv.Count
        End Get
    End Property

    ''' <summary>
    ''' Returns the next free codMotivoRelv for a process as MAX + 1. For example, stored codes 1, 2
    ''' and 7 give 8, and a process with no rows gives a NULL maximum and so 1. The value stays -1
    ''' only if the query returns no row at all.
    ''' </summary>
    Public Function Proximo(ByVal pProcesso As String) As Integer
        '
        '' declaração de variáveis
        Dim wSQL As String
        Dim wDSet As ADODB.Recordset
        Dim oSQL As CRSql80.CRSql

        wSQL = ""

        '' validação de conexão
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Proximo", , ctErr)
        ' Each public method makes the same two checks: error 1002 with no connection and error
        ' 1020 with no database class. Query-translation failures raise 1019, with the translator
        ' message and the generated SQL as the description.
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Proximo", , ctErr)
        End If

        Proximo = -1
        wSQL = "SELECT MAX(codMotivoRelv) as M FROM CPJ_PROCESSO_MOTIVO_RELV WHERE Processo =$[" & pProcesso & "]"

        ' CR_Traduz returns False when the text cannot be translated. The raise on that path is
        ' what keeps wDSet from being used unassigned below.
        oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(wSQL, False) Then
            wDSet = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019, ctObj & "Proximo", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr)
        End If
        oSQL = Nothing

        If Not wDSet.EOF Then
            If IsDBNull(wDSet.Fields("M").Value) Then
                Proximo = 1
            Else
                Proximo = CShort(wDSet.Fields("M").Value + 1)
            End If
        End If

        wDSet.Close()
        wDSet = Nothing

    End Function

    ''' <summary>
    ''' Rebuilds the collection from scratch on every call, so earlier items are dropped. An empty
    ''' pcodMotivoRelv leaves out the second condition and loads every reason of the process.
    ''' Otherwise at most the matching key pair is loaded.
    ''' </summary>
    Public Sub Carrega(ByVal pProcesso As String, ByVal pcodMotivoRelv As String)
        '
        '' declaração de variáveis
        Dim X As o77MotRelv
        Dim wSQL As String
        Dim oSQL As CRSql80.CRSql

        wSQL = ""

        '' validação de conexão
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Carrega", , ctErr)
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Carrega", , ctErr)
        End If

        mDset = Nothing
        mDset = New ADODB.Recordset

        If Not mMotRelv Is Nothing Then mMotRelv = Nothing
        mMotRelv = New Collection

        Err.Clear()

        wSQL = "SELECT * FROM CPJ_PROCESSO_MOTIVO_RELV"

        wSQL = wSQL & " WHERE Processo =$[" & pProcesso & "]"

        If pcodMotivoRelv <> "" Then
            wSQL = wSQL & " AND codMotivoRelv = $[" & pcodMotivoRelv & "]"
        End If

        '' Executa a criação do comando SQL
        oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(wSQL, False) Then
            mDset = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019, ctObj & "Carrega", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr)
        End If
        oSQL = Nothing

        Do While Not mDset.EOF
            X = New o77MotRelv
            ' Prefixing "" turns a NULL column into an empty string, so the item properties never
            ' receive DBNull.
            X.Processo = "" & mDset.Fields("Processo").Value
            X.codMotivoRelv = "" & mDset.Fields("codMotivoRelv").Value
            mMotRelv.Add(X)
            mDset.MoveNext()
            ' Lets pending window messages be processed between rows while a long result is read.
            VBLibrary.VB6Methods.DoEvents6()
        Loop

        '' Fecha os objetos
        mDset.Close()
        mDset = Nothing

    End Sub

    ''' <summary>
    ''' Insert is refused with error 15 when BuscaChave already finds the same Processo and
    ''' codMotivoRelv pair. Callers should therefore get a free code first, for example from
    ''' Proximo.
    ''' </summary>
    Public Sub Inclui(ByVal pObjeto As o77MotRelv)
        '
        '' declaração de variáveis
        Dim V As o77MotRelv
        Dim wSQL As String
        Dim oSQL As CRSql80.CRSql

        wSQL = ""

        '' validação de conexão
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Inclui", , ctErr)
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Inclui", , ctErr)
        End If

        '' Testa se ja existe registro com esta chave
        If BuscaChave(pObjeto.Processo, pObjeto.codMotivoRelv) Then
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If

        V = pObjeto

        wSQL = "INSERT INTO CPJ_PROCESSO_MOTIVO_RELV"
        wSQL = wSQL & "("
        wSQL = wSQL & "Processo,"
        wSQL = wSQL & "codMotivoRelv"
        wSQL = wSQL & ")"
        wSQL = wSQL & " VALUES "
        wSQL = wSQL & "("
        wSQL = wSQL & "$[" & V.Processo & "],"
        wSQL = wSQL & "$[" & V.codMotivoRelv & "]"
        wSQL = wSQL & ")"

        '' Executa a criação do comando SQL
        oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(wSQL, False) Then
            mCnx.Execute(oSQL.CR_SQLGerado, , ADODB.CommandTypeEnum.adCmdUnspecified)
        Else
            Err.Raise(1019, ctObj & "Inclui", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr)
        End If
        oSQL = Nothing

        V = Nothing

        Exit Sub

    End Sub

    ''' <summary>
    ''' Requires the key pair to exist already and raises error 45 otherwise. The order of the
    ''' checks is the same as in Inclui: connection first, then database class, then the key lookup.
    ''' </summary>
    Public Sub Edita(ByVal pObjeto As o77MotRelv)
        '
        '' declaração de variáveis
        Dim wSQL As String
        Dim oSQL As CRSql80.CRSql

        wSQL = ""

        '' validação de conexão
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Edita", , ctErr)
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Edita", , ctErr)
        End If

        '' Testa se existe registro com esta chave
        If Not BuscaChave(pObjeto.Processo, pObjeto.codMotivoRelv) Then
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If
        wSQL = "UPDATE CPJ_PROCESSO_MOTIVO_RELV SET codMotivoRelv = $[" & pObjeto.codMotivoRelv & "]"
        wSQL = wSQL & " WHERE Processo =$[" & pObjeto.Processo & "] AND codMotivoRelv = $[" & pObjeto.codMotivoRelv & "]"

        '' Executa a criação do comando SQL
        oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(wSQL, False) Then
            mCnx.Execute(oSQL.CR_SQLGerado, , ADODB.CommandTypeEnum.adCmdUnspecified)
        Else
            Err.Raise(1019, ctObj & "Edita", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr)
        End If
        oSQL = Nothing

        Exit Sub

    End Sub

    ''' <summary>
    ''' True when at least one row has both the given process and reason code, and False on an empty
    ''' result. Inclui and Edita use it to tell duplicate keys from missing ones.
    ''' </summary>
    Private Function BuscaChave(ByVal pProcesso As String, ByVal pcodMotivoRelv As String) As Boolean
        '
        '' declaração de variáveis
        Dim wSQL As String
        Dim wDSet As ADODB.Recordset
        Dim oSQL As CRSql80.CRSql

        wSQL = ""

        '' validação de conexão
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
        End If

        wSQL = "SELECT * FROM CPJ_PROCESSO_MOTIVO_RELV"

        wSQL = wSQL & " WHERE Processo =$[" & pProcesso & "]"
        wSQL = wSQL & " AND codMotivoRelv = $[" & pcodMotivoRelv & "]"

        '' Executa a criação do comando SQL
        oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(wSQL, False) Then
            wDSet = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019, ctObj & "BuscaChave", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr)
        End If
        oSQL = Nothing

        If wDSet.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If

        wDSet.Close()
        wDSet = Nothing

    End Function
    ''' <summary>
    ''' Unlike Inclui and Edita, no existence check is made first. A key pair that is not stored
    ''' raises no error from this method.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77MotRelv)
        '
        '' declaração de variáveis
        Dim U As o77MotRelv
        Dim wSQL As String
        Dim oSQL As CRSql80.CRSql

        wSQL = ""

        '' validação de conexão
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Exclui", , ctErr)
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Exclui", , ctErr)
        End If

        ' The WHERE text is built before U is released, so the object's values are already copied
        ' into wSQL when the reference is cleared.
        U = pObjeto

        wSQL = "DELETE FROM CPJ_PROCESSO_MOTIVO_RELV"
        wSQL = wSQL & " WHERE Processo =$[" & U.Processo & "]"
        wSQL = wSQL & " AND codMotivoRelv = $[" & U.codMotivoRelv & "]"

        U = Nothing

        '' Executa a criação do comando SQL
        oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(wSQL, False) Then
            mCnx.Execute(oSQL.CR_SQLGerado, , ADODB.CommandTypeEnum.adCmdUnspecified)
        Else
            Err.Raise(1019, ctObj & "Exclui", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr)
        End If
        oSQL = Nothing

        Exit Sub

    End Sub
    ''' <summary>
    ''' Looks up a person code by document number and returns -1 when nothing matches. Only the
    ''' first returned row is used when several persons share the document.
    ''' </summary>
    Public Function PesquisaID(ByVal pDoc As String, ByVal pTipo As Short) As Integer
        '
        '' declaração de variáveis
        Dim wSQL As String
        Dim wDSet As ADODB.Recordset
        Dim oSQL As CRSql80.CRSql

        wSQL = ""
        PesquisaID = -1

        '' validação de conexão
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "PesquisaID", , ctErr)
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "PesquisaID", , ctErr)
        End If

        wSQL = "SELECT pfiCodPessoa"
        wSQL = wSQL & " FROM PESSOA_FISICA"
        ' A pTipo of 0 searches the CPF column. Any other value, not just 1, searches pfiDINumero.
        If pTipo = 0 Then ''cpf
            wSQL = wSQL & " WHERE pfiCPFNumeroDigito =$[" & pDoc & "]"
        Else
            wSQL = wSQL & " WHERE pfiDINumero =$[" & pDoc & "]"
        End If
        '' Executa a criação do comando SQL
        oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(wSQL, False) Then
            wDSet = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019, ctObj & "PesquisaID", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr)
        End If
        oSQL = Nothing

        If Not wDSet.EOF Then
            PesquisaID = wDSet.Fields("pfiCodPessoa").Value
        End If
        wDSet.Close()
        wDSet = Nothing

    End Function

    ''' <summary>
    ''' Always returns a new o77RecmteColab. When the joined query finds no row for the person, its
    ''' properties are left as the object initialises them.
    ''' </summary>
    Public Function BuscaRecmte(ByVal pIUP As Integer) As o77RecmteColab
        '
        '' declaração de variáveis
        Dim wSQL As String
        Dim wDSet As ADODB.Recordset
        Dim oSQL As CRSql80.CRSql
        Dim wRecmte As o77RecmteColab

        wSQL = ""

        '' validação de conexão
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "BuscaRecmte", , ctErr)
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaRecmte", , ctErr)
        End If

        wRecmte = New o77RecmteColab
        wSQL = "SELECT pfuDTInicioContrato, pfuCodLotacao, pffCodCargo, mteNroFilial,"
        wSQL = wSQL & "pffDtRescisao, pesMatrExterna,pesNomeExtenso, mteCodEmpresa"
        wSQL = wSQL & " FROM PESSOA_FUNC, PESSOA_FIS_FUNC,PESSOA_PESS, MATRICULA_EXTERNA"
        wSQL = wSQL & " WHERE pfuCodPessoa=pffCodPessoa"
        wSQL = wSQL & " AND pfuCodPessoa=pesCodPessoa"
        wSQL = wSQL & " AND pfuCodPessoa=mteCodPessoa"
        ' The person code is written with the % marker and no brackets, unlike the $[...] used for
        ' the text values elsewhere.
        wSQL = wSQL & " AND pfuCodPessoa=%" & pIUP

        '' Executa a criação do comando SQL
        oSQL = CR77Lib.oSQL
        If oSQL.CR_Traduz(wSQL, False) Then
            wDSet = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019, ctObj & "BuscaRecmte", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr)
        End If
        oSQL = Nothing

        If Not wDSet.EOF Then
            ' "" & maps NULL columns to empty strings, so the dates come back as text rather than
            ' DBNull.
            wRecmte.NomeReclamante = "" & wDSet.Fields("pesNomeExtenso").Value
            wRecmte.CodCargo = "" & wDSet.Fields("pffCodCargo").Value
            wRecmte.CodLotacao = "" & wDSet.Fields("pfuCodLotacao").Value
            wRecmte.DataAdmissao = "" & wDSet.Fields("pfuDtInicioContrato").Value
            wRecmte.DataSaida = "" & wDSet.Fields("pffDtRescisao").Value
            ' 0 & concatenates as text, so a stored 123 becomes "0123" and a NULL becomes "0".
            ' With Option Strict Off, that string is then converted to the property's type.
            wRecmte.Matricula = 0 & wDSet.Fields("pesMatrExterna").Value
            wRecmte.NroFilial = 0 & wDSet.Fields("mteNroFilial").Value
            wRecmte.CodEmpresa = "" & wDSet.Fields("mteCodEmpresa").Value
        End If

        wDSet.Close()
        wDSet = Nothing

        BuscaRecmte = wRecmte
        wRecmte = Nothing

    End Function

    '' Terminate/initialise
    Private Sub Class_Initialize_VB6()
        '' Código de inicialização
    End Sub
    ''' <summary>
    ''' On Error Resume Next keeps cleanup from raising an error. Only the references are dropped,
    ''' and the shared connection is left for its owner to close.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        '' Código de finalização
        On Error Resume Next

        '' Libera os objetos associados e a conexão com a base de dados
        mDset = Nothing
        mCnx = Nothing
    End Sub
    Public Sub New()
        MyBase.New()
        '' inicialização de variáveis.
        mDescErro = ""
        mCnx = Nothing
        mDset = Nothing
        ' -1 marks the database class as not yet set. It is the value every query method checks
        ' before running.
        mTipoBanco = -1
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Runs the same cleanup as Class_Terminate_VB6 and suppresses finalisation, so that cleanup
    ''' runs at most once through Dispose.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not consulted. Both paths clear the same references through
    ''' Class_Terminate_VB6.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        '' finalização de variáveis.
        Class_Terminate_VB6()
    End Sub

End Class
