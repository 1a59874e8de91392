Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Keeps the CPJ_PREPOSTO rows in step with o77Preposto objects. A caller must set BDConexao and
''' BDClasse before any query method, or those methods raise an error. Carrega fills the Prepostos
''' collection, and Inclui, Edita and Exclui each build one command and run it at once.
''' </summary>
Friend Class o77CadPreposto
    Implements IDisposable
    
    ''' <summary>
    ''' Prefix for the Source argument of every Err.Raise, so an error reads as the class name
    ''' followed by the method name, such as "o77CadPreposto:Carrega".
    ''' </summary>
    Private Const ctObj As String = "o77CadPreposto:"
    ''' <summary>
    ''' Passed as the fourth argument of Err.Raise, which is the HelpFile slot, on every error this
    ''' class raises.
    ''' </summary>
    Private Const ctErr As String = "MITADEX"
    
    ''' <summary>
    ''' Holds the number just before Inclui raises 15 or Edita raises 45; the shown code never reads
    ''' it back.
    ''' </summary>
    Private mCodErro As Integer
    Private mDescErro As String
    Private mTipoErro As Short 'ADODB.ErrorTypeEnum'
    
    
    Private mCnx As ADODB.Connection
    Private mDset As ADODB.Recordset
    Private mPrepostos As Collection
    Private mOrdemSet As Short
    ''' <summary>
    ''' Starts at -1 in New, and every query method raises error 1020 while it is still -1. So
    ''' BDClasse must be set before any Carrega, Inclui, Edita, Exclui or Proximo call, whatever
    ''' value is chosen.
    ''' </summary>
    Private mTipoBanco As Short '=-1 Falta definir; =0 Access; =1 = SQLServer
    
    '= Define ou retorna o ponteiro da conexão corrente,
    '= que esta classe está utilizando;.
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            ' The new Connection is replaced on the next line, so the field ends up pointing at
            ' the caller's connection object, which this class then shares with the caller.
            mCnx = New ADODB.Connection
            mCnx = Value
        End Set
    End Property
    
    '= Define a classe de conexão utilizada.
    '= 0) SQL Server;
    '= 1) Access',
    '= etc..
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property
    
    '= Define a ordem de recordsets, quando da
    '= leitura...
    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mOrdemSet = Value
        End Set
    End Property
    
    ''' <summary>
    ''' This is Nothing before the first Carrega. It is also Nothing after a Carrega that found no
    ''' rows, because the collection is only created when the recordset has at least one row.
    ''' </summary>
    Public ReadOnly Property Prepostos() As Collection
        Get
            '= Retorna a coleção de objetos criados após
            '= a última chamada ao método 'Carrega'...
            '=
            Prepostos = mPrepostos
            
        End Get
    End Property
    
    ''' <summary>
    ''' The index is passed straight to a VB Collection, which counts from 1, so valid values run
    ''' from 1 to Contador.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Preposto
        Get
            '= Retorna um dos itens da coleção de objetos criados...
            '=
            Item = mPrepostos.Item(pIndice)
            
        End Get
    End Property
    
    ''' <summary>
    ''' This reads Count on mPrepostos, so it needs a prior Carrega that returned rows; otherwise
    ''' the collection reference is Nothing.
    ''' </summary>
    Public ReadOnly Property Contador() As Short
        Get
            '= Informa a quantidade de elementos retornados na coleção,
            '= após a última chamada ao método 'Carrega'...
            '=
            Contador = mPrepostos.Count
            
        End Get
    End Property
    
    ''' <summary>
    ''' Returns True when at least one row has the given CodPreposto. Inclui uses it to refuse
    ''' duplicates and Edita uses it to refuse missing rows. The recordset is closed before
    ''' returning, so it holds no open cursor.
    ''' </summary>
    Private Function BuscaChave(ByVal pCodPreposto As Integer) As Boolean
        
        Dim mCmd As String
        Dim mRds As ADODB.Recordset
        
        mCmd = ""
        
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "BuscaChave", vbNullString, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "BuscaChave", vbNullString, ctErr)
        
        '= Monta o comando SQL de seleção...
        '=
        mCmd = "SELECT * FROM CPJ_PREPOSTO"
        mCmd = mCmd & " WHERE "
        ' The % marker before the number and the $[ ] and @ markers used elsewhere are written for
        ' CR_Traduz to interpret; the text actually executed is CR_SQLGerado.
        mCmd = mCmd & "CodPreposto = %" & pCodPreposto
        With CR77Lib.oSQL
            ' When translation fails, error 1019 carries both the library message and the
            ' generated text, so the failing SQL appears in the error description.
            If .CR_Traduz(mCmd, False) Then
                mRds = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        
        '= Verifica se o registro já existe...
        '=
        If (mRds.EOF) Then
            BuscaChave = False
            
        Else
            BuscaChave = True
            
        End If
        mRds.Close()
        
        '= Apaga os objetos criados...
        mRds = Nothing
        
    End Function
    
    Public Sub Carrega(ByVal pCodPreposto As Integer)
        
        Dim mCmd As String
        
        mCmd = ""
        
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Carrega", vbNullString, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Carrega", vbNullString, ctErr)
        
        ' The old collection is dropped first, so a failed or empty load never leaves the previous
        ' results visible through Prepostos, Item or Contador.
        If Not (mPrepostos Is Nothing) Then mPrepostos = Nothing
        mDset = Nothing
        mDset = New ADODB.Recordset
        
        Err.Clear()
        
        '= Monta o comando SQL de seleção...
        '=
        mCmd = "SELECT * FROM CPJ_PREPOSTO"
        ' A positive code loads at most the matching row; zero or a negative code loads the whole
        ' table ordered by CodPreposto ascending.
        If (pCodPreposto > 0) Then
            mCmd = mCmd & " WHERE CodPreposto = %" & pCodPreposto
            
        Else
            mCmd = mCmd & " ORDER BY CodPreposto ASC"
            
        End If
        With CR77Lib.oSQL
            If .CR_Traduz(mCmd, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        
        With mDset
            
            '= Verifica se o registro já existe...
            '=
            If Not (.EOF) Then
                
                Dim Obj As o77Preposto
                
                mPrepostos = New Collection
                Do While Not (.EOF)
                    Obj = New o77Preposto
                    
                    ' Concatenating 0 turns a DBNull field into "0" and a value of 12 into "012".
                    ' With Option Strict Off, either string converts back to a number (0 or 12) on
                    ' assignment.
                    Obj.CodPreposto = 0 & .Fields("CodPreposto").Value
                    Obj.CodPessoa = 0 & .Fields("CodPessoa").Value
                    ' Prefixing "" turns a DBNull field into an empty string, so every text
                    ' property receives a string and never DBNull.
                    Obj.NomeExtenso = "" & .Fields("NomeExtenso").Value
                    Obj.DINumero = "" & .Fields("DINumero").Value
                    Obj.DIDtEmissao = "" & .Fields("DIDtEmissao").Value
                    Obj.DIOrgaoEmissor = "" & .Fields("DIOrgaoEmissor").Value
                    Obj.DIEstado = "" & .Fields("DIEstado").Value
                    Obj.CPFNumeroDigito = "" & .Fields("CPFNumeroDigito").Value
                    Obj.Nacionalidade = "" & .Fields("Nacionalidade").Value
                    Obj.EstadoCivil = "" & .Fields("EstadoCivil").Value
                    Obj.EndRua = "" & .Fields("EndRua").Value
                    Obj.EndNumero = "" & .Fields("EndNumero").Value
                    Obj.EndComplem = "" & .Fields("EndComplem").Value
                    Obj.EndBairro = "" & .Fields("EndBairro").Value
                    Obj.EndCidade = "" & .Fields("EndCidade").Value
                    Obj.EndEstado = "" & .Fields("EndEstado").Value
                    Obj.EndCEP = "" & .Fields("EndCEP").Value
                    
                    '= Acrescenta objeto criado à coleção...
                    '=
                    Call mPrepostos.Add(Obj)
                    
                    .MoveNext()
                    ' This is called once per row, between reading rows, so a large table load
                    ' gives the application a chance to process pending events.
                    VBLibrary.VB6Methods.DoEvents6()
                    
                Loop
            End If
            
            ' The recordset is closed whether or not any rows were read, and Carrega never closes
            ' the shared connection.
            .Close()
            
        End With
        
        '= Apaga os objetos criados...
        mDset = Nothing
        
    End Sub
    
    Public Sub Edita(ByVal pObjeto As o77Preposto)
        '/*\
        '|*| Edita um objeto na tabela
        '|*|
        '|*| Parâmetros:
        '|*|   pObjeto - Instância do objeto a ser editado
        '\*/
        
        Dim mCmd As String
        
        mCmd = ""
        
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Edita", vbNullString, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Edita", vbNullString, ctErr)
        
        '= Antes de tentar a alteração, verifica a existência do registro...
        '=
        If Not (BuscaChave(pObjeto.CodPreposto)) Then
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", vbNullString, ctErr)
        End If
        
        With pObjeto
            
            '= Monta o comando SQL de atualização...
            '=
            mCmd = "UPDATE CPJ_PREPOSTO SET "
            mCmd = mCmd & "CodPessoa = %" & .CodPessoa & ","
            mCmd = mCmd & "NomeExtenso = $[" & .NomeExtenso & "],"
            mCmd = mCmd & "DINumero = $[" & .DINumero & "],"
            ' The date is written with the @ marker only when IsDate6 accepts it; for example, an
            ' empty DIDtEmissao produces "DIDtEmissao = NULL" instead of a quoted empty value.
            mCmd = mCmd & "DIDtEmissao = " & If(VBLibrary.VB6Methods.IsDate6(.DIDtEmissao), "@" & .DIDtEmissao, "NULL") & ","
            mCmd = mCmd & "DIOrgaoEmissor = $[" & .DIOrgaoEmissor & "],"
            mCmd = mCmd & "DIEstado = $[" & .DIEstado & "],"
            mCmd = mCmd & "CPFNumeroDigito = $[" & .CPFNumeroDigito & "],"
            mCmd = mCmd & "Nacionalidade = $[" & .Nacionalidade & "],"
            mCmd = mCmd & "EstadoCivil = $[" & .EstadoCivil & "],"
            mCmd = mCmd & "EndRua = $[" & .EndRua & "],"
            mCmd = mCmd & "EndNumero = $[" & .EndNumero & "],"
            mCmd = mCmd & "EndComplem = $[" & .EndComplem & "],"
            mCmd = mCmd & "EndBairro = $[" & .EndBairro & "],"
            mCmd = mCmd & "EndCidade = $[" & .EndCidade & "],"
            mCmd = mCmd & "EndEstado = $[" & .EndEstado & "],"
            mCmd = mCmd & "EndCEP = $[" & .EndCEP & "]"
            mCmd = mCmd & " WHERE "
            ' Every column except the key is rewritten, so fields left empty on pObjeto overwrite
            ' stored values with empty text.
            mCmd = mCmd & "CodPreposto = %" & .CodPreposto
            With CR77Lib.oSQL
                If .CR_Traduz(mCmd, False) Then
                    Call mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
            
        End With
        
    End Sub
    
    ''' <summary>
    ''' Unlike Inclui and Edita, this method does not check that the row exists, so deleting a code
    ''' with no row still runs the DELETE.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77Preposto)
        '/*\
        '|*| Exclui um objeto da tabela
        '|*|
        '|*| Parâmetros:
        '|*|   pObjeto - Instância do objeto a ser excluido
        '\*/
        
        Dim mCmd As String
        
        mCmd = ""
        
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Exclui", vbNullString, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Exclui", vbNullString, ctErr)
        
        With pObjeto
            
            '= Monta o comando SQL de exclusão...
            '=
            mCmd = "DELETE FROM CPJ_PREPOSTO"
            mCmd = mCmd & " WHERE "
            mCmd = mCmd & "CodPreposto = %" & .CodPreposto
            With CR77Lib.oSQL
                If .CR_Traduz(mCmd, False) Then
                    Call mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
            
        End With
        
    End Sub
    
    Public Sub Inclui(ByVal pObjeto As o77Preposto)
        '/*\
        '|*| Inclui um objeto na tabela
        '|*|
        '|*| Parâmetros:
        '|*|   pObjeto - Instância do objeto a ser incluido
        '\*/
        
        Dim mCmd As String
        
        mCmd = ""
        
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Inclui", vbNullString, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Inclui", vbNullString, ctErr)
        
        ' Error 15 is raised when the code is already present, so callers usually obtain a fresh
        ' code from Proximo before calling this.
        If (BuscaChave(pObjeto.CodPreposto)) Then
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", vbNullString, ctErr)
        End If
        
        With pObjeto
            
            '= Monta o comando SQL de inclusão...
            '=
            mCmd = "INSERT INTO CPJ_PREPOSTO "
            mCmd = mCmd & "("
            ' The column list and the VALUES list below must stay in the same order, because
            ' values are matched to columns by position.
            mCmd = mCmd & "CodPreposto,"
            mCmd = mCmd & "CodPessoa,"
            mCmd = mCmd & "NomeExtenso,"
            mCmd = mCmd & "DINumero,"
            mCmd = mCmd & "DIDtEmissao,"
            mCmd = mCmd & "DIOrgaoEmissor,"
            mCmd = mCmd & "DIEstado,"
            mCmd = mCmd & "CPFNumeroDigito,"
            mCmd = mCmd & "Nacionalidade,"
            mCmd = mCmd & "EstadoCivil,"
            mCmd = mCmd & "EndRua,"
            mCmd = mCmd & "EndNumero,"
            mCmd = mCmd & "EndComplem,"
            mCmd = mCmd & "EndBairro,"
            mCmd = mCmd & "EndCidade,"
            mCmd = mCmd & "EndEstado,"
            mCmd = mCmd & "EndCEP"
            mCmd = mCmd & ")"
            mCmd = mCmd & " VALUES "
            mCmd = mCmd & "("
            mCmd = mCmd & "%" & .CodPreposto & ","
            mCmd = mCmd & "%" & .CodPessoa & ","
            mCmd = mCmd & "$[" & .NomeExtenso & "],"
            mCmd = mCmd & "$[" & .DINumero & "],"
            ' This uses the same rule as Edita: a value IsDate6 rejects is stored as NULL.
            mCmd = mCmd & If(VBLibrary.VB6Methods.IsDate6(.DIDtEmissao), "@" & .DIDtEmissao, "NULL") & ","
            mCmd = mCmd & "$[" & .DIOrgaoEmissor & "],"
            mCmd = mCmd & "$[" & .DIEstado & "],"
            mCmd = mCmd & "$[" & .CPFNumeroDigito & "],"
            mCmd = mCmd & "$[" & .Nacionalidade & "],"
            mCmd = mCmd & "$[" & .EstadoCivil & "],"
            mCmd = mCmd & "$[" & .EndRua & "],"
            mCmd = mCmd & "$[" & .EndNumero & "],"
            mCmd = mCmd & "$[" & .EndComplem & "],"
            mCmd = mCmd & "$[" & .EndBairro & "],"
            mCmd = mCmd & "$[" & .EndCidade & "],"
            mCmd = mCmd & "$[" & .EndEstado & "],"
            mCmd = mCmd & "$[" & .EndCEP & "]"
            mCmd = mCmd & ")"
            With CR77Lib.oSQL
                If .CR_Traduz(mCmd, False) Then
                    Call mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
            
        End With
        
    End Sub
    
    ''' <summary>
    ''' Returns one more than the highest CodPreposto in the table. For example, with codes 3, 7 and
    ''' 5 it returns 8.
    ''' </summary>
    Public Function Proximo() As Integer
        
        Dim mRds As ADODB.Recordset
        Dim mCmd As String
        
        mCmd = ""
        
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Proximo", vbNullString, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Proximo", vbNullString, ctErr)
        
        ' The value -1 survives only if the aggregate query returns no row at all.
        Proximo = -1
        
        '= Monta o comando SQL de seleção...
        '=
        mCmd = "SELECT MAX(CodPreposto) as M FROM CPJ_PREPOSTO"
        With CR77Lib.oSQL
            If .CR_Traduz(mCmd, False) Then
                mRds = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        
        With mRds
            If Not (.EOF) Then
                ' MAX over an empty table yields a single NULL row, which gives 1 as the first
                ' code.
                If IsDBNull(.Fields("M").Value) Then
                    Proximo = 1
                Else
                    Proximo = .Fields("M").Value + 1
                End If
            End If
            .Close()
        End With
        
        '= Apaga os objetos criados...
        mRds = Nothing
        
    End Function
    
    Private Sub Class_Initialize_VB6()
    End Sub
    
    Private Sub Class_Terminate_VB6()
        ' Errors while releasing are ignored so that disposal always completes. Only the
        ' references are cleared; the shared connection is not closed here.
        On Error Resume Next
        mDset = Nothing
        mCnx = Nothing
    End Sub
    
    Public Sub New()
        mDescErro = ""
        mCnx = Nothing
        mDset = Nothing
        ' The -1 sentinel makes each query method demand a BDClasse call before it runs.
        mTipoBanco = -1
        Class_Initialize_VB6()
    End Sub
    
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    
    ''' <summary>
    ''' The disposing flag is not consulted, so the same release runs however this is reached.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
