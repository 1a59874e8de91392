' Keeps the claimant rows of table CPJ_PROCESSO_RECTE for a legal process: it loads them into an
' in-memory collection of o77Reclamante, inserts, updates, deletes and flags them, works out the
' next Matricula number, and looks up person data in the PESSOA_* tables. The caller must hand
' over an ADODB connection through BDConexao and set BDClasse before any data call, or each method
' raises 1002 or 1020. Every statement is written as a template with $[...] around text values and
' % before numbers, then passed to oSQL.CR_Traduz. Only when that returns True is the generated
' text CR_SQLGerado executed on the shared connection; otherwise error 1019 is raised. Inclui,
' Edita and AtualizaPrep first call BuscaChave to make sure the (Processo, Identificacao) pair is
' new or already exists, and Carrega fills the collection read through Reclamantes, Item and
' Contador.
Option Strict Off
Option Explicit On

Friend Class o77CadReclamante
    Implements IDisposable

    ''' <summary>
    ''' Prefixed to the method name to form the Source of every raised error, for example
    ''' "o77CadReclamante:Carrega".
    ''' </summary>
    Const ctObj As String = "o77CadReclamante:"
    ''' <summary>
    ''' Passed as the fourth argument of Err.Raise, which is the HelpFile slot of that call.
    ''' </summary>
    Const ctErr As String = "HUMANUS"

    ''' <summary>
    ''' Holds the number raised for business-rule failures: 15 when Inclui finds the key already
    ''' present, 45 when Edita or AtualizaPrep cannot find it.
    ''' </summary>
    Dim mCodErro As Integer
    Dim mDescErro As String = ""
    Dim mTipoErro As Short
    ''' <summary>
    ''' The only connection every query in this class runs on; while it is Nothing, each data method
    ''' raises 1002 before building any SQL.
    ''' </summary>
    Dim mCnx As ADODB.Connection = Nothing
    ''' <summary>
    ''' Used only inside Carrega as the recordset it walks; it is closed and set to Nothing once the
    ''' loop ends.
    ''' </summary>
    Dim mDset As ADODB.Recordset = Nothing
    ''' <summary>
    ''' Stays Nothing until the first Carrega, so Reclamantes, Item and Contador depend on Carrega
    ''' having run; each Carrega replaces it with a fresh Collection.
    ''' </summary>
    Dim mReclamantes As Collection
    Dim mOrdemSet As Short
    ''' <summary>
    ''' -1 is the "not set" sentinel; every data method raises 1020 while it still holds -1, so
    ''' BDClasse must be assigned first.
    ''' </summary>
    Dim mTipoBanco As Short = -1
    ''' <summary>
    ''' When it is 1, Carrega keeps only rows whose Preponderante is not 0; any other value applies
    ''' no such filter.
    ''' </summary>
    Dim mReclPreponderante As Short


    ''' <summary>
    ''' Writes pPreponderante to the one row matching the process and identification, raising 45 if
    ''' that row is missing. Other rows of the same process keep their own Preponderante values.
    ''' </summary>
    Public Sub AtualizaPrep(ByVal pProcesso As String, _
                            ByVal pIdentificacao As String, _
                            ByVal pPreponderante As Short)

        '**********************************************************
        'FINALIDADE: Atualiza o reclamante preponderante do processo
        'PARAMETROS: pProcesso
        '            pIdentificacao
        '            pPreponderante
        'RETORNO...:
        'OBSERVACAO:
        '**********************************************************

        Dim lSQLStr As String = ""

        'VERIFICA SE FOI ABERTA A CONEXAO
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Edita", , ctErr)
        End If

        'VERIFICA SE FOI ATRIBUIDA A CLASSE DE BANCO DE DADOS
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Edita", , ctErr)
        End If

        'VERIFICA SE USUARIO JA FOI CADASTRADO ANTERIORMENTE
        If BuscaChave(pProcesso, pIdentificacao) = False Then
            mCodErro = 0045
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If

        'MONTA A INSTRUCAO SQL
        lSQLStr = "UPDATE CPJ_PROCESSO_RECTE SET "
        ' The numeric value follows a bare % marker and text values are wrapped in $[...],
        ' matching the convention of every template in this class.
        lSQLStr = lSQLStr & "Preponderante = %" & pPreponderante
        lSQLStr = lSQLStr & " WHERE Processo =$[" & pProcesso & "]"
        lSQLStr = lSQLStr & " AND Identificacao = $[" & pIdentificacao & "]"

        With oSQL
            ' CR_SQLGerado is executed only on a successful translation; on failure, CR_MsgErro
            ' and the generated text, joined by a newline, become the error description.
            If .CR_Traduz(lSQLStr) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Get and Set hand back and store the caller's connection object; this class never opens or
    ''' closes it, and termination only drops the reference.
    ''' </summary>
    Public Property BDConexao() As ADODB.Connection
        Set(ByVal Value As ADODB.Connection)
            mCnx = New ADODB.Connection

            mCnx = Value
        End Set
        Get
            BDConexao = mCnx
        End Get
    End Property

    ''' <summary>
    ''' Any value other than -1 satisfies the checks in the data methods; the number itself is not
    ''' read anywhere else in this class.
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
    ''' Must be set before Carrega to affect which rows are loaded.
    ''' </summary>
    Public WriteOnly Property ReclPreponderante() As Short
        Set(ByVal Value As Short)
            mReclPreponderante = Value
        End Set
    End Property

    Public ReadOnly Property Reclamantes() As Collection
        Get
            Reclamantes = mReclamantes
        End Get
    End Property

    ''' <summary>
    ''' VB Collection indices start at 1, so valid values run from 1 to Contador; the order is the
    ''' order in which Carrega read the rows.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Reclamante
        Get
            Item = mReclamantes.Item(pIndice)
        End Get
    End Property

    Public ReadOnly Property Contador() As Short
        Get
            Contador = mReclamantes.Count
        End Get
    End Property

    ''' <summary>
    ''' Returns the next Matricula for claimants of the process that carry no person code, as the
    ''' column maximum plus one, or -1 if the query yields no row.
    ''' </summary>
    Public Function Proximo(ByVal pProcesso As String) As Integer

        '**********************************************************
        'FINALIDADE: fornece o proximo codigo de identificacao
        'PARAMETROS: pProcesso
        'RETORNO...:
        'OBSERVACAO:
        '**********************************************************

        Dim lSQLStr As String = ""
        Dim lDsetProx As ADODB.Recordset
        Dim lProximo As Short

        'VERIFICA SE FOI ABERTA A CONEXAO
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Proximo", , ctErr)
        End If

        'VERIFICA SE FOI ATRIBUIDA A CLASSE DE BANCO DE DADOS
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Proximo", , ctErr)
        End If

        ' Kept as the result only when the recordset comes back empty.
        lProximo = -1

        'BUSCA ULTIMO OBJETO CADASTRADO
        lSQLStr = "SELECT MAX(Matricula) as M FROM CPJ_PROCESSO_RECTE"
        ' Only rows with CodPessoa 0 count, so claimants linked to a registered person do not
        ' advance this sequence.
        lSQLStr = lSQLStr & " WHERE CodPessoa = %0 " & " AND Processo =$[" & pProcesso & "]"

        With oSQL
            If .CR_Traduz(lSQLStr) Then
                lDsetProx = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        'DEFINE CODIGO DE IDENTIFICACAO
        If Not lDsetProx.EOF Then
            ' MAX over zero matching rows gives NULL, so numbering starts at 1; if the highest
            ' Matricula is 7, the result is 8.
            If IsDBNull(lDsetProx.Fields("M").Value) Then
                lProximo = 1
            Else
                ' The sum is stored in a Short, so a column maximum of 32767 cannot be advanced
                ' and the conversion raises an overflow error.
                lProximo = lDsetProx.Fields("M").Value + 1
            End If
        End If

        lDsetProx.Close()
        lDsetProx = Nothing

        Return lProximo

    End Function

    ''' <summary>
    ''' With pIdentificacao empty it loads every claimant of the process sorted by name; otherwise
    ''' it loads only rows with that identification. Either way the previous list is replaced.
    ''' </summary>
    Public Sub Carrega(ByVal pProcesso As String, _
                       ByVal pIdentificacao As String)

        '**********************************************************
        'FINALIDADE: Carrega reclamantes do processo
        'PARAMETROS: pProcesso
        '            pIdentificacao
        'RETORNO...:
        'OBSERVACAO:
        '**********************************************************

        Dim lSQLStr As String = ""
        Dim lObjeto As o77Reclamante

        'VERIFICA SE FOI ABERTA A CONEXAO
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Carrega", , ctErr)
        End If

        'VERIFICA SE FOI ATRIBUIDA A CLASSE DE BANCO DE DADOS
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Carrega", , ctErr)
        End If

        'PREPARA DATASET PARA NOVO CARREGAMENTO
        mDset = Nothing
        mDset = New ADODB.Recordset

        ' Any list from an earlier load is discarded rather than merged, so repeated calls never
        ' accumulate duplicates.
        If Not mReclamantes Is Nothing Then
            mReclamantes = Nothing
        End If

        mReclamantes = New Collection

        ' Resets the Err object so leftover error state from earlier calls does not carry into
        ' this load.
        Err.Clear()

        'PREPARA INSTRUCAO SQL
        lSQLStr = "SELECT * FROM CPJ_PROCESSO_RECTE"
        lSQLStr = lSQLStr & " WHERE Processo =$[" & pProcesso & "]"

        If mReclPreponderante = 1 Then
            lSQLStr = lSQLStr & " AND Preponderante <> %0"
        End If

        ' ORDER BY is appended only after all WHERE filters, which keeps the clause order valid
        ' whether or not the Preponderante filter was added.
        If pIdentificacao <> "" Then
            lSQLStr = lSQLStr & " AND Identificacao = $[" & pIdentificacao & "]"
        Else
            lSQLStr = lSQLStr & " Order By NomeReclamante"
        End If

        With oSQL
            If .CR_Traduz(lSQLStr) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With


        'VARRE COLECAO E CARREGA DADOS
        Do Until mDset.EOF
            lObjeto = New o77Reclamante

            ' Concatenating with "" turns a DBNull field into an empty string, so text properties
            ' never receive DBNull.
            lObjeto.Processo = "" & mDset.Fields("Processo").Value
            lObjeto.Identificacao = "" & mDset.Fields("Identificacao").Value

            lObjeto.NomeReclamante = "" & mDset.Fields("NomeReclamante").Value
            ' "0" & value makes a string that is then converted to the numeric property: NULL
            ' gives "0" and becomes 0, while 3 gives "03" and becomes 3.
            lObjeto.TipoIdentificacao = 0 & mDset.Fields("TipoIdentificacao").Value
            lObjeto.CodPessoa = 0 & mDset.Fields("CodPessoa").Value
            lObjeto.CodEmpresa = "" & mDset.Fields("CodEmpresa").Value
            lObjeto.NroFilial = 0 & mDset.Fields("NroFilial").Value
            lObjeto.CodLotacao = "" & mDset.Fields("CodLotacao").Value
            lObjeto.Preponderante = 0 & mDset.Fields("Preponderante").Value
            lObjeto.CodAgrupamento = "" & mDset.Fields("CodAgrupamento").Value
            lObjeto.CodTipoPessoa = "" & mDset.Fields("CodTipoPessoa").Value
            lObjeto.Matricula = 0 & mDset.Fields("Matricula").Value
            lObjeto.Observacao1 = "" & mDset.Fields("Observacao1").Value
            lObjeto.Observacao2 = "" & mDset.Fields("Observacao2").Value
            lObjeto.Observacao3 = "" & mDset.Fields("Observacao3").Value
            lObjeto.Observacao4 = "" & mDset.Fields("Observacao4").Value
            lObjeto.Observacao5 = "" & mDset.Fields("Observacao5").Value
            lObjeto.Observacao6 = "" & mDset.Fields("Observacao6").Value
            lObjeto.CPF = "" & mDset.Fields("CPF").Value
            lObjeto.RG = "" & mDset.Fields("RG").Value
            lObjeto.RazaoSocial = "" & mDset.Fields("RazaoSocial").Value
            lObjeto.CNPJ = "" & mDset.Fields("CNPJ").Value
            lObjeto.EndRua = "" & mDset.Fields("EndRua").Value
            lObjeto.EndNumero = "" & mDset.Fields("EndNumero").Value
            lObjeto.EndComplem = "" & mDset.Fields("EndComplem").Value
            lObjeto.EndBairro = "" & mDset.Fields("EndBairro").Value
            lObjeto.EndCidade = "" & mDset.Fields("EndCidade").Value
            lObjeto.EndEstado = "" & mDset.Fields("EndEstado").Value
            lObjeto.EndCEP = "" & mDset.Fields("EndCEP").Value
            ' Added without a key, so the collection order is the recordset order and items can
            ' only be reached by position.
            mReclamantes.Add(lObjeto)

            mDset.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        Loop

        ' After the loop only the collection holds the data; the recordset is closed and released.
        mDset.Close()
        mDset = Nothing

    End Sub

    ''' <summary>
    ''' Inserts one claimant row built from pObjeto, raising 15 if its process and identification
    ''' pair is already stored.
    ''' </summary>
    Public Sub Inclui(ByVal pObjeto As o77Reclamante)

        '**********************************************************
        'FINALIDADE: inclui novo reclamante no banco
        'PARAMETROS: pObjeto = Objeto com os dados a serem incluidos
        'RETORNO...:
        'OBSERVACAO:
        '**********************************************************

        Dim lSQLStr As String = ""

        'VERIFICA SE FOI ABERTA A CONEXAO
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Inclui", , ctErr)
        End If

        'VERIFICA SE FOI ATRIBUIDA A CLASSE DE BANCO DE DADOS
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Inclui", , ctErr)
        End If
        'VERIFICA SE USUARIO JA FOI CADASTRADO ANTERIORMENTE
        If BuscaChave(pObjeto.Processo, pObjeto.Identificacao) = True Then
            mCodErro = 0015
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If

        With pObjeto

            'MONTA A INSTRUCAO SQL
            lSQLStr = "INSERT INTO CPJ_PROCESSO_RECTE"
            lSQLStr = lSQLStr & "("
            lSQLStr = lSQLStr & "Processo,"
            lSQLStr = lSQLStr & "Identificacao,"
            lSQLStr = lSQLStr & "NomeReclamante,"
            lSQLStr = lSQLStr & "TipoIdentificacao,"
            lSQLStr = lSQLStr & "CodPessoa,"
            lSQLStr = lSQLStr & "CodEmpresa,"
            lSQLStr = lSQLStr & "NroFilial,"
            lSQLStr = lSQLStr & "CodLotacao,"
            lSQLStr = lSQLStr & "Preponderante,"
            lSQLStr = lSQLStr & "CodAgrupamento,"
            lSQLStr = lSQLStr & "CodTipoPessoa,"
            lSQLStr = lSQLStr & "Matricula,"
            lSQLStr = lSQLStr & "Observacao1,"
            lSQLStr = lSQLStr & "Observacao2,"
            lSQLStr = lSQLStr & "Observacao3,"
            lSQLStr = lSQLStr & "Observacao4,"
            lSQLStr = lSQLStr & "Observacao5,"
            lSQLStr = lSQLStr & "Observacao6,"
            lSQLStr = lSQLStr & "CPF,"
            lSQLStr = lSQLStr & "RG,"
            lSQLStr = lSQLStr & "RazaoSocial,"
            lSQLStr = lSQLStr & "CNPJ,"
            lSQLStr = lSQLStr & "EndRua,"
            lSQLStr = lSQLStr & "EndNumero,"
            lSQLStr = lSQLStr & "EndComplem,"
            lSQLStr = lSQLStr & "EndBairro,"
            lSQLStr = lSQLStr & "EndCidade,"
            lSQLStr = lSQLStr & "EndEstado,"
            lSQLStr = lSQLStr & "EndCEP"
            lSQLStr = lSQLStr & ")"
            lSQLStr = lSQLStr & " VALUES "
            lSQLStr = lSQLStr & "("
            lSQLStr = lSQLStr & "$[" & .Processo & "],"
            lSQLStr = lSQLStr & "$[" & .Identificacao & "],"
            ' NomeReclamante is passed through CR77Lib.oLib.CR_fCheckTexto before being placed in
            ' the template, as Edita also does; the other text fields go in as given.
            lSQLStr = lSQLStr & "$[" & CR77Lib.oLib.CR_fCheckTexto(.NomeReclamante) & "],"
            lSQLStr = lSQLStr & "%" & .TipoIdentificacao & ","
            lSQLStr = lSQLStr & "%" & .CodPessoa & ","
            lSQLStr = lSQLStr & "$[" & .CodEmpresa & "],"
            lSQLStr = lSQLStr & "%" & .NroFilial & ","
            lSQLStr = lSQLStr & "$[" & .CodLotacao & "],"
            lSQLStr = lSQLStr & "%" & .Preponderante & ","
            lSQLStr = lSQLStr & "$[" & .CodAgrupamento & "],"
            lSQLStr = lSQLStr & "$[" & .CodTipoPessoa & "],"
            lSQLStr = lSQLStr & "%" & .Matricula & ","
            lSQLStr = lSQLStr & "$[" & .Observacao1 & "],"
            lSQLStr = lSQLStr & "$[" & .Observacao2 & "],"
            lSQLStr = lSQLStr & "$[" & .Observacao3 & "],"
            lSQLStr = lSQLStr & "$[" & .Observacao4 & "],"
            lSQLStr = lSQLStr & "$[" & .Observacao5 & "],"
            lSQLStr = lSQLStr & "$[" & .Observacao6 & "],"
            lSQLStr = lSQLStr & "$[" & .CPF & "],"
            lSQLStr = lSQLStr & "$[" & .RG & "],"
            lSQLStr = lSQLStr & "$[" & .RazaoSocial & "],"
            lSQLStr = lSQLStr & "$[" & .CNPJ & "],"
            lSQLStr = lSQLStr & "$[" & .EndRua & "],"
            lSQLStr = lSQLStr & "$[" & .EndNumero & "],"
            lSQLStr = lSQLStr & "$[" & .EndComplem & "],"
            lSQLStr = lSQLStr & "$[" & .EndBairro & "],"
            lSQLStr = lSQLStr & "$[" & .EndCidade & "],"
            lSQLStr = lSQLStr & "$[" & .EndEstado & "],"
            lSQLStr = lSQLStr & "$[" & .EndCEP & "]"
            lSQLStr = lSQLStr & ")"

        End With

        With oSQL
            If .CR_Traduz(lSQLStr) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Overwrites every non-key column of the row matching pObjeto's process and identification,
    ''' raising 45 if that row does not exist.
    ''' </summary>
    Public Sub Edita(ByVal pObjeto As o77Reclamante)

        '**********************************************************
        'FINALIDADE: Edita dado de reclamante
        'PARAMETROS: pObjeto = Objeto com os dados a serem gravados
        'RETORNO...:
        'OBSERVACAO:
        '**********************************************************

        Dim lSQLStr As String = ""

        'VERIFICA SE FOI ABERTA A CONEXAO
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Edita", , ctErr)
        End If

        'VERIFICA SE FOI ATRIBUIDA A CLASSE DE BANCO DE DADOS
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Edita", , ctErr)
        End If

        'VERIFICA SE USUARIO JA FOI CADASTRADO ANTERIORMENTE
        If BuscaChave(pObjeto.Processo, pObjeto.Identificacao) = False Then
            mCodErro = 0045
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If

        With pObjeto

            'MONTA A INSTRUCAO SQL
            lSQLStr = "UPDATE CPJ_PROCESSO_RECTE SET "
            lSQLStr = lSQLStr & "NomeReclamante =$[" & CR77Lib.oLib.CR_fCheckTexto(.NomeReclamante) & "],"
            lSQLStr = lSQLStr & "TipoIdentificacao =%" & .TipoIdentificacao & ","
            lSQLStr = lSQLStr & "CodPessoa = %" & .CodPessoa & ","
            lSQLStr = lSQLStr & "CodEmpresa = $[" & .CodEmpresa & "],"
            lSQLStr = lSQLStr & "NroFilial = %" & .NroFilial & ","
            lSQLStr = lSQLStr & "CodLotacao = $[" & .CodLotacao & "],"
            lSQLStr = lSQLStr & "Preponderante = %" & .Preponderante & ","
            lSQLStr = lSQLStr & "CodAgrupamento = $[" & .CodAgrupamento & "],"
            lSQLStr = lSQLStr & "CodTipoPessoa = $[" & .CodTipoPessoa & "],"
            lSQLStr = lSQLStr & "Matricula = %" & .Matricula & ","
            lSQLStr = lSQLStr & "Observacao1 = $[" & .Observacao1 & "],"
            lSQLStr = lSQLStr & "Observacao2 = $[" & .Observacao2 & "],"
            lSQLStr = lSQLStr & "Observacao3 = $[" & .Observacao3 & "],"
            lSQLStr = lSQLStr & "Observacao4 = $[" & .Observacao4 & "],"
            lSQLStr = lSQLStr & "Observacao5 = $[" & .Observacao5 & "],"
            lSQLStr = lSQLStr & "Observacao6 = $[" & .Observacao6 & "],"
            lSQLStr = lSQLStr & "CPF = $[" & .CPF & "],"
            lSQLStr = lSQLStr & "RG = $[" & .RG & "],"
            lSQLStr = lSQLStr & "RazaoSocial = $[" & .RazaoSocial & "],"
            lSQLStr = lSQLStr & "CNPJ = $[" & .CNPJ & "],"
            lSQLStr = lSQLStr & "EndRua = $[" & .EndRua & "],"
            lSQLStr = lSQLStr & "EndNumero = $[" & .EndNumero & "],"
            lSQLStr = lSQLStr & "EndComplem = $[" & .EndComplem & "],"
            lSQLStr = lSQLStr & "EndBairro = $[" & .EndBairro & "],"
            lSQLStr = lSQLStr & "EndCidade = $[" & .EndCidade & "],"
            lSQLStr = lSQLStr & "EndEstado = $[" & .EndEstado & "],"
            lSQLStr = lSQLStr & "EndCEP = $[" & .EndCEP & "]"
            lSQLStr = lSQLStr & " WHERE Processo =$[" & .Processo & "]"
            lSQLStr = lSQLStr & " AND Identificacao = $[" & .Identificacao & "]"

        End With

        With oSQL
            If .CR_Traduz(lSQLStr) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Tells whether at least one row exists with the given process and identification; it is used
    ''' as the existence check by Inclui, Edita and AtualizaPrep.
    ''' </summary>
    Private Function BuscaChave(ByVal pProcesso As String, _
                                ByVal pIdentificacao As String) As Boolean

        '**********************************************************
        'FINALIDADE: verifica a existencia de uma chave na entidade
        'PARAMETROS: pProcesso = Processo
        '            pIdentificacao = Codigo de identificação do processo
        'RETORNO...:
        'OBSERVACAO:
        '**********************************************************

        Dim lSQLStr As String = ""
        Dim lDsetRows As ADODB.Recordset

        'VERIFICA SE FOI ABERTA A CONEXAO
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        End If

        'VERIFICA SE FOI ATRIBUIDA A CLASSE DE BANCO DE DADOS
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
        End If


        'MONTA INSTRUCAO SQL
        lSQLStr = "SELECT * FROM CPJ_PROCESSO_RECTE"
        lSQLStr = lSQLStr & " WHERE Processo =$[" & pProcesso & "]"
        lSQLStr = lSQLStr & " AND Identificacao = $[" & pIdentificacao & "]"

        With oSQL
            If .CR_Traduz(lSQLStr) Then
                lDsetRows = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' Only whether a row exists matters; none of the selected columns are read.
        If lDsetRows.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If

        lDsetRows.Close()
        lDsetRows = Nothing

    End Function

    ''' <summary>
    ''' Deletes by process and identification only, reading no other property of pObjeto. No
    ''' BuscaChave check is made, so an absent row raises nothing from this method.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77Reclamante)

        '**********************************************************
        'FINALIDADE: Exclusao de um reclamante
        'PARAMETROS: pObjeto = Objeto a ser usado como referencia
        'RETORNO...:
        'OBSERVACAO:
        '**********************************************************

        Dim lSQLStr As String = ""

        'VERIFICA SE FOI ABERTA A CONEXAO
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Exclui", , ctErr)
        End If

        'VERIFICA SE FOI ATRIBUIDA A CLASSE DE BANCO DE DADOS
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Exclui", , ctErr)
        End If

        With pObjeto

            'MONTA INSTRUCAO SQL
            lSQLStr = "DELETE FROM CPJ_PROCESSO_RECTE"
            lSQLStr = lSQLStr & " WHERE Processo =$[" & .Processo & "]"
            lSQLStr = lSQLStr & " AND Identificacao = $[" & .Identificacao & "]"

        End With

        With oSQL
            If .CR_Traduz(lSQLStr) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns pfiCodPessoa of the person whose document matches pDoc, or -1 when no row matches.
    ''' </summary>
    Public Function PesquisaID(ByVal pDoc As String, _
                                ByVal pTipo As Short) As Integer

        '**********************************************************
        'FINALIDADE: verifica a existencia de uma chave na entidade e retorna o IUP
        'PARAMETROS: pDoc = Numero do documento
        '            pTipo = Tipo do documento (0 = CPF)
        'RETORNO...:
        'OBSERVACAO:
        '**********************************************************

        Dim lSQLStr As String = ""
        Dim lDsetRows As ADODB.Recordset

        PesquisaID = -1

        'VERIFICA SE FOI ABERTA A CONEXAO
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "PesquisaID", , ctErr)
        End If

        'VERIFICA SE FOI ATRIBUIDA A CLASSE DE BANCO DE DADOS
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "PesquisaID", , ctErr)
        End If


        'MONTA INSTRUCAO SQL
        lSQLStr = "SELECT pfiCodPessoa"
        lSQLStr = lSQLStr & " FROM PESSOA_FISICA"
        ' A pTipo of 0 searches the CPF column; any other value searches pfiDINumero.
        If pTipo = 0 Then
            lSQLStr = lSQLStr & " WHERE pfiCPFNumeroDigito =$[" & pDoc & "]"
        Else
            lSQLStr = lSQLStr & " WHERE pfiDINumero =$[" & pDoc & "]"

        End If

        With oSQL
            If .CR_Traduz(lSQLStr) Then
                lDsetRows = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "PesquisaID", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If lDsetRows.EOF = False Then
            ' Only the first returned row is read, so if several people share the document, the
            ' first one in result order wins.
            PesquisaID = lDsetRows.Fields("pfiCodPessoa").Value
        End If

        lDsetRows.Close()
        lDsetRows = Nothing

    End Function

    ''' <summary>
    ''' Builds an o77RecmteColab from the employment, person and external-registration data of
    ''' person pIUP.
    ''' </summary>
    Public Function BuscaRecmte(ByVal pIUP As Integer) As o77RecmteColab

        '**********************************************************
        'FINALIDADE: Carrega o recmte a partir do IUP
        'PARAMETROS: pIUP
        'RETORNO...:
        'OBSERVACAO:
        '**********************************************************

        Dim lSQLStr As String = ""
        Dim lObjeto As o77RecmteColab
        Dim lDsetRows As ADODB.Recordset

        'VERIFICA SE FOI ABERTA A CONEXAO
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaRecmte", , ctErr)
        End If

        'VERIFICA SE FOI ATRIBUIDA A CLASSE DE BANCO DE DADOS
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaRecmte", , ctErr)
        End If

        'INICIALIZA RETORNO
        lObjeto = New o77RecmteColab

        'PREPARA INSTRUCAO SQL
        lSQLStr = "SELECT pfuDTInicioContrato, pfuCodLotacao, pffCodCargo, mteNroFilial,"
        lSQLStr = lSQLStr & "pffDtRescisao, pesMatrExterna,pesNomeExtenso, mteCodEmpresa"
        lSQLStr = lSQLStr & " FROM PESSOA_FUNC, PESSOA_FIS_FUNC,PESSOA_PESS, MATRICULA_EXTERNA"
        ' The four tables are joined on the person code, so a person missing from any one of them
        ' yields no row and an empty result.
        lSQLStr = lSQLStr & " WHERE pfuCodPessoa=pffCodPessoa"
        lSQLStr = lSQLStr & " AND pfuCodPessoa=pesCodPessoa"
        lSQLStr = lSQLStr & " AND pfuCodPessoa=mteCodPessoa"
        lSQLStr = lSQLStr & " AND pfuCodPessoa=%" & pIUP

        With oSQL
            If .CR_Traduz(lSQLStr) Then
                lDsetRows = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaRecmte", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        'CARREGA DADOS
        If lDsetRows.EOF = False Then
            lObjeto.NomeReclamante = "" & lDsetRows.Fields("pesNomeExtenso").Value
            lObjeto.CodCargo = "" & lDsetRows.Fields("pffCodCargo").Value
            lObjeto.CodLotacao = "" & lDsetRows.Fields("pfuCodLotacao").Value
            ' Dates are stored as text through "" &, and a NULL date becomes an empty string.
            lObjeto.DataAdmissao = "" & lDsetRows.Fields("pfuDtInicioContrato").Value
            lObjeto.DataSaida = "" & lDsetRows.Fields("pffDtRescisao").Value
            ' Uses the same "0" & value pattern as Carrega, so a NULL number becomes 0.
            lObjeto.Matricula = 0 & lDsetRows.Fields("pesMatrExterna").Value
            lObjeto.NroFilial = 0 & lDsetRows.Fields("mteNroFilial").Value
            lObjeto.CodEmpresa = "" & lDsetRows.Fields("mteCodEmpresa").Value
        End If

        'FINALIZA ROTINA
        lDsetRows.Close()
        lDsetRows = Nothing

        'RETORNA RECLAMANTE
        Return lObjeto

    End Function


    Private Sub Class_Initialize_VB6()

    End Sub

    ''' <summary>
    ''' No setup runs beyond the field initialisers, so a new instance starts with mTipoBanco at -1
    ''' and no connection, and must be configured before use.
    ''' </summary>
    Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub


    ''' <summary>
    ''' Drops the recordset and connection references under On Error Resume Next, so a failure
    ''' during cleanup is not passed on to Dispose or the finalizer.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        On Error Resume Next

        mDset = Nothing
        mCnx = Nothing

    End Sub

    ''' <summary>
    ''' Runs the same cleanup when the garbage collector reclaims an instance that was never
    ''' disposed.
    ''' </summary>
    Protected Overrides Sub Finalize()
        Class_Terminate_VB6()
        MyBase.Finalize()
    End Sub

    ''' <summary>
    ''' Suppressing finalization after the cleanup keeps it from running a second time in the
    ''' finalizer.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not consulted; both the Dispose path and the finalizer path run the
    ''' same cleanup.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
