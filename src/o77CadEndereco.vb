' Keeps the CPJ_ENDERECO address table in step with a Collection of o77Endereco objects: Carrega
' fills the collection, while Inclui, Edita, Exclui and Proximo act on the table directly. Each
' SQL statement is first written with % markers before numbers and $[ ] around text, then passed
' to CR77Lib.oSQL.CR_Traduz, and only its CR_SQLGerado output is run on the connection. Callers
' must set BDConexao and BDClasse first, or every database method raises error 1002 or 1020.
' Inclui and Edita call BuscaChave before writing, so a duplicate code cannot be inserted and a
' missing one cannot be updated.
Option Strict Off
Option Explicit On

Imports ADODB

Friend Class o77CadEndereco
    Implements System.IDisposable

    ' // objetos de erro
    Private Const ctObj As String = "o77CadEndereco:"
    ''' <summary>
    ''' Passed as the fourth (HelpFile) argument of every Err.Raise in the class.
    ''' </summary>
    Private Const ctErr As String = "MITADEX"     ' ATENCAO esta constante nao pode ser menor que 6 caracteres

    ' // erros
    Private mCodErro As Integer
    Private mDescErro As String = ""
    Private mTipoErro As Short

    ' // conexao com o BD
    Private mCnx As ADODB.Connection = Nothing
    Private mDset As ADODB.Recordset = Nothing

    ' // lista de objeto
    Private mEnderecos As Collection
    Private mOrdemSet As Short
    ''' <summary>
    ''' Stays -1 until BDClasse is set, and every database method raises error 1020 while it is -1.
    ''' </summary>
    Private mTipoBanco As Short = -1

    ' // coneção com BD
    Public Property BDConexao() As ADODB.Connection
        Set(value As ADODB.Connection)
            mCnx = New ADODB.Connection
            ' The class keeps the caller's connection as given; it never opens or closes it.
            mCnx = value
        End Set
        Get
            Return mCnx
        End Get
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

    ' // colecao de enderecos
    Public ReadOnly Property Enderecos() As Collection
        Get
            Return mEnderecos
        End Get
    End Property

    ''' <summary>
    ''' Collection indexes start at 1, so Item(1) is the first address loaded; it fails until
    ''' Carrega has run.
    ''' </summary>
    Default Public ReadOnly Property Item(pIndice As Short) As PrcJud.o77Endereco
        Get
            Return mEnderecos.Item(pIndice)
        End Get
    End Property

    Public ReadOnly Property Contador() As Short
        Get
            ' mEnderecos is Nothing before the first Carrega, so the count cannot be read until
            ' then.
            Return mEnderecos.Count
        End Get
    End Property

    ' //
    ' // inicializar dataset
    ' //
    Public Sub Carrega(pCodigo As Short)
        Dim lObjeto As PrcJud.o77Endereco = Nothing
        Dim lSQL As String = ""

        ' // checar conexao com o BD
        If mCnx Is Nothing Then
            ' Error 1002 means no connection was assigned through BDConexao.
            Err.Raise(1002, ctObj & "Carrega", , ctErr)
        End If

        ' // checar se a classe foi inicializada
        If (mTipoBanco = -1) Then
            Err.Raise(1020, ctObj & "Carrega", , ctErr)
        End If

        ' // criar objeto recordset
        mDset = Nothing
        mDset = New Recordset

        ' // criar colecao
        If Not mEnderecos Is Nothing Then
            mEnderecos = Nothing
        End If
        ' Each load starts a new collection, so rows from an earlier Carrega never remain.
        mEnderecos = New Collection

        ' // criar SQL
        Err.Clear()
        lSQL = "SELECT *" &
               " FROM CPJ_ENDERECO"

        ' A positive code loads at most that one row, e.g. Carrega(5) builds "SELECT * FROM
        ' CPJ_ENDERECO WHERE Codigo = %5"; zero or a negative code loads every row, sorted by
        ' Codigo.
        If pCodigo > 0 Then
            lSQL = lSQL & " WHERE Codigo = %" & pCodigo
        Else
            lSQL = lSQL & " Order By Codigo"
        End If
        ' // traduzir
        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then

                ' The result set is read forward once, from start to EOF, in the loop below.
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)

            Else
                ' Error 1019 carries the translator's message and the generated SQL as its
                ' description, so the failing statement can be seen.
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' // percorrer registros
        Do While Not mDset.EOF

            ' // criar objeto
            lObjeto = New PrcJud.o77Endereco

            ' // carregar campos no objeto
            lObjeto.Codigo = 0 & mDset.Fields("Codigo").Value
            ' Concatenating with "" turns a null field into an empty string instead of raising on
            ' DBNull.
            lObjeto.Logradouro = "" & mDset.Fields("Logradouro").Value
            lObjeto.Numero = "" & mDset.Fields("Numero").Value
            lObjeto.Complemento = "" & mDset.Fields("Complemento").Value
            lObjeto.Bairro = "" & mDset.Fields("Bairro").Value
            lObjeto.Municipio = "" & mDset.Fields("Municipio").Value
            lObjeto.Estado = "" & mDset.Fields("Estado").Value
            lObjeto.CEP = "" & mDset.Fields("CEP").Value
            ' The "0" prefix turns a null field into "0"; a value of 11 becomes "011", which
            ' converts back to 11 when assigned to a numeric property.
            lObjeto.DDD = 0 & mDset.Fields("DDD").Value
            lObjeto.TelFixos = "" & mDset.Fields("TelFixos").Value
            lObjeto.TelCelulares = "" & mDset.Fields("TelCelulares").Value
            lObjeto.Fax = "" & mDset.Fields("Fax").Value

            ' // add objeto
            mEnderecos.Add(lObjeto)

            ' // proximo registro
            mDset.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        Loop

        ' // fechar
        mDset.Close()
        ' Only the recordset is released; the objects already added stay in mEnderecos.
        mDset = Nothing

    End Sub

    ' //
    ' // incluir
    ' //
    Public Sub Inclui(pObjeto As PrcJud.o77Endereco)
        Dim lSQL As String = ""

        ' // checar conexao com o BD
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Inclui", , ctErr)
        End If

        If (mTipoBanco = -1) Then
            Err.Raise(1020, ctObj & "Inclui", , ctErr)
        End If

        ' // checar se registro ja existe
        If Me.BuscaChave(pObjeto.Codigo) Then
            ' A code that is already in the table raises error 15, and nothing is inserted.
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If

        ' // inicializar string de SQL
        lSQL = "INSERT INTO CPJ_ENDERECO("
        ' The column order here must match the order of the VALUES list built below.
        lSQL = lSQL & "Codigo,"
        lSQL = lSQL & "Logradouro,"
        lSQL = lSQL & "Numero,"
        lSQL = lSQL & "Complemento,"
        lSQL = lSQL & "Bairro,"
        lSQL = lSQL & "Municipio,"
        lSQL = lSQL & "Estado,"
        lSQL = lSQL & "CEP,"
        lSQL = lSQL & "DDD,"
        lSQL = lSQL & "TelFixos,"
        lSQL = lSQL & "TelCelulares,"
        lSQL = lSQL & "Fax)"

        ' // classe
        With pObjeto
            ' Text fields go through CR_fCheckTexto before being wrapped in $[ ]; Codigo and DDD
            ' are joined as bare numbers after %.
            lSQL = lSQL & " VALUES (" &
                        "%" & .Codigo & "," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.Logradouro) & "]," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.Numero) & "]," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.Complemento) & "]," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.Bairro) & "]," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.Municipio) & "]," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.Estado) & "]," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.CEP) & "]," &
                        "%" & .DDD & "," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.TelFixos) & "]," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.TelCelulares) & "]," &
                        "$[" & CR77Lib.oLib.CR_fCheckTexto(.Fax) & "])"
        End With
        ' // traduzir
        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then

                mCnx.Execute(.CR_SQLGerado)

            Else
                Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
    End Sub

    ' //
    ' // editar
    ' //
    Public Sub Edita(pObjeto As PrcJud.o77Endereco)
        Dim lSQL As String = ""

        ' // checar conexao com o BD
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Edita", , ctErr)
        End If

        If (mTipoBanco = -1) Then
            Err.Raise(1020, ctObj & "Edita", , ctErr)
        End If

        ' // checar se registro ja existe
        If Not Me.BuscaChave(pObjeto.Codigo) Then
            ' Updating a code that is not in the table raises error 45 instead of running an
            ' UPDATE that would change no rows.
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If

        With pObjeto
            ' Every column except Codigo is overwritten with the object's values; Codigo only
            ' selects the row.
            lSQL = "UPDATE CPJ_ENDERECO SET "
            lSQL = lSQL & "Logradouro =$[" & CR77Lib.oLib.CR_fCheckTexto(.Logradouro) & "],"
            lSQL = lSQL & "Numero =$[" & CR77Lib.oLib.CR_fCheckTexto(.Numero) & "],"
            lSQL = lSQL & "Complemento =$[" & CR77Lib.oLib.CR_fCheckTexto(.Complemento) & "],"
            lSQL = lSQL & "Bairro =$[" & CR77Lib.oLib.CR_fCheckTexto(.Bairro) & "],"
            lSQL = lSQL & "Municipio =$[" & CR77Lib.oLib.CR_fCheckTexto(.Municipio) & "],"
            lSQL = lSQL & "Estado =$[" & CR77Lib.oLib.CR_fCheckTexto(.Estado) & "],"
            lSQL = lSQL & "CEP =$[" & CR77Lib.oLib.CR_fCheckTexto(.CEP) & "],"
            lSQL = lSQL & "DDD = %" & .DDD & ","
            lSQL = lSQL & "TelFixos =$[" & CR77Lib.oLib.CR_fCheckTexto(.TelFixos) & "],"
            lSQL = lSQL & "TelCelulares =$[" & CR77Lib.oLib.CR_fCheckTexto(.TelCelulares) & "],"
            lSQL = lSQL & "Fax =$[" & CR77Lib.oLib.CR_fCheckTexto(.Fax) & "]"
            ' The key goes last, after the SET list, so the statement is complete only once this
            ' line is added.
            lSQL = lSQL & " WHERE Codigo = %" & .Codigo
        End With
        ' // traduzir
        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then

                mCnx.Execute(.CR_SQLGerado)

            Else
                Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ' //
    ' // buscar chave
    ' //
    Private Function BuscaChave(pCodigo As Short) As Boolean
        Dim lSQL As String = ""
        Dim lRs As ADODB.Recordset

        ' // checar conexao com o BD
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        End If

        ' // checar se a classe foi inicializada
        If (mTipoBanco = -1) Then
            Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
        End If

        ' // criar SQL
        lSQL = "SELECT *" &
               " FROM CPJ_ENDERECO"
        ' Only whether a row exists matters; its fields are never read.
        lSQL = lSQL & " WHERE Codigo = %" & pCodigo
        ' // traduzir
        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then

                lRs = mCnx.Execute(.CR_SQLGerado, , 0)

            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' EOF right after the query means no row has this code, so the result is False.
        If lRs.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If

        ' // fechar
        lRs.Close()
        lRs = Nothing
    End Function

    ' //
    ' // excluir endereco
    ' //
    Public Sub Exclui(pObjeto As PrcJud.o77Endereco)
        Dim lSQL As String = ""

        ' // checar conexao com o BD
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Exclui", , ctErr)
        End If

        If (mTipoBanco = -1) Then
            Err.Raise(1020, ctObj & "Exclui", , ctErr)
        End If

        ' // classe
        With pObjeto
            ' No existence check is made first; deleting a code that is not in the table runs the
            ' DELETE and changes no rows.
            lSQL = "DELETE FROM CPJ_ENDERECO"
            lSQL = lSQL & " WHERE Codigo = %" & .Codigo
        End With
        ' // traduzir
        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ' // proximo codigo
    Public Function Proximo() As Short
        Dim lSQL As String = ""
        Dim lRs As ADODB.Recordset

        ' // checar conexao com o BD
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Proximo", , ctErr)
        End If

        If (mTipoBanco = -1) Then
            Err.Raise(1020, ctObj & "Proximo", , ctErr)
        End If

        ' // resultado começa com ERRO
        Proximo = -1

        ' // procurar codigo
        lSQL = "SELECT MAX(Codigo) as M" &
               " FROM CPJ_ENDERECO"
        ' // traduzir
        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then

                ' MAX over the whole table returns one row, with a null value when the table is
                ' empty.
                lRs = mCnx.Execute(.CR_SQLGerado, , 0)

            Else
                Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' If no row comes back at all, the result stays -1.
        If Not lRs.EOF Then
            If IsDBNull(lRs.Fields("M").Value) Then
                ' An empty table gives a null maximum, so numbering starts at 1.
                Proximo = 1
            Else
                ' For example, a highest code of 41 gives 42; the result must fit in a Short, so a
                ' maximum of 32767 cannot be followed.
                Proximo = lRs.Fields("M").Value + 1
            End If
        End If

        ' // fechar
        lRs.Close()
        lRs = Nothing

    End Function

#Region " *********  SUB NEW / SUB FINALIZE  *********** "
    Private Sub Class_Initialize_VB6()

    End Sub

    Private Sub Class_Terminate_VB6()

        ' // desconectar banco
        On Error Resume Next

        ' Only the references are dropped; the connection belongs to the caller and is not closed
        ' here.
        mDset = Nothing
        mCnx = Nothing

    End Sub
    Public Sub New()
        Class_Initialize_VB6()
    End Sub

    Protected Overrides Sub Finalize()
        ' Finalize and Dispose both run the same cleanup, and Dispose suppresses Finalize so it
        ' does not run twice.
        Class_Terminate_VB6()
    End Sub
    ' Visual Basic .NET supports implementation of the Dispose pattern
    ' so let's implement this interface for you...
    ' Do not change this code. Put cleanup code in Dispose(ByVal disposing As Boolean) defined below.
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ' Do not change this code. Put cleanup code in Dispose(ByVal disposing As Boolean) defined below.
    Protected Overridable Sub Dispose(disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
#End Region

End Class
