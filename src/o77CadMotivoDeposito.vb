' Mirrors the CPJ_MOTIVO_DEPOSITO code table in a collection of o77MotivoDeposito objects and
' writes changes back to it. Before any data method the caller assigns a connection through
' BDConexao and a value through BDClasse, since each method raises 1002 while the connection is
' Nothing and 1020 while the BDClasse value is still the constructor's -1. Statements are built
' with % before numbers and $[...] around text, handed to CR77Lib.oSQL.CR_Traduz, and the
' generated text is executed on the shared connection. Carrega fills the list behind Item and
' Contador, Inclui and Edita consult BuscaChave first, and Proximo suggests the next code.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Friend Class o77CadMotivoDeposito
    Implements System.IDisposable
    '+----------------------------------------------------------------------------+
    '| Descrição: Essa classe tem como objetivo controlar CADASTRO DE MOTIVO DE   |
    '|            DEPÓSITO                                                        |
    '+----------------------------------------------------------------------------+
    '| Toda classe deve ser preenchida com as informações abaixo:                 |
    '+-----------------------+----------------------------------------------------+
    '| Classe                | o77CadMotivoDeposito                              |
    '+-----------------------+----------------------------------------------------+
    '| Tabelas envolvidas    | CPJ_MOTIVO_DEPOSITO                                |
    '+-----------------------+----------------------------------------------------+
    '| Colunas:                          | Indice? (Sim/Nao) |                    |
    '+-----------------------------------+-------------------+--------------------+
    '| Codigo                            | Sim               |                    |
    '+-----------------------------------+-------------------+--------------------+
    '| Denominacao                       | Nao               |                    |
    '+-----------------------------------+-------------------+--------------------+
    Const ctObj As String = "o77CadMotivoDeposito:"
    ''' <summary>
    ''' Sent as the HelpFile argument of each Err.Raise, while ctObj plus the method name becomes
    ''' the Source, e.g. o77CadMotivoDeposito:Inclui.
    ''' </summary>
    Const ctErr As String = "MITADEX"

    '+----------------------------------------------------------------------------+
    '| VARIÁVEIS LOCAIS                                                           |
    '+----------------------------------------------------------------------------+

    Private mCodErro As Integer
    Private mDescErro As String
    Private mTipoErro As Short
    ''' <summary>
    ''' The caller's connection, received through BDConexao; nothing in this class opens or closes
    ''' it, and disposal only sets the reference to Nothing.
    ''' </summary>
    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' Lives only during Carrega: a new recordset is created for each load, and it is closed and
    ''' released after the last row.
    ''' </summary>
    Private mDset As ADODB.Recordset
    ' Variáveis de conteúdo da Classe %, $, &, #, @

    Private mMotivosDeposito As Collection
    Private mOrdemSet As Short
    ''' <summary>
    ''' Holds -1 from the constructor until BDClasse is assigned; any data method finding -1 raises
    ''' 1020 and does nothing else.
    ''' </summary>
    Private mTipoBanco As Short

    '+----------------------------------------------------------------------------+
    '| PROPRIEDADES - Públicas & Privadas                                         |
    '+----------------------------------------------------------------------------+
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal pCnx As ADODB.Connection)
            ' The new object is overwritten at once by the caller's connection, so mCnx ends up
            ' referring to the same connection the caller holds.
            mCnx = New ADODB.Connection
            mCnx = pCnx
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal vTipoBanco As Short)
            mTipoBanco = vTipoBanco
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal value As Short)
            mOrdemSet = value
        End Set
    End Property
    'UPGRADE_NOTE: Object MotivosDeposito may not be destroyed until it is garbage collected.
    Public ReadOnly Property MotivosDeposito() As Collection
        Get
            MotivosDeposito = mMotivosDeposito
        End Get
    End Property

    ''' <summary>
    ''' Indexes the list from the last Carrega starting at 1, as a VB Collection does;
    ''' Item(Contador) is the last row and a larger index raises an error. Without a prior Carrega
    ''' the list is Nothing and this fails.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77MotivoDeposito
        Get
            Item = mMotivosDeposito.Item(pIndice)
        End Get
    End Property

    Public ReadOnly Property Contador() As Short
        Get
            ' Number of objects from the last Carrega; a load of one missing code yields 0.
            Contador = mMotivosDeposito.Count
        End Get
    End Property

    '+----------------------------------------------------------------------------+
    '| Rotina....: Carrega                                                        |
    '| Descrição.:                                                                |
    '+----------------------------------------------------------------------------+
    '| Dados de Saída                                                             |
    '| Variável                                | Necessidade | Descrição          |
    '+-----------------------------------------+-------------+--------------------+
    '| mMotivosDeposito                               |  Obrigatório| Cadastro          |
    '+-----------------------------------------+-------------+--------------------+
    Public Sub Carrega(ByVal pCodigo As Short)

        Dim wObj As o77MotivoDeposito
        Dim wSqlTxt As String


        wSqlTxt = ""
        ' The guards come before any state change, so a failed check leaves the list from the
        ' previous load untouched.
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Carrega", , ctErr)
        End If


        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Carrega", , ctErr)
        End If
        mDset = Nothing
        mDset = New Recordset

        ' Replacing the list before running the query means a failed translation or query leaves
        ' an empty list, never the old rows.
        If Not mMotivosDeposito Is Nothing Then
            'UPGRADE_NOTE: Object mMotivosDeposito may not be destroyed until it is garbage collected.
            mMotivosDeposito = Nothing
        End If
        mMotivosDeposito = New Collection
        Err.Clear()


        ' Montagem da string da instrução SQL
        ' Instrução inicial para montagem do comando SQL
        wSqlTxt = "SELECT * FROM CPJ_MOTIVO_DEPOSITO"

        ' Caso tenha sido passado todos os campos chaves, colocar um WHERE para pesquisar apenas um
        ' registro
        If pCodigo > 0 Then
            ' For example, Carrega(2) builds SELECT * FROM CPJ_MOTIVO_DEPOSITO WHERE Codigo = %2
            ' and yields at most one object, while Carrega(0) or a negative code yields every row
            ' ordered by Codigo.
            wSqlTxt = wSqlTxt & " WHERE Codigo = %" & pCodigo
        Else
            ' Aplicação dos índices
            wSqlTxt = wSqlTxt & " ORDER BY Codigo"
        End If

        With CR77Lib.oSQL
            ' Only text accepted by CR_Traduz reaches the connection; on rejection error 1019
            ' reports CR_MsgErro followed by the generated text.
            If .CR_Traduz(wSqlTxt, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With
        While Not mDset.EOF

            wObj = New o77MotivoDeposito

            ' A "0" prefix makes a null code "0" and a code of 4 "04", both converted back to
            ' numbers under Option Strict Off; the "" prefix on the next line turns a null name
            ' into an empty string.
            wObj.Codigo = 0 & mDset.Fields("Codigo").Value
            wObj.Denominacao = "" & mDset.Fields("Denominacao").Value

            ' No key is given, so objects keep recordset order and, for a full load, ascending
            ' code order.
            mMotivosDeposito.Add(wObj)
            mDset.MoveNext()
            DoEvents6()
        End While
        ' Closing happens only after EOF; if a row raises an error the recordset stays open until
        ' the next load replaces it.
        mDset.Close()

        mDset = Nothing
    End Sub

    '+----------------------------------------------------------------------------+
    '| Rotina....: Inclui                                                         |
    '| Descrição.: Inclui o registro                                          |
    '| Observação: Preencher os DOMÍNIOS OBRIGATÓRIOS antes de chamar esta função |
    '+----------------------------------------------------------------------------+
    '| Dados de entrada                                                           |
    '| Variável        | Domínio |Descrição |
    '+----------------------------------------------------------------------------+
    '| pObjeto   |         |                          |
    '+----------------------------------------------------------------------------+
    Public Sub Inclui(ByVal pObjeto As o77MotivoDeposito)

        Dim wSQL_com As String

        wSQL_com = ""
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Inclui", , ctErr)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Inclui", , ctErr)
        End If

        ' Inserting an existing code is refused before any INSERT is sent: mCodErro is set to 15
        ' and the error is raised.
        If BuscaChave(pObjeto.Codigo) Then
            mCodErro = 15 ' Já existe
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If


        wSQL_com = "INSERT INTO CPJ_MOTIVO_DEPOSITO("
        wSQL_com = wSQL_com & "Codigo,"
        wSQL_com = wSQL_com & "Denominacao)"
        wSQL_com = wSQL_com & " VALUES ("

        With pObjeto
            wSQL_com = wSQL_com & "%" & .Codigo & ","
            ' The name is checked by CR_fCheckTexto and wrapped in $[ ] while the code follows %;
            ' for code 8 the statement ends VALUES (%8,$[...]).
            wSQL_com = wSQL_com & "$[" & CR77Lib.oLib.CR_fCheckTexto(.Denominacao) & "])"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(wSQL_com, False) Then
                ' The Execute result is discarded; only an error from Execute signals a failed
                ' insert.
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With
    End Sub

    '+----------------------------------------------------------------------------+
    '| Rotina....: Edita                                                      |
    '| Descrição.: Atualiza o registro existente                              |
    '| Observação: Apenas registros existentes                                    |
    '+----------------------------------------------------------------------------+
    '| Dados de entrada:                                                          |
    '| Variável        | Domínio |Descrição |
    '+----------------------------------------------------------------------------+
    '| pObjeto    |         |                 |
    '+----------------------------------------------------------------------------+
    '+----------------------------------------------------------------------------+
    Public Sub Edita(ByVal pObjeto As o77MotivoDeposito)

        Dim wSQL_com As String

        wSQL_com = ""
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Edita", , ctErr)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Edita", , ctErr)
        End If
        ' Invocar a função que encontra a chave
        If Not BuscaChave(pObjeto.Codigo) Then
            ' With no row for the code, mCodErro becomes 45 and the UPDATE is never sent, so Edita
            ' cannot add a record.
            mCodErro = 45 ' Não Achou
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If


        With pObjeto
            wSQL_com = "UPDATE CPJ_MOTIVO_DEPOSITO SET "


            ' Only the name changes; the code is used just to find the row, so moving a record to
            ' another code takes Exclui and then Inclui.
            wSQL_com = wSQL_com & "Denominacao =" & "$[" & CR77Lib.oLib.CR_fCheckTexto(.Denominacao) & "]"
            ' Abaixo são as colunas de identificação do registro. Assim caso seja o campo Codigo em
            ' nenhum caso estas colunas devem ser atualizadas
            wSQL_com = wSQL_com & " WHERE Codigo = %" & .Codigo
        End With


        With CR77Lib.oSQL
            If .CR_Traduz(wSQL_com, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With
    End Sub

    '+----------------------------------------------------------------------------+
    '| Rotina....: BuscaChave (PRIVADA)                                           |
    '| Descrição.:                                                                |
    '+----------------------------------------------------------------------------+
    '| Dados de entrada: pCodigo                                              |
    '+----------------------------------------------------------------------------+
    Private Function BuscaChave(ByVal pCodigo As Short) As Boolean

        Dim wSql As String
        Dim wDset As ADODB.Recordset

        wSql = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        End If


        ' Repeating the guards keeps the lookup self-contained, raising the same errors as its
        ' callers would.
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
        End If


        ' Instrução inicial para montagem do comando SQL
        wSql = "SELECT * FROM CPJ_MOTIVO_DEPOSITO"


        'Complementar instrução SQL com os índices disponíveis para a tabela
        wSql = wSql & " WHERE Codigo = %" & pCodigo


        With CR77Lib.oSQL
            If .CR_Traduz(wSql, False) Then
                wDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With

        ' The result depends only on whether any row came back; no field value is examined.
        If wDset.EOF Then

            BuscaChave = False
        Else
            BuscaChave = True
        End If
        '--------------------------------------------------------------------------------------------------
        wDset.Close()
        wDset = Nothing


    End Function

    '+----------------------------------------------------------------------------+
    '| Rotina....: Exclui                                                         |
    '| Descrição.:                                                                |
    '+----------------------------------------------------------------------------+
    '| Dados de entrada: pObjeto                                             |
    '+----------------------------------------------------------------------------+
    Public Sub Exclui(ByVal pObjeto As o77MotivoDeposito)

        Dim wSql As String

        wSql = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Exclui", , ctErr)
        End If


        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Exclui", , ctErr)
        End If

        '--------------------------------------------------------------------------------------------------

        With pObjeto
            ' Instrução inicial para montagem do comando SQL
            wSql = "DELETE FROM CPJ_MOTIVO_DEPOSITO"

            ' No existence check precedes the DELETE, so removing a code that has no row raises no
            ' error from this class.
            wSql = wSql & " WHERE Codigo = %" & .Codigo
        End With


        With CR77Lib.oSQL
            If .CR_Traduz(wSql, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    Public Function Proximo() As Short

        Dim wSql As String
        Dim wDset As ADODB.Recordset
        Dim wCodigo As Short

        wSql = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Proximo", , ctErr)
        End If


        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Proximo", , ctErr)
        End If

        '--------------------------------------------------------------------------------------------------
        wCodigo = -1
        ' Proposes one more than the current maximum: if the largest code is 20 the answer is 21,
        ' and freed codes below it are never suggested.
        wSql = "SELECT MAX(Codigo) as M FROM CPJ_MOTIVO_DEPOSITO"

        With CR77Lib.oSQL
            If .CR_Traduz(wSql, False) Then
                wDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With

        ' If the query returned no row at all, the result stays -1, which callers can read as no
        ' proposal.
        If Not wDset.EOF Then
            If IsDBNull(wDset.Fields("M").Value) Then
                ' An empty table makes MAX return null, so numbering starts at 1.
                wCodigo = 1
            Else
                ' The result is stored as a Short, so when the maximum is already 32767 the
                ' increment cannot fit and an overflow error is raised.
                wCodigo = wDset.Fields("M").Value + 1
            End If
        End If

        wDset.Close()
        wDset = Nothing
        Proximo = wCodigo

    End Function


    Private Sub Class_Initialize_VB6()

    End Sub


    Private Sub Class_Terminate_VB6()
        ' Failures while releasing references are ignored; the connection is dropped, not closed,
        ' since the caller still owns it.
        On Error Resume Next
        mDset = Nothing
        mCnx = Nothing

    End Sub
    Public Sub New()
        MyBase.New()
        mDescErro = ""

        mCnx = Nothing
        mDset = Nothing

        ' Marks the instance as not configured; each data method raises 1020 until BDClasse
        ' supplies another value.
        mTipoBanco = -1
        Class_Initialize_VB6()
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' The disposing argument is ignored; explicit disposal and any other path both end in the same
    ''' release of the two references.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
