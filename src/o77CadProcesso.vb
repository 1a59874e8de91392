' Reads, inserts, updates and deletes rows of the CPJ_PROCESSO table through an ADODB connection
' the caller supplies, mapping each row to an o77Processo. Set BDConexao and BDClasse first,
' because every data method raises error 1002 or 1020 until both are set. Carrega and
' CarregaFiltros rebuild the mProcessos collection, which callers then read through Processos,
' Item and Contador. Each SQL text is written with markers such as $[..] around text values, @
' before dates and # or % before numbers, passed through CR77Lib.oSQL.CR_Traduz, and only the
' CR_SQLGerado output is executed. Inclui and Edita first check the key with BuscaChave, and
' Exclui removes the process row and the rows in its related tables.
Imports ADODB

Friend Class o77CadProcesso
    Implements IDisposable

    ''' <summary>
    ''' Prefix for the Source argument of every Err.Raise here, so a failure in Carrega reports the
    ''' source "o77CadProcesso:Carrega".
    ''' </summary>
    Private Const ctObj As String = "o77CadProcesso:"
    ''' <summary>
    ''' Passed as the fourth Err.Raise argument, which Visual Basic treats as the help-file
    ''' position.
    ''' </summary>
    Private Const ctErr As String = "HUMANUS"

    ''' <summary>
    ''' Holds the number last raised by the key checks: 15 when Inclui finds the number already
    ''' stored, 45 when Edita does not find it.
    ''' </summary>
    Private mCodErro As Integer
    Private mDescErro As String = ""
    Private mTipoErro As Short

    ''' <summary>
    ''' Shared reference to the caller's connection; every data method raises 1002 while it is
    ''' Nothing.
    ''' </summary>
    Private mCnx As ADODB.Connection = Nothing
    Private mDset As ADODB.Recordset = Nothing
    ''' <summary>
    ''' Stays Nothing until the first Carrega or CarregaFiltros call, so Item and Contador throw a
    ''' null reference before any load.
    ''' </summary>
    Private mProcessos As Collection

    ''' <summary>
    ''' 2 sorts the loaded list by DataEntrada; 1 and any other value sort by Numero, ascending in
    ''' both cases.
    ''' </summary>
    Private mOrdemSet As Short
    ''' <summary>
    ''' -1 marks "not set" and makes every data method raise 1020; in CarregaFiltros 0 selects the
    ''' UCASE function and any other value selects UPPER.
    ''' </summary>
    Private mTipoBanco As Short = -1

    ''' <summary>
    ''' 1 keeps only rows whose DataEncerramento is null, 2 keeps only rows where it is filled, and
    ''' any other value adds no condition.
    ''' </summary>
    Private mSitProcesso As Short

    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal pCnx As ADODB.Connection)
            ' The object created here is replaced on the next line, so mCnx ends up pointing at
            ' the caller's connection rather than at a new one.
            mCnx = New ADODB.Connection
            mCnx = pCnx
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal pClass As Short)
            mTipoBanco = pClass
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal vData As Short)
            mOrdemSet = vData
        End Set
    End Property

    Public WriteOnly Property SitProcesso() As Short
        Set(ByVal vData As Short)
            mSitProcesso = vData
        End Set
    End Property

    Public ReadOnly Property Processos() As Collection
        Get
            ' Returns the collection itself, not a copy; the next load builds a new collection, so
            ' a reference taken earlier keeps the old rows.
            Processos = mProcessos
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Processo
        Get
            ' Visual Basic Collection indexes start at 1, so valid values run from 1 to Contador;
            ' any other index raises an error.
            Item = mProcessos.Item(pIndice)
        End Get
    End Property

    Public ReadOnly Property Contador() As Short
        Get
            Contador = mProcessos.Count
        End Get
    End Property

    ''' <summary>
    ''' Loads processes of one company into a fresh mProcessos, either the single row matching
    ''' pNumero or, when pNumero is empty, all rows filtered by mSitProcesso and sorted by
    ''' mOrdemSet.
    ''' </summary>
    Public Sub Carrega(ByVal pNumero As String, ByVal pCodEmpresa As String)

        Dim mSQL As String = ""
        Dim lProcesso As o77Processo

        ' Both guards run before any state changes, so a failed call leaves the previous
        ' collection intact.
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr)
        End If

        mDset = Nothing
        mDset = New ADODB.Recordset
        ' A new collection replaces the old one on every call, so a query that returns no rows
        ' leaves Contador at 0 and no stale items.
        If mProcessos IsNot Nothing Then
            mProcessos = Nothing
        End If
        mProcessos = New Collection
        ' Clears any earlier Err state so a later check of Err does not see an error left from
        ' another call.
        Err.Clear()

        mSQL = "SELECT * FROM CPJ_PROCESSO"
        mSQL = mSQL & " WHERE" & " CodEmpresa" & " =$[" & pCodEmpresa & "]"
        ' A number lookup returns at most the matching rows and skips both the situation filter
        ' and the ORDER BY.
        If pNumero <> "" Then
            mSQL = mSQL & " AND Numero =$[" & pNumero & "]"
        Else
            If mSitProcesso = 1 Then
                mSQL = mSQL & " AND DataEncerramento Is Null"
            ElseIf mSitProcesso = 2 Then
                mSQL = mSQL & " AND DataEncerramento Is Not Null"
            End If
            If mOrdemSet = 1 Then
                mSQL = mSQL & " Order By" & " Numero" & " ASC"
            ElseIf mOrdemSet = 2 Then
                mSQL = mSQL & " Order By" & " DataEntrada" & " ASC "
            Else
                mSQL = mSQL & " Order By" & " Numero" & " ASC"
            End If
        End If

        ' CR_Traduz returns False when it cannot produce the final SQL; the description of error
        ' 1019 then carries CR_MsgErro and the generated text on the next line.
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        Do While mDset.EOF = False
            lProcesso = New o77Processo
            ' Joining with "" turns a DBNull field into an empty string, so text properties are
            ' never DBNull.
            lProcesso.numero = "" & mDset.Fields!numero.Value
            lProcesso.Reclamacao1 = "" & mDset.Fields!Reclamacao1.Value
            lProcesso.Reclamacao2 = "" & mDset.Fields!Reclamacao2.Value
            lProcesso.Reclamacao3 = "" & mDset.Fields!Reclamacao3.Value
            lProcesso.Reclamacao4 = "" & mDset.Fields!Reclamacao4.Value
            lProcesso.Reclamacao5 = "" & mDset.Fields!Reclamacao5.Value
            lProcesso.Reclamacao6 = "" & mDset.Fields!Reclamacao6.Value
            lProcesso.DataEntrada = "" & mDset.Fields!DataEntrada.Value
            ' Tested explicitly so a missing closing date becomes "" on the object, which Inclui
            ' and Edita later write back as NULL.
            If IsDBNull(mDset.Fields!DataEncerramento.Value) = True Then
                lProcesso.DataEncerramento = ""
            Else
                lProcesso.DataEncerramento = "" & mDset.Fields!DataEncerramento.Value
            End If
            lProcesso.VaraJunta = "" & mDset.Fields!VaraJunta.Value
            ' The formatter's result is prefixed with "0" before CDbl, so "150" becomes "0150" and
            ' then 150, and an empty result becomes "0" and then 0.
            lProcesso.ValorEstimado = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorEstimado.Value))
            lProcesso.ValorLiquidado = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorLiquidado.Value))
            lProcesso.ValorINSS = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorINSS.Value))
            lProcesso.ValorFGTS = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorFGTS.Value))
            lProcesso.ValorCustas = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorCustas.Value))

            ' Same prefix trick for codes: a value of 12 gives "012", converted to 12 by the
            ' property, and DBNull gives "0", which is 0.
            lProcesso.CodAdvRecte = 0 & mDset.Fields!CodAdvRecte.Value
            lProcesso.codAdvDefesa = 0 & mDset.Fields!codAdvDefesa.Value
            lProcesso.CodJuiz = 0 & mDset.Fields!CodJuiz.Value
            lProcesso.CodEmpresa = "" & mDset.Fields!CodEmpresa.Value
            lProcesso.TipoSituacao = 0 & mDset.Fields!TipoSituacao.Value
            lProcesso.TipoProbabilidade = 0 & mDset.Fields!TipoProbabilidade.Value
            lProcesso.TipoIntegracao = 0 & mDset.Fields!TipoIntegracao.Value
            lProcesso.EventoFuturo = 0 & mDset.Fields!EventoFuturo.Value
            lProcesso.TipoCnjTst = 0 & mDset.Fields!TipoCnjTst.Value
            lProcesso.ValorEstimPedido = 0 & mDset.Fields!ValorEstimPedido.Value
            lProcesso.CodigoVara = 0 & mDset.Fields!CodigoVara.Value
            lProcesso.CodPreposto = 0 & mDset.Fields!CodPreposto.Value
            lProcesso.CodOutorgante = 0 & mDset.Fields!CodOutorgante.Value
            lProcesso.CodComarca = 0 & mDset.Fields!CodComarca.Value
            lProcesso.CodRegiao = 0 & mDset.Fields!CodRegiao.Value
            ' Provisao and GrauRisco are checked for DBNull and set to 0 directly, so the
            ' formatter receives only non-null values here.
            If IsDBNull(mDset.Fields!Provisao.Value) = True Then
                lProcesso.Provisao = CDbl(0)
            Else
                lProcesso.Provisao = CDbl(CR77Lib.oLib.CR_fFormataValor(mDset.Fields!Provisao.Value))
            End If
            If IsDBNull(mDset.Fields!GrauRisco.Value) = True Then
                lProcesso.GrauRisco = CDbl(0)
            Else
                lProcesso.GrauRisco = CDbl(CR77Lib.oLib.CR_fFormataValor(mDset.Fields!GrauRisco.Value))
            End If

            lProcesso.Email1 = "" & mDset.Fields!Email1.Value
            lProcesso.Email2 = "" & mDset.Fields!Email2.Value
            lProcesso.Email3 = "" & mDset.Fields!Email3.Value
            lProcesso.Email4 = "" & mDset.Fields!Email4.Value
            lProcesso.Email5 = "" & mDset.Fields!Email5.Value
            lProcesso.TipoCnjTst = 0 & mDset.Fields!TipoCnjTst.Value

            ' ValorDepRecursais is read only for these two CustomID values; for every other login
            ' the property keeps whatever o77Processo gives it by default.
            If CR77LibLogin.HSIS.CustomID = "DMS0000" Or CR77LibLogin.HSIS.CustomID = "CST0226" Then
                lProcesso.ValorDepRecursais = CDbl(0 & CR77Lib.oLib.CR_fFormataValor("0" & mDset.Fields!ValorDepRecursais.Value))
            End If

            ' Items are added without a key, in the order the recordset returns them, so they can
            ' be reached only by position.
            Me.mProcessos.Add(lProcesso)
            mDset.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        Loop
        ' The recordset is closed only after the loop finishes; an error inside the loop leaves it
        ' open until the next load replaces mDset.
        mDset.Close()
        mDset = Nothing
    End Sub

    ''' <summary>
    ''' Loads processes of the logged-in company, joined to their CPJ_PROCESSO_RECTE rows, filtered
    ''' by claimant name, CPF or process number according to pTipoFiltro, then by situation and
    ''' sorted like Carrega.
    ''' </summary>
    Public Sub CarregaFiltros(ByVal pTipoFiltro As String, ByVal pFiltro As String)

        Dim mSQL As String = ""
        Dim lProcesso As o77Processo

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "CarregaFiltros", Nothing, ctErr)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "CarregaFiltros", Nothing, ctErr)
        End If

        mDset = Nothing
        mDset = New ADODB.Recordset
        If mProcessos IsNot Nothing Then
            mProcessos = Nothing
        End If
        mProcessos = New Collection
        Err.Clear()

        ' Each joined row becomes its own o77Processo, so a process with several matching
        ' CPJ_PROCESSO_RECTE rows appears once per such row.
        mSQL = "SELECT * FROM CPJ_PROCESSO, CPJ_PROCESSO_RECTE where Numero=Processo"
        ' The company comes from the login object CR77LibLogin.HSIS, not from a parameter, and is
        ' written already quoted instead of with the $[..] marker.
        mSQL = mSQL & " and CPJ_PROCESSO.CodEmpresa ='" & CR77LibLogin.HSIS.CodEmpresa & "'"

        ' pTipoFiltro is a string compared with numbers. 0 matches names starting with the filter,
        ' 1 matches names containing it, 2 matches CPF exactly and 3 matches the case number
        ' exactly. Any other value adds no filter beyond company, Preponderante and situation.
        Select Case pTipoFiltro
            Case Is = 0
                If mTipoBanco = 0 Then
                    ' Single quotes are doubled and the filter upper-cased, so D'Avila becomes
                    ' LIKE 'D''AVILA%' and matches names that begin with it in any case.
                    mSQL = mSQL & " AND UCASE(NomeReclamante) like '" & UCase(Replace(pFiltro, "'", "''")) & "%'"
                Else
                    mSQL = mSQL & " AND UPPER(NomeReclamante) like '" & UCase(Replace(pFiltro, "'", "''")) & "%'"
                End If
            Case Is = 1
                If mTipoBanco = 0 Then
                    mSQL = mSQL & " AND UCASE(NomeReclamante) like '%" & UCase(Replace(pFiltro, "'", "''")) & "%'"
                Else
                    mSQL = mSQL & " AND UPPER(NomeReclamante) like '%" & UCase(Replace(pFiltro, "'", "''")) & "%'"
                End If
            Case Is = 2
                ' The CPF and number filters keep the caller's case and only double single quotes,
                ' so they match exact text.
                mSQL = mSQL & " AND CPF = '" & Replace(pFiltro, "'", "''") & "'"
            Case Is = 3
                mSQL = mSQL & " AND Numero ='" & Replace(pFiltro, "'", "''") & "'"
        End Select

        ' Only joined rows with a non-zero Preponderante are kept, which limits the duplicates the
        ' join can produce.
        mSQL = mSQL & " AND Preponderante <> 0"
        If mSitProcesso = 1 Then mSQL = mSQL & " AND DataEncerramento Is Null"
        If mSitProcesso = 2 Then mSQL = mSQL & " AND DataEncerramento Is Not Null"

        If mOrdemSet = 1 Then
            mSQL = mSQL & " Order By" & " Numero" & " ASC"
        ElseIf mOrdemSet = 2 Then
            mSQL = mSQL & " Order By" & " DataEntrada" & " ASC "
        Else
            mSQL = mSQL & " Order By" & " Numero" & " ASC"
        End If

        With CR77Lib.oSQL
            ' This call passes True as the second argument where the other methods pass False.
            If .CR_Traduz(mSQL, True) = True Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "CarregaFiltros", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        Do While mDset.EOF = False
            lProcesso = New o77Processo
            With lProcesso
                .numero = "" & mDset.Fields!numero.Value
                .Reclamacao1 = "" & mDset.Fields!Reclamacao1.Value
                .Reclamacao2 = "" & mDset.Fields!Reclamacao2.Value
                .Reclamacao3 = "" & mDset.Fields!Reclamacao3.Value
                .Reclamacao4 = "" & mDset.Fields!Reclamacao4.Value
                .Reclamacao5 = "" & mDset.Fields!Reclamacao5.Value
                .Reclamacao6 = "" & mDset.Fields!Reclamacao6.Value
                .DataEntrada = "" & mDset.Fields!DataEntrada.Value
                ' Unlike Carrega, a DBNull closing date is turned into "" by the concatenation
                ' itself.
                .DataEncerramento = "" & mDset.Fields!DataEncerramento.Value
                .VaraJunta = "" & mDset.Fields!VaraJunta.Value
                .ValorEstimado = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorEstimado.Value))
                .ValorLiquidado = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorLiquidado.Value))
                .ValorINSS = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorINSS.Value))
                .ValorFGTS = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorFGTS.Value))
                .ValorCustas = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorCustas.Value))

                .CodAdvRecte = 0 & mDset.Fields!CodAdvRecte.Value
                .codAdvDefesa = 0 & mDset.Fields!codAdvDefesa.Value
                .CodJuiz = 0 & mDset.Fields!CodJuiz.Value
                .CodEmpresa = "" & mDset.Fields!CodEmpresa.Value
                .TipoSituacao = 0 & mDset.Fields!TipoSituacao.Value
                .TipoProbabilidade = 0 & mDset.Fields!TipoProbabilidade.Value
                .TipoIntegracao = 0 & mDset.Fields!TipoIntegracao.Value
                .EventoFuturo = 0 & mDset.Fields!EventoFuturo.Value
                .ValorEstimPedido = 0 & mDset.Fields!ValorEstimPedido.Value
                .CodigoVara = 0 & mDset.Fields!CodigoVara.Value
                .CodPreposto = 0 & mDset.Fields!CodPreposto.Value
                .CodOutorgante = 0 & mDset.Fields!CodOutorgante.Value
                .CodComarca = 0 & mDset.Fields!CodComarca.Value
                .CodRegiao = 0 & mDset.Fields!CodRegiao.Value
                ' Provisao and GrauRisco use the "0" prefix here instead of the explicit DBNull
                ' tests used in Carrega.
                .Provisao = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!Provisao.Value))
                .GrauRisco = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!GrauRisco.Value))
                .Email1 = "" & mDset.Fields!Email1.Value
                .Email2 = "" & mDset.Fields!Email2.Value
                .Email3 = "" & mDset.Fields!Email3.Value
                .Email4 = "" & mDset.Fields!Email4.Value
                .Email5 = "" & mDset.Fields!Email5.Value
                .TipoCnjTst = 0 & mDset.Fields!TipoCnjTst.Value

                If CR77LibLogin.HSIS.CustomID = "DMS0000" Or CR77LibLogin.HSIS.CustomID = "CST0226" Then
                    .ValorDepRecursais = CDbl(0 & CR77Lib.oLib.CR_fFormataValor(mDset.Fields!ValorDepRecursais.Value))
                End If

            End With
            Me.mProcessos.Add(lProcesso)
            mDset.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        Loop
        mDset.Close()
        mDset = Nothing
    End Sub

    ''' <summary>
    ''' Inserts one process as a new CPJ_PROCESSO row, raising error 15 when its number already
    ''' exists; the collection in mProcessos is not updated.
    ''' </summary>
    Public Sub Inclui(ByVal pObjeto As o77Processo)

        Dim mSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Inclui", Nothing, ctErr)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Inclui", Nothing, ctErr)
        End If

        ' The check runs a separate query before the insert, so the number must be unique across
        ' the whole table, regardless of company.
        If BuscaChave(pObjeto.numero) = True Then
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", Nothing, ctErr)
        End If

        With pObjeto

            mSQL = "INSERT INTO CPJ_PROCESSO"
            mSQL = mSQL & "("
            mSQL = mSQL & "Numero,"
            mSQL = mSQL & "Reclamacao1,"
            mSQL = mSQL & "Reclamacao2,"
            mSQL = mSQL & "Reclamacao3,"
            mSQL = mSQL & "Reclamacao4,"
            mSQL = mSQL & "Reclamacao5,"
            mSQL = mSQL & "Reclamacao6,"
            mSQL = mSQL & "DataEntrada,"
            mSQL = mSQL & "DataEncerramento,"
            mSQL = mSQL & "VaraJunta,"
            mSQL = mSQL & "ValorEstimado,"
            mSQL = mSQL & "ValorLiquidado,"
            mSQL = mSQL & "ValorINSS,"
            mSQL = mSQL & "ValorFGTS,"
            mSQL = mSQL & "ValorCustas,"
            mSQL = mSQL & "CodAdvRecte,"
            mSQL = mSQL & "CodAdvDefesa,"
            mSQL = mSQL & "CodJuiz,"
            mSQL = mSQL & "CodEmpresa,"
            mSQL = mSQL & "TipoSituacao,"
            mSQL = mSQL & "TipoProbabilidade,"
            mSQL = mSQL & "TipoIntegracao,"
            mSQL = mSQL & "EventoFuturo,"
            mSQL = mSQL & "ValorEstimPedido,"
            mSQL = mSQL & "CodigoVara,"
            mSQL = mSQL & "CodPreposto,"
            mSQL = mSQL & "CodOutorgante,"
            mSQL = mSQL & "CodComarca,"
            mSQL = mSQL & "CodRegiao,"
            mSQL = mSQL & "Provisao,"
            mSQL = mSQL & "GrauRisco,"
            mSQL = mSQL & "Email1,"
            mSQL = mSQL & "Email2,"
            mSQL = mSQL & "Email3,"
            mSQL = mSQL & "Email4,"
            mSQL = mSQL & "Email5,"
            mSQL = mSQL & "TipoCnjTst"
            mSQL = mSQL & ")"

            mSQL = mSQL & " VALUES "
            mSQL = mSQL & "("
            ' Each value is written with the marker for its column kind, in the same order as the
            ' column list above; both lists must change together.
            mSQL = mSQL & "$[" & .numero & "],"
            mSQL = mSQL & "$[" & .Reclamacao1 & "],"
            mSQL = mSQL & "$[" & .Reclamacao2 & "],"
            mSQL = mSQL & "$[" & .Reclamacao3 & "],"
            mSQL = mSQL & "$[" & .Reclamacao4 & "],"
            mSQL = mSQL & "$[" & .Reclamacao5 & "],"
            mSQL = mSQL & "$[" & .Reclamacao6 & "],"
            ' A blank or whitespace-only date is stored as NULL; any other text goes to CR_Traduz
            ' unchanged after the @ marker.
            If Trim(.DataEntrada) = "" Then
                mSQL = mSQL & "NULL,"
            Else
                mSQL = mSQL & "@" & .DataEntrada & ","
            End If
            If Trim(.DataEncerramento) = "" Then
                mSQL = mSQL & "NULL,"
            Else
                mSQL = mSQL & "@" & .DataEncerramento & ","
            End If
            mSQL = mSQL & "$[" & .VaraJunta & "],"
            mSQL = mSQL & "#" & .ValorEstimado & ","
            mSQL = mSQL & "#" & .ValorLiquidado & ","
            mSQL = mSQL & "#" & .ValorINSS & ","
            mSQL = mSQL & "#" & .ValorFGTS & ","
            mSQL = mSQL & "#" & .ValorCustas & ","
            mSQL = mSQL & "%" & .CodAdvRecte & ","
            mSQL = mSQL & "%" & .codAdvDefesa & ","
            mSQL = mSQL & "%" & .CodJuiz & ","
            mSQL = mSQL & "$[" & .CodEmpresa & "],"
            mSQL = mSQL & "%" & .TipoSituacao & ","
            mSQL = mSQL & "%" & .TipoProbabilidade & ","
            mSQL = mSQL & "%" & .TipoIntegracao & ","
            mSQL = mSQL & "%" & .EventoFuturo & ","
            mSQL = mSQL & "#" & .ValorEstimPedido & ","
            mSQL = mSQL & "#" & .CodigoVara & ","
            mSQL = mSQL & "#" & .CodPreposto & ","
            mSQL = mSQL & "#" & .CodOutorgante & ","
            mSQL = mSQL & "#" & .CodComarca & ","
            mSQL = mSQL & "#" & .CodRegiao & ","
            mSQL = mSQL & "#" & .Provisao & ","
            mSQL = mSQL & "#" & .GrauRisco & ","
            mSQL = mSQL & "$[" & .Email1 & "],"
            mSQL = mSQL & "$[" & .Email2 & "],"
            mSQL = mSQL & "$[" & .Email3 & "],"
            mSQL = mSQL & "$[" & .Email4 & "],"
            mSQL = mSQL & "$[" & .Email5 & "],"
            ' The last value carries no trailing comma, so the closing parenthesis follows it
            ' directly.
            mSQL = mSQL & "%" & .TipoCnjTst
            mSQL = mSQL & ")"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                ' The statement is executed without reading any result.
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Rewrites every column of an existing process row, identified by its number, raising error 45
    ''' when the number is not found.
    ''' </summary>
    Public Sub Edita(ByVal pObjeto As o77Processo)

        Dim mSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Edita", Nothing, ctErr)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Edita", Nothing, ctErr)
        End If

        If BuscaChave(pObjeto.numero) = False Then
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", Nothing, ctErr)
        End If

        With pObjeto
            ' Numero is absent from the SET list, so the key cannot be changed through this
            ' method; it only selects the row.
            mSQL = "UPDATE CPJ_PROCESSO SET "
            mSQL = mSQL & "Reclamacao1 =$[" & .Reclamacao1 & "],"
            mSQL = mSQL & "Reclamacao2 =$[" & .Reclamacao2 & "],"
            mSQL = mSQL & "Reclamacao3 =$[" & .Reclamacao3 & "],"
            mSQL = mSQL & "Reclamacao4 =$[" & .Reclamacao4 & "],"
            mSQL = mSQL & "Reclamacao5 =$[" & .Reclamacao5 & "],"
            mSQL = mSQL & "Reclamacao6 =$[" & .Reclamacao6 & "],"
            ' Dates are tested with IsDate6 rather than by trimming, so any text that is not a
            ' valid date, blank or not, is stored as NULL.
            If VBLibrary.VB6Methods.IsDate6(.DataEntrada) = False Then
                mSQL = mSQL & "DataEntrada = NULL,"
            Else
                mSQL = mSQL & "DataEntrada = @" & .DataEntrada & ","
            End If
            If VBLibrary.VB6Methods.IsDate6(.DataEncerramento) = False Then
                mSQL = mSQL & "DataEncerramento = NULL,"
            Else
                mSQL = mSQL & "DataEncerramento = @" & .DataEncerramento & ","
            End If
            mSQL = mSQL & "VaraJunta =$[" & .VaraJunta & "],"
            mSQL = mSQL & "ValorEstimado = #" & .ValorEstimado & ","
            mSQL = mSQL & "ValorLiquidado = #" & .ValorLiquidado & ","
            mSQL = mSQL & "ValorINSS = #" & .ValorINSS & ","
            mSQL = mSQL & "ValorFGTS = #" & .ValorFGTS & ","
            mSQL = mSQL & "ValorCustas = #" & .ValorCustas & ","
            mSQL = mSQL & "CodAdvRecte = %" & .CodAdvRecte & ","
            mSQL = mSQL & "CodAdvDefesa = %" & .codAdvDefesa & ","
            mSQL = mSQL & "CodJuiz = %" & .CodJuiz & ","
            ' CodEmpresa is overwritten too, so the object's company value replaces the stored
            ' one.
            mSQL = mSQL & "CodEmpresa =$[" & .CodEmpresa & "],"
            mSQL = mSQL & "TipoSituacao = %" & .TipoSituacao & ","
            mSQL = mSQL & "TipoProbabilidade = %" & .TipoProbabilidade & ","
            mSQL = mSQL & "TipoIntegracao = %" & .TipoIntegracao & ","
            mSQL = mSQL & "EventoFuturo = %" & .EventoFuturo & ","
            mSQL = mSQL & "ValorEstimPedido = #" & .ValorEstimPedido & ","
            mSQL = mSQL & "CodigoVara = #" & .CodigoVara & ","
            mSQL = mSQL & "CodPreposto = #" & .CodPreposto & ","
            mSQL = mSQL & "CodOutorgante = #" & .CodOutorgante & ","
            mSQL = mSQL & "CodComarca = #" & .CodComarca & ","
            mSQL = mSQL & "CodRegiao = #" & .CodRegiao & ","
            mSQL = mSQL & "Provisao = #" & .Provisao & ","
            mSQL = mSQL & "GrauRisco = #" & .GrauRisco & ","
            mSQL = mSQL & "Email1 =$[" & .Email1 & "],"
            mSQL = mSQL & "Email2 =$[" & .Email2 & "],"
            mSQL = mSQL & "Email3 =$[" & .Email3 & "],"
            mSQL = mSQL & "Email4 =$[" & .Email4 & "],"
            mSQL = mSQL & "Email5 =$[" & .Email5 & "],"
            mSQL = mSQL & "TipoCnjTst = %" & .TipoCnjTst
            ' The WHERE clause uses only Numero, which BuscaChave has just confirmed to exist.
            mSQL = mSQL & " WHERE" & " Numero" & " = $[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns True when at least one CPJ_PROCESSO row has the given number, in any company, and
    ''' False when the query returns none.
    ''' </summary>
    Private Function BuscaChave(ByVal pNumero As String) As Boolean

        Dim mSQL As String = ""
        Dim mDsBusca As ADODB.Recordset

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaChave", Nothing, ctErr)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaChave", Nothing, ctErr)
        End If

        ' The whole row is selected, but only whether the result is empty is used.
        mSQL = "SELECT * FROM CPJ_PROCESSO WHERE" & " Numero" & " = $[" & pNumero & "]"
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mDsBusca = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' An empty result starts at EOF, so EOF right after opening means no matching row.
        If mDsBusca.EOF = True Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If
        ' The lookup recordset is local and closed here, so it does not touch mDset.
        mDsBusca.Close()
        mDsBusca = Nothing

    End Function

    ''' <summary>
    ''' Deletes the process row and then the rows keyed by its number in ten related tables, with no
    ''' prior existence check, so an unknown number just deletes nothing.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77Processo)

        Dim mSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Exclui", Nothing, ctErr)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Exclui", Nothing, ctErr)
        End If

        With pObjeto
            ' Statements run one after another on the connection; if one fails, error 1019 or the
            ' database error stops the method and the deletions already executed are not undone
            ' here.
            mSQL = "DELETE FROM CPJ_PROCESSO"
            mSQL = mSQL & " WHERE" & " Numero" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            mSQL = "DELETE FROM CPJ_FASE_AUDIENCIA"
            mSQL = mSQL & " WHERE" & " Processo" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            mSQL = "DELETE FROM CPJ_FASE_BLOQUEIOBANCO"
            mSQL = mSQL & " WHERE" & " Processo" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            mSQL = "DELETE FROM CPJ_FASE_BLOQUEIOBENS"
            mSQL = mSQL & " WHERE" & " Processo" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            mSQL = "DELETE FROM CPJ_FASE_DEPJUDICIAL"
            mSQL = mSQL & " WHERE" & " Processo" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            ' CPJ_PROCESSO_FASE is matched on its Numero column, while the other related tables
            ' use Processo.
            mSQL = "DELETE FROM CPJ_PROCESSO_FASE"
            mSQL = mSQL & " WHERE" & " Numero" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            mSQL = "DELETE FROM CPJ_PROCESSO_RECTE"
            mSQL = mSQL & " WHERE" & " Processo" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            mSQL = "DELETE FROM CPJ_PROCESSO_PEDIDO"
            mSQL = mSQL & " WHERE" & " Processo" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            mSQL = "DELETE FROM CPJ_PROCESSO_ADV_RECLAMANTE"
            mSQL = mSQL & " WHERE" & " Processo" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            mSQL = "DELETE FROM CPJ_PROCESSO_ADV_DEFESA"
            mSQL = mSQL & " WHERE" & " Processo" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        With pObjeto
            mSQL = "DELETE FROM CPJ_PROCESSO_MOTIVO_RELV"
            mSQL = mSQL & " WHERE" & " Processo" & " =$[" & .numero & "]"
        End With

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) = True Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    ' Inicializar variaveis ...
    '----------------------------------------------------
    Private Sub Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Releases this object's references with errors ignored; neither the recordset nor the
    ''' caller's connection is closed here.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next

        ' Finalizar variaveis ...
        '----------------------------------------------------
        mDset = Nothing
        ' Only the reference is dropped, so the connection remains usable by the caller that
        ' supplied it.
        mCnx = Nothing
    End Sub

#Region "IDispose"

    ''' <summary>
    ''' The disposing flag is not consulted; both Dispose paths run the same cleanup.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

    ''' <summary>
    ''' The constructor only calls Class_Initialize_VB6, which is empty, so BDConexao and BDClasse
    ''' must still be set before use.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Class_Initialize_VB6()
    End Sub

End Class
