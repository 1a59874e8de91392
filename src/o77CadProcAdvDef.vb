''' <summary>
''' Keeps the rows of table CPJ_PROCESSO_ADV_DEFESA that tie a process to defence codes with a
''' preponderance flag, and also looks up data in person tables. Callers must set BDConexao and
''' BDClasse first: every database method raises 1002 while the connection is Nothing and 1020 while
''' the bank type is still the -1 that New leaves in it. Each statement is written with $[...] and %
''' markers and passed to CR77Lib.oSQL.CR_Traduz. Only the CR_SQLGerado text it produces runs on the
''' shared connection, and a False return raises 1019 with CR_MsgErro and that text. Carrega fills a
''' collection of o77AdvDef that is read through Item, AdvDefesa and Contador, while Inclui, Edita
''' and AtualizaPrep call BuscaChave first to reject duplicate or missing keys.
''' </summary>
Friend Class o77CadProcAdvDef
    Implements IDisposable

    ''' <summary>
    ''' Joined with the method name to form the Source argument of every Err.Raise here, e.g.
    ''' "o77CadProcAdvDef:Inclui".
    ''' </summary>
    Private Const ctObj As String = "o77CadProcAdvDef:"
    ''' <summary>
    ''' Passed as the fourth argument of each Err.Raise, which Visual Basic takes as the help file.
    ''' </summary>
    Private Const ctErr As String = "HUMANUS"
    '### ---------- Propriedades de Erros -------------
    Private mCodErro As Integer
    Private mDescErro As String
    Private mTipoErro As Short
    '### ----------------------------------------------
    '### ----------------------------------------------
    'Parametros para o Objeto
    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' Used only inside Carrega, which closes it and sets it back to Nothing before returning.
    ''' </summary>
    Private mDset As ADODB.Recordset
    ''' <summary>
    ''' Replaced by a new Collection on each Carrega, so it holds only the rows of the last load.
    ''' </summary>
    Private mAdvDefesa As Collection
    Private mOrdemSet As Short
    Private mTipoBanco As Short
    ''' <summary>
    ''' When it is 1, Carrega skips rows whose Preponderante is 0; any other value loads rows
    ''' regardless of the flag.
    ''' </summary>
    Private mAdvPreponderante As Short

    Public Sub AtualizaPrep(ByVal pProcesso As String, ByVal pcodAdvDefesa As String, ByVal pPreponderante As Short)
        '------------------------------------------------------------------
        '#Data......: 01/12/2004 08:53:38
        '#Versao....: 1
        '#Objetivo..: Atualiza Preponderante de CPJ_PROCESSO_ADV_DEFESA
        '------------------------------------------------------------------
        Dim vSQL As String

        'TESTA COMPONENTES OBRIGATORIOS
        '### ---------- Testa Conexao com o BD -------------
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Edita", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Edita", , ctErr)
        '### -----------------------------------------------
        If Not BuscaChave(pProcesso, pcodAdvDefesa) Then
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If

        vSQL = "UPDATE CPJ_PROCESSO_ADV_DEFESA SET "
        ' The flag goes through the % marker while the key columns go through $[...], the same
        ' marker use as in Edita and Inclui for these columns.
        vSQL = vSQL & "Preponderante = %" & pPreponderante
        vSQL = vSQL & " WHERE Processo =$[" & pProcesso & "]"
        vSQL = vSQL & " AND codAdvDefesa = $[" & pcodAdvDefesa & "]"

        With CR77Lib.oSQL
            '#Traducao
            If .CR_Traduz("" & vSQL) Then

                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Edita", "" & .CR_MsgErro _
                           & vbCrLf & "" & .CR_SQLGerado, ctErr)
            End If
        End With
    End Sub


    '### ---------- Propriedades -------------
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
    ''' Must be set to something other than -1 before any database method is called, because every
    ''' one of them raises 1020 on -1.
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
    Public WriteOnly Property AdvPreponderante() As Short
        Set(ByVal Value As Short)
            mAdvPreponderante = Value
        End Set
    End Property
    Public ReadOnly Property AdvDefesa() As Collection
        Get
            AdvDefesa = mAdvDefesa
        End Get
    End Property
    ''' <summary>
    ''' Count of the collection built by the last Carrega.
    ''' </summary>
    Public ReadOnly Property Contador() As Short
        Get
            Contador = mAdvDefesa.Count
        End Get
    End Property


    ''' <summary>
    ''' Passes pIndice straight to Collection.Item, which is 1-based, so valid indexes run from 1 to
    ''' Contador.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77AdvDef
        Get
            Item = mAdvDefesa.Item(pIndice)
        End Get
    End Property
    ''' <summary>
    ''' Returns MAX(codAdvDefesa)+1 for the process. With no rows MAX is null and the result is 1,
    ''' and a maximum of 3 gives 4. If the recordset comes back with no row at all, the preset -1 is
    ''' returned.
    ''' </summary>
    Public Function Proximo(ByVal pProcesso As String) As Integer
        '------------------------------------------------------------------
        '#Data......: 11/05/2000 18:25:43
        '#Versao....: 1
        '#Objetivo..: Retorna a Proxima seq Processos Relacionados
        '------------------------------------------------------------------
        Dim vSQL As String
        Dim vSeq As Short
        Dim vRs As ADODB.Recordset

        'TESTA COMPONENTES OBRIGATORIOS
        '### ---------- Testa Conexao com o BD -------------
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Proximo", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Proximo", , ctErr)
        '### -----------------------------------------------
        vSeq = -1

        vSQL = "SELECT MAX(codAdvDefesa) as M FROM CPJ_PROCESSO_ADV_DEFESA WHERE Processo =$[" & pProcesso & "]"

        With CR77Lib.oSQL
            '#Traducao
            If .CR_Traduz("" & vSQL) Then
                vRs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Proximo", "" & .CR_MsgErro _
                           & vbCrLf & "" & .CR_SQLGerado, ctErr)
            End If
        End With

        If Not vRs.EOF Then
            ' Null here means the process has no rows yet, so numbering starts at 1.
            If IsDBNull(vRs.Fields("M").Value) Then
                vSeq = 1
            Else
                vSeq = vRs.Fields("M").Value + 1
            End If
        End If
        vRs.Close()
        vRs = Nothing
        Proximo = vSeq
    End Function

    ''' <summary>
    ''' Loads the rows of one process into a fresh collection, dropping the old one rather than
    ''' merging into it. An empty pcodAdvDefesa loads every code of the process; otherwise only the
    ''' matching pair is loaded.
    ''' </summary>
    Public Sub Carrega(ByVal pProcesso As String, ByVal pcodAdvDefesa As String)
        Dim vCL As o77AdvDef
        Dim vSQL As String
        'TESTA COMPONENTES OBRIGATORIOS
        '### ---------- Testa Conexao com o BD -------------
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Carrega", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Carrega", , ctErr)
        '### -----------------------------------------------

        '#Variaveis    
        mDset = Nothing
        mDset = New ADODB.Recordset

        If Not (mAdvDefesa Is Nothing) Then mAdvDefesa = Nothing
        mAdvDefesa = New Collection

        Err.Clear()
        vSQL = "SELECT * FROM CPJ_PROCESSO_ADV_DEFESA"
        vSQL = vSQL & " WHERE Processo =$[" & pProcesso & "]"
        ' With mAdvPreponderante = 1 and pcodAdvDefesa "7", the text ends "WHERE Processo =$[p]
        ' AND Preponderante <> %0 AND codAdvDefesa = $[7]".
        If mAdvPreponderante = 1 Then vSQL = vSQL & " AND Preponderante <> %0"
        If pcodAdvDefesa <> "" Then vSQL = vSQL & " AND codAdvDefesa = $[" & pcodAdvDefesa & "]"

        With CR77Lib.oSQL
            '#Traducao
            If .CR_Traduz("" & vSQL) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", "" & .CR_MsgErro _
                           & vbCrLf & "" & .CR_SQLGerado, ctErr)
            End If
        End With

        Do While Not mDset.EOF
            vCL = New o77AdvDef
            vCL.Processo = "" & mDset.Fields("Processo").Value
            vCL.codAdvDefesa = "" & mDset.Fields("codAdvDefesa").Value
            ' Putting "0" in front makes a null field give "0", so CShort returns 0, while a
            ' stored 2 becomes "02" and still converts to 2.
            vCL.Preponderante = CShort(0 & mDset.Fields("Preponderante").Value)
            mAdvDefesa.Add(vCL)
            mDset.MoveNext()
            ' Called once per row, between MoveNext and the next EOF test.
            VBLibrary.VB6Methods.DoEvents6()
        Loop
        ' After this, mDset is Nothing again outside Carrega, and the loaded data lives only in
        ' mAdvDefesa.
        mDset.Close()
        mDset = Nothing
    End Sub

    ''' <summary>
    ''' Inserts one row from pObjeto. BuscaChave runs first and raises 15 when the
    ''' Processo/codAdvDefesa pair already exists, so no INSERT is sent for a duplicate.
    ''' </summary>
    Public Sub Inclui(ByVal pObjeto As o77AdvDef)
        Dim vSQL As String

        'TESTA COMPONENTES OBRIGATORIOS
        '### ---------- Testa Conexao com o BD -------------
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Inclui", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Inclui", , ctErr)
        '### -----------------------------------------------
        If BuscaChave(pObjeto.Processo, pObjeto.codAdvDefesa) Then
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If

        With pObjeto
            vSQL = ("INSERT INTO CPJ_PROCESSO_ADV_DEFESA")
            vSQL = vSQL & ("(")
            vSQL = vSQL & ("Processo,")
            vSQL = vSQL & ("codAdvDefesa,")
            vSQL = vSQL & ("Preponderante")
            vSQL = vSQL & (")")
            vSQL = vSQL & (" VALUES ")
            vSQL = vSQL & ("(")
            vSQL = vSQL & ("$[" & .Processo & "],")
            vSQL = vSQL & ("$[" & .codAdvDefesa & "],")
            vSQL = vSQL & ("%" & .Preponderante)
            vSQL = vSQL & (")")

            With CR77Lib.oSQL
                '#Traducao
                If .CR_Traduz("" & vSQL) Then

                    mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, ctObj & "Inclui", "" & .CR_MsgErro _
                               & vbCrLf & "" & .CR_SQLGerado, ctErr)
                End If
            End With
        End With

    End Sub

    ''' <summary>
    ''' Updates only Preponderante, because Processo and codAdvDefesa form the WHERE key and cannot
    ''' be changed here. A missing key raises 45 before any UPDATE runs.
    ''' </summary>
    Public Sub Edita(ByVal pObjeto As o77AdvDef)
        Dim vSQL As String

        'TESTA COMPONENTES OBRIGATORIOS
        '### ---------- Testa Conexao com o BD -------------
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Edita", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Edita", , ctErr)
        '### -----------------------------------------------
        If Not BuscaChave(pObjeto.Processo, pObjeto.codAdvDefesa) Then
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If

        With pObjeto
            vSQL = "UPDATE CPJ_PROCESSO_ADV_DEFESA SET "
            vSQL = vSQL & "Preponderante = %" & .Preponderante
            vSQL = vSQL & " WHERE Processo =$[" & .Processo & "]"
            vSQL = vSQL & " AND codAdvDefesa = $[" & .codAdvDefesa & "]"

            With CR77Lib.oSQL
                '#Traducao
                If .CR_Traduz("" & vSQL) Then

                    mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, ctObj & "Edita", "" & .CR_MsgErro _
                               & vbCrLf & "" & .CR_SQLGerado, ctErr)
                End If
            End With
        End With

    End Sub

    ''' <summary>
    ''' Returns True when at least one row matches the pair. It tests only EOF, so the row contents
    ''' are never read. It repeats the connection checks because Inclui, Edita and AtualizaPrep call
    ''' it right after their own.
    ''' </summary>
    Private Function BuscaChave(ByVal pProcesso As String, ByVal pcodAdvDefesa As String) As Boolean
        Dim vSQL As String
        Dim vRs As ADODB.Recordset
        'TESTA COMPONENTES OBRIGATORIOS
        '### ---------- Testa Conexao com o BD -------------
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
        '### -----------------------------------------------
        vSQL = "SELECT * FROM CPJ_PROCESSO_ADV_DEFESA"
        vSQL = vSQL & " WHERE Processo =$[" & pProcesso & "]"
        vSQL = vSQL & " AND codAdvDefesa = $[" & pcodAdvDefesa & "]"

        With CR77Lib.oSQL
            '#Traducao
            If .CR_Traduz("" & vSQL) Then

                vRs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", "" & .CR_MsgErro _
                           & vbCrLf & "" & .CR_SQLGerado, ctErr)
            End If
        End With

        If vRs.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If
        vRs.Close()
        vRs = Nothing
    End Function

    ''' <summary>
    ''' Deletes by key without calling BuscaChave, so a pair that does not exist raises no error and
    ''' the DELETE matches no rows.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77AdvDef)
        Dim vSQL As String

        'TESTA COMPONENTES OBRIGATORIOS
        '### ---------- Testa Conexao com o BD -------------
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Exclui", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Exclui", , ctErr)
        '### -----------------------------------------------

        With pObjeto
            vSQL = "DELETE FROM CPJ_PROCESSO_ADV_DEFESA"
            vSQL = vSQL & " WHERE Processo =$[" & .Processo & "]"
            vSQL = vSQL & " AND codAdvDefesa = $[" & .codAdvDefesa & "]"
        End With

        With CR77Lib.oSQL
            '#Traducao
            If .CR_Traduz("" & vSQL) Then

                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", "" & .CR_MsgErro _
                           & vbCrLf & "" & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Finds a person code by document number. pTipo 0 searches pfiCPFNumeroDigito and any other
    ''' value searches pfiDINumero. The result is -1 when nothing matches; with several matches only
    ''' the first row's value is returned.
    ''' </summary>
    Public Function PesquisaID(ByVal pDoc As String, ByVal pTipo As Short) As Integer
        Dim vRs As ADODB.Recordset
        Dim vSQL As String
        PesquisaID = -1
        'TESTA COMPONENTES OBRIGATORIOS
        '### ---------- Testa Conexao com o BD -------------
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "PesquisaID", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "PesquisaID", , ctErr)
        '### -----------------------------------------------
        vSQL = "SELECT pfiCodPessoa"
        vSQL = vSQL & " FROM PESSOA_FISICA"
        If pTipo = 0 Then ' cpf
            vSQL = vSQL & " WHERE pfiCPFNumeroDigito =$[" & pDoc & "]"
        Else
            vSQL = vSQL & " WHERE pfiDINumero =$[" & pDoc & "]"
        End If
        With CR77Lib.oSQL
            '#Traducao
            If .CR_Traduz("" & vSQL) Then
                vRs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "PesquisaID", "" & .CR_MsgErro _
                           & vbCrLf & "" & .CR_SQLGerado, ctErr)
            End If
        End With

        If Not vRs.EOF Then
            PesquisaID = CInt(vRs.Fields("pfiCodPessoa").Value)
        End If
        vRs.Close()
        vRs = Nothing

    End Function
    ''' <summary>
    ''' Builds an o77RecmteColab for person pIUP by joining four tables on the person code. With no
    ''' match the new object comes back with no fields set; with several rows only the first is
    ''' copied.
    ''' </summary>
    Public Function BuscaRecmte(ByVal pIUP As Integer) As o77RecmteColab
        Dim vRs As ADODB.Recordset
        Dim vSQL As String
        'TESTA COMPONENTES OBRIGATORIOS
        '### ---------- Testa Conexao com o BD -------------
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "BuscaRecmte", , ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "BuscaRecmte", , ctErr)
        '### -----------------------------------------------
        BuscaRecmte = New o77RecmteColab

        vSQL = "SELECT pfuDTInicioContrato, pfuCodLotacao, pffCodCargo, mteNroFilial,"
        vSQL = vSQL & "pffDtRescisao, pesMatrExterna,pesNomeExtenso, mteCodEmpresa"
        vSQL = vSQL & " FROM PESSOA_FUNC, PESSOA_FIS_FUNC,PESSOA_PESS, MATRICULA_EXTERNA"
        vSQL = vSQL & " WHERE pfuCodPessoa=pffCodPessoa"
        vSQL = vSQL & " AND pfuCodPessoa=pesCodPessoa"
        vSQL = vSQL & " AND pfuCodPessoa=mteCodPessoa"
        vSQL = vSQL & " AND pfuCodPessoa=%" & pIUP

        With CR77Lib.oSQL
            '#Traducao
            If .CR_Traduz("" & vSQL) Then
                vRs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaRecmte", "" & .CR_MsgErro _
                           & vbCrLf & "" & .CR_SQLGerado, ctErr)
            End If
        End With

        If Not vRs.EOF Then
            BuscaRecmte.NomeReclamante = "" & vRs.Fields("pesNomeExtenso").Value
            BuscaRecmte.CodCargo = "" & vRs.Fields("pffCodCargo").Value
            BuscaRecmte.CodLotacao = "" & vRs.Fields("pfuCodLotacao").Value
            BuscaRecmte.DataAdmissao = "" & vRs.Fields("pfuDtInicioContrato").Value
            BuscaRecmte.DataSaida = "" & vRs.Fields("pffDtRescisao").Value
            ' "0" & value makes a null field give "0"; a stored 123 becomes "0123" before it is
            ' assigned.
            BuscaRecmte.Matricula = 0 & vRs.Fields("pesMatrExterna").Value
            BuscaRecmte.NroFilial = 0 & vRs.Fields("mteNroFilial").Value
            BuscaRecmte.CodEmpresa = "" & vRs.Fields("mteCodEmpresa").Value

        End If
        vRs.Close()
        vRs = Nothing
    End Function
    '### ---------- Inicializacao -------------
    Private Sub Class_Initialize_VB6()

    End Sub
    '### ---------- Finalizacao -------------
    Private Sub Class_Terminate_VB6()
        ' Ignores any error while releasing references, so this cleanup never raises out of
        ' Dispose.
        On Error Resume Next

        mDset = Nothing
        mCnx = Nothing

    End Sub
	Public Sub New()
		MyBase.New()

        mDescErro = ""
        mCnx = Nothing
        mDset = Nothing
        ' -1 marks the bank type as not yet set, and it stays that way until BDClasse assigns
        ' another value.
        mTipoBanco = -1

        Class_Initialize_VB6()

	End Sub
	#Region "IDisposable Support"
	' IDisposable
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		' Both Dispose overloads end here, which drops the recordset and connection references
		' this object holds.
		Call Class_Terminate_VB6()
	End Sub
	
	' This code added by Visual Basic to correctly implement the disposable pattern.
	Public Sub Dispose() Implements IDisposable.Dispose
		' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
		Dispose(True)
		' Tells the garbage collector not to run a finalizer for this object once it has been
		' disposed explicitly.
		GC.SuppressFinalize(Me)
	End Sub
	#End Region
End Class
