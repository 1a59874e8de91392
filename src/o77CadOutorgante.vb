' Reads and writes rows of the CPJ_OUTORGANTE table over an ADODB connection, loading them into a
' Collection of o77Outorgante objects and inserting, updating or deleting rows one at a time.
' Callers must assign BDConexao and BDClasse first, because every database method raises 1002
' while the connection is Nothing and 1020 while the bank type is still -1. Each statement is
' written with %, $[...] and @ markers around values and passed to CR77Lib.oSQL.CR_Traduz. Only
' the CR_SQLGerado it produces is executed, and a failed translation raises 1019 with the message
' and the generated text. Inclui and Edita call BuscaChave first to check whether the key exists.
Option Explicit On

Friend Class o77CadOutorgante
    Implements System.IDisposable

    ''' <summary>
    ''' Joined with the method name to form the Source of every raised error, for example
    ''' "o77CadOutorgante:Carrega".
    ''' </summary>
    Const ctObj As String = "o77CadOutorgante:"
    ''' <summary>
    ''' Passed in the HelpFile position of every Err.Raise in this class.
    ''' </summary>
    Const ctErr As String = "HUMANUS"
    ''' <summary>
    ''' Holds the number raised by Edita (45, key not found) and Inclui (15, key already present).
    ''' </summary>
    Dim mCodErro As Integer
    Dim mDescErro As String
    Dim mTipoErro As Short
    Dim mCnx As ADODB.Connection
    ''' <summary>
    ''' Used only inside Carrega, where it is closed and released before returning.
    ''' </summary>
    Dim mDset As ADODB.Recordset

    ''' <summary>
    ''' Set to Nothing at the start of each Carrega and recreated only when the query returns rows,
    ''' so after an empty result it stays Nothing. Item and Contador read it without a check.
    ''' </summary>
    Dim mOutorgantes As Collection

    Dim mOrdemSet As Short
    ''' <summary>
    ''' Starts at -1 in New, and -1 means "not configured": each database method raises 1020 while
    ''' it keeps that value.
    ''' </summary>
    Dim mTipoBanco As Short

    ''' <summary>
    ''' Must be assigned before any query. The Set keeps the caller's Connection object, so this
    ''' class shares it and does not open or close it.
    ''' </summary>
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = New ADODB.Connection
            mCnx = Value
        End Set
    End Property
    ''' <summary>
    ''' Any value other than -1 unlocks the database methods; the value is not otherwise read in
    ''' this class.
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
    Public ReadOnly Property Outorgantes() As Collection
        Get
            Outorgantes = mOutorgantes
        End Get
    End Property
    ''' <summary>
    ''' The Visual Basic Collection is 1-based, so valid indexes run from 1 to Contador.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Outorgante
        Get
            Item = mOutorgantes.Item(pIndice)
        End Get
    End Property
    Public ReadOnly Property Contador() As Short
        Get
            Contador = mOutorgantes.Count
        End Get
    End Property
    ''' <summary>
    ''' Returns True when at least one row has the given code. Inclui uses it to refuse a duplicate
    ''' and Edita to refuse a missing row. The temporary recordset is closed before returning.
    ''' </summary>
    Private Function BuscaChave(ByVal pCodOutorgante As Integer) As Boolean
        Dim aTemp As ADODB.Recordset
        Dim aSQL As String
        aSQL = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "BuscaChave", , ctErr)

        aSQL = "SELECT * FROM CPJ_OUTORGANTE WHERE CodOutorgante = " & "%" & pCodOutorgante
        With CR77Lib.oSQL
            If .CR_Traduz(aSQL, False) Then
                aTemp = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        If aTemp.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If
        aTemp.Close()
        aTemp = Nothing
    End Function
    ''' <summary>
    ''' A code greater than 0 loads only that row. Zero or a negative code loads the whole table;
    ''' Carrega(0), for example, runs "SELECT * FROM CPJ_OUTORGANTE ORDER BY CodOutorgante ASC". Any
    ''' previously loaded collection is discarded first.
    ''' </summary>
    Public Sub Carrega(ByVal pCodOutorgante As Integer)

        Dim aCmd As o77Outorgante
        Dim aSQL As String
        aSQL = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Carrega", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Carrega", , ctErr)

        mDset = Nothing
        mDset = New ADODB.Recordset
        If mOutorgantes IsNot Nothing Then mOutorgantes = Nothing

        Err.Clear()

        aSQL = "SELECT * FROM CPJ_OUTORGANTE"
        If pCodOutorgante > 0 Then
            aSQL = aSQL & " WHERE CodOutorgante = " & "%" & pCodOutorgante
        Else
            aSQL = aSQL & " ORDER BY CodOutorgante ASC"
        End If

        With CR77Lib.oSQL
            If .CR_Traduz(aSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' The collection is created only when rows exist, which leaves Outorgantes as Nothing for
        ' an empty result.
        If Not mDset.EOF Then
            mOutorgantes = New Collection
            Do Until mDset.EOF()
                aCmd = New o77Outorgante

                ' Concatenating with 0 or "" turns a null field into 0 or an empty string instead
                ' of DBNull; a stored code of 12 gives the text "012" here.
                aCmd.CodOutorgante = 0 & mDset.Fields("CodOutorgante").Value
                aCmd.CodEmpresa = "" & mDset.Fields("CodEmpresa").Value
                aCmd.NroFilial = 0 & mDset.Fields("NroFilial").Value
                aCmd.NomeExtenso = "" & mDset.Fields("NomeExtenso").Value
                aCmd.DINumero = "" & mDset.Fields("DINumero").Value
                aCmd.DIDtEmissao = "" & mDset.Fields("DIDtEmissao").Value
                aCmd.DIOrgaoEmissor = "" & mDset.Fields("DIOrgaoEmissor").Value
                aCmd.DIEstado = "" & mDset.Fields("DIEstado").Value
                aCmd.CPFNumeroDigito = "" & mDset.Fields("CPFNumeroDigito").Value
                aCmd.Profissao = "" & mDset.Fields("Profissao").Value
                aCmd.ProfisNomeConselho = "" & mDset.Fields("ProfisNomeConselho").Value
                aCmd.ProfisRegiaoConselho = "" & mDset.Fields("ProfisRegiaoConselho").Value
                aCmd.ProfisSiglaConselho = "" & mDset.Fields("ProfisSiglaConselho").Value
                aCmd.NroRegProfis = "" & mDset.Fields("NroRegProfis").Value
                aCmd.DenCargo = "" & mDset.Fields("DenCargo").Value
                aCmd.CodCBO = "" & mDset.Fields("CodCBO").Value
                aCmd.CodCBO2002 = "" & mDset.Fields("CodCBO2002").Value

                ' Objects are added in recordset order, so for a full load Item(1) is the lowest
                ' code.
                mOutorgantes.Add(aCmd)

                mDset.MoveNext()
                VBLibrary.VB6Methods.DoEvents6()
            Loop
        End If

        ' Runs whether or not rows were found, so the recordset is always closed after a
        ' successful query.
        mDset.Close()
        mDset = Nothing

    End Sub
    ''' <summary>
    ''' Raises 45 when no row has pObjeto.CodOutorgante. Otherwise it overwrites every non-key
    ''' column with the object's current values, so fields left blank on the object are written as
    ''' blank.
    ''' </summary>
    Public Sub Edita(ByVal pObjeto As o77Outorgante)

        Dim aSQL As String
        aSQL = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Edita", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Edita", , ctErr)
        If Not BuscaChave(pObjeto.CodOutorgante) Then
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If

        With pObjeto
            aSQL = "UPDATE CPJ_OUTORGANTE SET "
            aSQL = aSQL & "CodEmpresa =" & "$[" & .CodEmpresa & "]" & ","
            aSQL = aSQL & "NroFilial = " & "%" & .NroFilial & ","
            aSQL = aSQL & "NomeExtenso =" & "$[" & .NomeExtenso & "]" & ","
            aSQL = aSQL & "DINumero =" & "$[" & .DINumero & "]" & ","
            ' The date is marked with @ only when IsDate6 accepts it; any other text, including an
            ' empty string, stores NULL and clears the column.
            aSQL = aSQL & "DIDtEmissao = " & If(VBLibrary.VB6Methods.IsDate6(.DIDtEmissao), "@" & .DIDtEmissao, "NULL") & ","
            aSQL = aSQL & "DIOrgaoEmissor =" & "$[" & .DIOrgaoEmissor & "]" & ","
            aSQL = aSQL & "DIEstado =" & "$[" & .DIEstado & "]" & ","
            aSQL = aSQL & "CPFNumeroDigito =" & "$[" & .CPFNumeroDigito & "]" & ","
            aSQL = aSQL & "Profissao =" & "$[" & .Profissao & "]" & ","
            aSQL = aSQL & "ProfisNomeConselho =" & "$[" & .ProfisNomeConselho & "]" & ","
            aSQL = aSQL & "ProfisRegiaoConselho =" & "$[" & .ProfisRegiaoConselho & "]" & ","
            aSQL = aSQL & "ProfisSiglaConselho =" & "$[" & .ProfisSiglaConselho & "]" & ","
            aSQL = aSQL & "NroRegProfis =" & "$[" & .NroRegProfis & "]" & ","
            aSQL = aSQL & "DenCargo =" & "$[" & .DenCargo & "]" & ","
            aSQL = aSQL & "CodCBO =" & "$[" & .CodCBO & "]" & ","
            aSQL = aSQL & "CodCBO2002 =" & "$[" & .CodCBO2002 & "]"

            aSQL = aSQL & " WHERE "
            ' The key is used only in the WHERE clause and is never changed by an update.
            aSQL = aSQL & "CodOutorgante = " & "%" & .CodOutorgante

            With CR77Lib.oSQL
                If .CR_Traduz(aSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End With

    End Sub
    ''' <summary>
    ''' Deletes by code without checking that the row exists; a missing code simply affects no rows.
    ''' An object already in Outorgantes stays there until the next Carrega.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77Outorgante)

        Dim aSQL As String
        aSQL = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Exclui", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Exclui", , ctErr)

        With pObjeto
            aSQL = "DELETE FROM CPJ_OUTORGANTE WHERE CodOutorgante = " & "%" & .CodOutorgante
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(aSQL, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Raises 15 when the code is already in the table. The caller supplies CodOutorgante,
    ''' typically from Proximo.
    ''' </summary>
    Public Sub Inclui(ByVal pObjeto As o77Outorgante)

        Dim aSQL As String
        aSQL = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Inclui", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Inclui", , ctErr)
        If BuscaChave(pObjeto.CodOutorgante) Then
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If

        With pObjeto
            aSQL = "INSERT INTO CPJ_OUTORGANTE"
            aSQL = aSQL & "("
            aSQL = aSQL & "CodOutorgante,"
            aSQL = aSQL & "CodEmpresa,"
            aSQL = aSQL & "NroFilial,"
            aSQL = aSQL & "NomeExtenso,"
            aSQL = aSQL & "DINumero,"
            aSQL = aSQL & "DIDtEmissao,"
            aSQL = aSQL & "DIOrgaoEmissor,"
            aSQL = aSQL & "DIEstado,"
            aSQL = aSQL & "CPFNumeroDigito,"
            aSQL = aSQL & "Profissao,"
            aSQL = aSQL & "ProfisNomeConselho,"
            aSQL = aSQL & "ProfisRegiaoConselho,"
            aSQL = aSQL & "ProfisSiglaConselho,"
            aSQL = aSQL & "NroRegProfis,"
            aSQL = aSQL & "DenCargo,"
            aSQL = aSQL & "CodCBO,"
            aSQL = aSQL & "CodCBO2002"
            aSQL = aSQL & ")"
            aSQL = aSQL & " VALUES "
            aSQL = aSQL & "("
            ' Values must stay in the same order as the column list above, and the date follows
            ' the same NULL rule as in Edita.
            aSQL = aSQL & "%" & .CodOutorgante & ","
            aSQL = aSQL & "$[" & .CodEmpresa & "]" & ","
            aSQL = aSQL & "%" & .NroFilial & ","
            aSQL = aSQL & "$[" & .NomeExtenso & "]" & ","
            aSQL = aSQL & "$[" & .DINumero & "]" & ","
            aSQL = aSQL & If(VBLibrary.VB6Methods.IsDate6(.DIDtEmissao), "@" & .DIDtEmissao, "NULL") & ","
            aSQL = aSQL & "$[" & .DIOrgaoEmissor & "]" & ","
            aSQL = aSQL & "$[" & .DIEstado & "]" & ","
            aSQL = aSQL & "$[" & .CPFNumeroDigito & "]" & ","
            aSQL = aSQL & "$[" & .Profissao & "]" & ","
            aSQL = aSQL & "$[" & .ProfisNomeConselho & "]" & ","
            aSQL = aSQL & "$[" & .ProfisRegiaoConselho & "]" & ","
            aSQL = aSQL & "$[" & .ProfisSiglaConselho & "]" & ","
            aSQL = aSQL & "$[" & .NroRegProfis & "]" & ","
            aSQL = aSQL & "$[" & .DenCargo & "]" & ","
            aSQL = aSQL & "$[" & .CodCBO & "]" & ","
            aSQL = aSQL & "$[" & .CodCBO2002 & "]"
            aSQL = aSQL & ")"

            With CR77Lib.oSQL
                If .CR_Traduz(aSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End With
    End Sub
    ''' <summary>
    ''' Returns the highest stored code plus one. If the highest is 41 the result is 42, and an
    ''' empty table makes MAX return NULL, which gives 1. The number is not reserved, so two callers
    ''' can receive the same value, and Inclui then rejects the second one with error 15.
    ''' </summary>
    Public Function Proximo() As Integer

        Dim aTmp As ADODB.Recordset
        Dim aSQL As String
        aSQL = ""

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Proximo", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Proximo", , ctErr)

        ' Remains -1 only if the aggregate query returns no row at all.
        Proximo = -1

        aSQL = "SELECT MAX(CodOutorgante) as M FROM CPJ_OUTORGANTE"
        With CR77Lib.oSQL
            If .CR_Traduz(aSQL, False) Then
                aTmp = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If Not aTmp.EOF Then
            If IsDBNull(aTmp.Fields("M").Value) Then
                Proximo = 1
            Else
                Proximo = aTmp.Fields("M").Value + 1
            End If
        End If

        aTmp.Close()
        aTmp = Nothing

    End Function

#Region "Destructor / Constructor"
    Private Sub Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Errors are ignored so that cleanup can run on a partly built object. Only the references are
    ''' dropped; the shared connection is not closed here.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        mDset = Nothing
        mCnx = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' Setting mTipoBanco to -1 keeps every database method locked until BDClasse is assigned.
    ''' </summary>
    Sub New()
        MyBase.New()
        mDescErro = ""
        mCnx = Nothing
        mDset = Nothing
        mTipoBanco = -1
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Dispose(True) only runs the terminate routine, which releases the references held by this
    ''' instance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' The disposing flag is not consulted; both paths run the same cleanup.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
