Imports System.Windows.Forms

''' <summary>
''' The module object (oModObj): lookups in the company, personnel and code-list tables, and the
''' warnings of deadlines and hearings due.
''' </summary>
Public Class o77ModObj

    ''' <summary>
    ''' Company code that CR_sCarregaFiliais and CR_fGetNomeFilial filter on, so it must be set
    ''' before either is called.
    ''' </summary>
    Private mCR_CodEmpresa As String = ""
    Private mCR_NroWSAtual As Short
    Private mCR_TipoRestricao As Short

    Public Property CR_CodEmpresa() As String
        Get
            CR_CodEmpresa = mCR_CodEmpresa
        End Get
        Set(ByVal Value As String)
            mCR_CodEmpresa = Value
        End Set
    End Property
    Public Property CR_NroWSAtual() As Short
        Get
            CR_NroWSAtual = mCR_NroWSAtual
        End Get
        Set(ByVal Value As Short)
            mCR_NroWSAtual = Value
        End Set
    End Property
    Public Property CR_TipoRestricao() As Short
        Get
            CR_TipoRestricao = mCR_TipoRestricao
        End Get
        Set(ByVal Value As Short)
            mCR_TipoRestricao = Value
        End Set
    End Property

    ''' <summary>The description of a code of a code-list table (cadCodDetAssunto/cadDenominacao).</summary>
    Public Function CR_fGetDescrCarac(ByVal pTabela As String, ByVal pCodigo As Object) As String
        ' pTabela is pasted into the SQL text rather than bound, so only names made of word
        ' characters pass, and anything else returns empty text without a query. The code itself
        ' goes through a ? parameter, with a null becoming empty text.
        If Not System.Text.RegularExpressions.Regex.IsMatch(pTabela, "^\w+$") Then Return ""
        Return CR_fValorSQL("SELECT cadDenominacao FROM " & pTabela & " WHERE cadCodDetAssunto = ?", Trim("" & pCodigo))
    End Function

    ''' <summary>True (with a message) when pSql (? marks taking pValores) finds a row that still uses the record.</summary>
    Public Function CR_fNaoPodeExcluir(ByVal pSql As String, ByVal pOnde As String, ParamArray pValores() As Object) As Boolean
        ' One row is enough to refuse, and an empty recordset means nothing refers to the record.
        Dim rs As ADODB.Recordset = CR_fAbreSQL(pSql, pValores)
        CR_fNaoPodeExcluir = Not rs.EOF
        ' The recordset is closed before any message, so it is released whichever way the check
        ' comes out.
        rs.Close()
        If CR_fNaoPodeExcluir Then
            CR_fMensagem("Exclusão não permitida: o registro está sendo usado em " & pOnde & ".", MsgBoxStyle.Exclamation, "Exclusão")
        End If
    End Function

    ''' <summary>The enabled branches of the company CR_CodEmpresa, "nro - name", NroFilial in ItemData.</summary>
    Public Sub CR_sCarregaFiliais(ByVal pCombo As VBLibrary.VB6ComboBox, ByVal pModo As Short)
        Dim rs As ADODB.Recordset = CR_fAbreSQL("SELECT filNroFilial, filNomeFilial FROM FILIAL WHERE filCodEmpresa = ? AND filHabilitado = 0 ORDER BY filNroFilial", CR_CodEmpresa)
        pCombo.Clear()
        Do While Not rs.EOF
            pCombo.AddItem(rs.Fields("filNroFilial").Value & " - " & Trim("" & rs.Fields("filNomeFilial").Value))
            ' NewIndex is the item just added, so ItemData keeps the numeric filNroFilial beside
            ' each text and can be read without parsing the text.
            pCombo.ItemData(pCombo.NewIndex) = CInt(rs.Fields("filNroFilial").Value)
            rs.MoveNext()
        Loop
        rs.Close()
        ' Selects the first branch when any exist, and an empty result leaves no selection.
        If pCombo.ListCount > 0 Then pCombo.ListIndex = 0
    End Sub

    ''' <summary>The phase types, "xx-yy - name" (the code as the report forms read it back), Codigo in ItemData.</summary>
    Public Sub CR_sCarregaFasesProcTtrab(ByVal pLista As VBLibrary.VB6ListBox)
        Dim rs As ADODB.Recordset = CR_fAbreSQL("SELECT Codigo, Denominacao FROM CPJ_TIPO_FASE ORDER BY Codigo")
        pLista.Clear()
        Do While Not rs.EOF
            ' The "00-00" format splits the number into two-digit groups: Codigo 1203 gives
            ' "12-03" and 5 gives "00-05". ItemData keeps the unformatted Codigo.
            pLista.AddItem(Format(CInt(rs.Fields("Codigo").Value), "00-00") & " - " & Trim("" & rs.Fields("Denominacao").Value))
            pLista.ItemData(pLista.NewIndex) = CInt(rs.Fields("Codigo").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Public Function CR_fGetNomeFilial(ByVal pNroFilial As Object) As String
        ' Val reads the leading number of the text, so an empty or null pNroFilial becomes 0.
        Return CR_fValorSQL("SELECT filNomeFilial FROM FILIAL WHERE filCodEmpresa = ? AND filNroFilial = ?", CR_CodEmpresa, Val("" & pNroFilial))
    End Function

    Public Function CR_fGetNomeLotacao(ByVal pCodEmpresa As String, ByVal pCodLotacao As String) As String
        Return CR_fValorSQL("SELECT lotDenominacao FROM LOTACAO WHERE lotCodEmpresa = ? AND lotCodLotacao = ?", pCodEmpresa, Trim(pCodLotacao))
    End Function

    Public Function CR_f76GetNomeCargo(ByVal pCodEmpresa As String, ByVal pCodCargo As String) As String
        Return CR_fValorSQL("SELECT carDenominacao FROM CARGO WHERE carCodEmpresa = ? AND carCodCargo = ?", pCodEmpresa, Trim(pCodCargo))
    End Function

    Public Function CR_f76GetCodCargo(ByVal pCodPessoa As Integer) As String
        Return CR_fValorSQL("SELECT pffCodCargo FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", pCodPessoa)
    End Function

    Public Function CR_fGetNomePessoa(ByVal pCodPessoa As Integer) As String
        Return CR_fValorSQL("SELECT pesNomeExtenso FROM PESSOA_PESS WHERE pesCodPessoa = ?", pCodPessoa)
    End Function

    Public Function CR_fBuscaEmpNome(ByVal pCodEmpresa As String) As String
        Return CR_fValorSQL("SELECT empNomeEmpresa FROM EMPRESA WHERE empCodEmpresa = ?", Trim(pCodEmpresa))
    End Function

    Public Function CR_fGetNomeBanco(ByVal pCodBanco As String) As String
        Return CR_fValorSQL("SELECT bcoNomeBanco FROM BANCO_AGENCIA WHERE bcoCodBancoAgencia = ?", Trim(pCodBanco))
    End Function

    Public Function CR_f76GetNroBanco(ByVal pCodBanco As String) As String
        Return CR_fValorSQL("SELECT bcoNroAgenciaDigito FROM BANCO_AGENCIA WHERE bcoCodBancoAgencia = ?", Trim(pCodBanco))
    End Function

    Public Function CR_fGetEmpresaPessoa(ByVal pCodPessoa As Integer) As String
        Return CR_fValorSQL("SELECT mteCodEmpresa FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ?", pCodPessoa)
    End Function

    Public Function CR_f77GetmteCandidato(ByVal pCodPessoa As Integer) As Short
        ' Val turns empty or non-numeric text into 0, and CShort raises an overflow for a number
        ' outside the Short range.
        Return CShort(Val(CR_fValorSQL("SELECT mteCandidato FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ?", pCodPessoa)))
    End Function

    ''' <summary>The description of the person's last employment situation (code list SITFUNC).</summary>
    Public Function CR_fGetSitFuncPessoaDescr(ByVal pCodPessoa As Integer) As String
        ' Two lookups in a row: first the person's mteUltSituacao code, then its description from
        ' SITFUNC through CR_fGetDescrCarac.
        Return CR_fGetDescrCarac("SITFUNC", CR_fValorSQL("SELECT mteUltSituacao FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ?", pCodPessoa))
    End Function

    ''' <summary>
    ''' True when the user has time windows in SIS_RESTRICAO_HORARIO and now is outside all of
    ''' today's; never while a generation runs (pProcAtivo &gt; 0).
    ''' </summary>
    Public Function CR_f77VerificaRestrHorario(ByVal pUsuario As String, ByRef pProcAtivo As Short) As Boolean
        ' A positive pProcAtivo returns before any query, so a running generation is never
        ' blocked.
        If pProcAtivo > 0 Then Return False
        ' Now is reduced to zero-padded 24-hour "HH:mm" text and compared as a string, so the
        ' stored hours must use the same form. "09:30" falls between "08:00" and "12:00", but the
        ' text comparison puts "09:30" before "8:00".
        Dim sAgora As String = Format(Now, "HH:mm")
        Dim rs As ADODB.Recordset = CR_fAbreSQL("SELECT rhoDiaSemana, rhoHoraInicio, rhoHoraFim FROM SIS_RESTRICAO_HORARIO WHERE rhoCodUsuario = ?", pUsuario)
        Dim fTemJanela As Boolean = Not rs.EOF
        Dim fDentro As Boolean
        Do While Not rs.EOF
            ' Weekday counts Sunday as 1 by default, so rhoDiaSemana must use 1 for Sunday through
            ' 7 for Saturday. Both ends of the window are inclusive, and one matching row is
            ' enough.
            If CInt(rs.Fields("rhoDiaSemana").Value) = Weekday(Today) And sAgora >= Trim("" & rs.Fields("rhoHoraInicio").Value) And sAgora <= Trim("" & rs.Fields("rhoHoraFim").Value) Then fDentro = True
            rs.MoveNext()
        Loop
        rs.Close()
        ' True only when windows exist and none of today's holds the current minute. With no rows
        ' it is False, and with windows only on other days it is True all day.
        Return fTemJanela And Not fDentro
    End Function

    ''' <summary>The company's open deadlines due from today to pDias days ahead: case, deadline, due date.</summary>
    Friend Function CR_fListaPrazos(ByVal pCodEmpresa As String, ByVal pDias As Short) As List(Of String())
        ' Only deadlines with no DataProtocolo count, soonest first. fLista binds the company,
        ' today and today plus pDias to the ? marks, and PRAZOSPD is the code list that describes
        ' CodigoPrazo.
        Return fLista("SELECT PRZ.CodProcesso, PRZ.CodigoPrazo, PRZ.DataVencimento FROM CPJ_PROCESSO_PRAZO PRZ INNER JOIN CPJ_PROCESSO PRC ON PRC.Numero = PRZ.CodProcesso" &
                      " WHERE PRC.CodEmpresa = ? AND PRZ.DataProtocolo IS NULL AND PRZ.DataVencimento BETWEEN ? AND ? ORDER BY PRZ.DataVencimento, PRZ.CodProcesso", pCodEmpresa, pDias, "PRAZOSPD")
    End Function

    ''' <summary>The company's hearings from today to pDias days ahead: case, date, time, reason.</summary>
    Friend Function CR_fListaAudiencias(ByVal pCodEmpresa As String, ByVal pDias As Short) As List(Of String())
        ' The LEFT JOIN keeps hearings that have no matching reason row and gives them an empty
        ' reason. The empty pTabela skips the code-list lookup.
        Return fLista("SELECT AUD.Processo, AUD.DataAudiencia, AUD.HoraAudiencia, MOT.Denominacao FROM CPJ_FASE_AUDIENCIA AUD INNER JOIN CPJ_PROCESSO PRC ON PRC.Numero = AUD.Processo" &
                      " LEFT JOIN CPJ_MOTIVO_AUDIENCIA MOT ON MOT.Codigo = AUD.CodMotivo WHERE PRC.CodEmpresa = ? AND AUD.DataAudiencia BETWEEN ? AND ? ORDER BY AUD.DataAudiencia, AUD.HoraAudiencia", pCodEmpresa, pDias, "")
    End Function

    ' Rows of pSql (company, from today, to today + pDias) as text; a second column of a code of
    ' the code list pTabela gets its description.
    Private Function fLista(ByVal pSql As String, ByVal pCodEmpresa As String, ByVal pDias As Short, ByVal pTabela As String) As List(Of String())
        Dim lista As New List(Of String())
        ' Parameters bind in order to the three ? marks, and BETWEEN is inclusive. pDias 5 covers
        ' today and the next five days, six dates in all, while pDias 0 covers only today.
        Dim rs As ADODB.Recordset = CR_fAbreSQL(pSql, pCodEmpresa, Today, Today.AddDays(pDias))
        Do While Not rs.EOF
            Dim l(rs.Fields.Count - 1) As String
            For i = 0 To l.Length - 1
                Dim v As Object = rs.Fields(i).Value
                ' Dates become dd/MM/yyyy text, and other values are trimmed, with a null becoming
                ' empty text.
                l(i) = If(TypeOf v Is Date, Format(v, "dd/MM/yyyy"), Trim("" & v))
            Next
            ' The code in the second column is kept and its description is appended after a space.
            ' If the description is empty, the column ends with that trailing space.
            If pTabela <> "" Then l(1) = l(1) & " " & CR_fGetDescrCarac(pTabela, l(1))
            lista.Add(l)
            rs.MoveNext()
        Loop
        rs.Close()
        Return lista
    End Function

    ''' <summary>Mode 1: 1 when the company has deadlines due within pDias days (else 0). Mode 2: shows them.</summary>
    Public Function CR_fVerifVctoPrazos(ByVal pCodEmpresa As String, ByVal pDias As Short, ByVal pModo As Short) As Short
        Return fVerifica(CR_fListaPrazos(pCodEmpresa, pDias), pModo, "Prazos vencendo em até " & pDias & " dias", {"Processo", "Prazo", "Vencimento"})
    End Function

    ''' <summary>Mode 1: 1 when the company has hearings within pDias days (else 0). Mode 2: shows them.</summary>
    Public Function CR_fVerifVctoAudiencias(ByVal pCodEmpresa As String, ByVal pDias As Short, ByVal pModo As Short) As Short
        Return fVerifica(CR_fListaAudiencias(pCodEmpresa, pDias), pModo, "Audiências em até " & pDias & " dias", {"Processo", "Data", "Hora", "Motivo"})
    End Function

    Private Function fVerifica(ByVal pLista As List(Of String()), ByVal pModo As Short, ByVal pTitulo As String, ByVal pColunas() As String) As Short
        ' No rows gives 0 in every mode, and nothing is shown.
        If pLista.Count = 0 Then Return 0
        If pModo = 2 Then
            Dim f As New Form
            With f
                .Text = pTitulo
                .Size = New System.Drawing.Size(600, 400)
                .StartPosition = FormStartPosition.CenterScreen
                .MinimizeBox = False
                .ShowInTaskbar = False
            End With
            Dim lv As New ListView
            With lv
                .View = View.Details
                .FullRowSelect = True
                .Dock = DockStyle.Fill
                For Each c In pColunas
                    .Columns.Add(c, If(.Columns.Count = 0, 150, 130))
                Next
                For Each l In pLista
                    ' ListViewItem takes the row array as item text plus subitems, so each string
                    ' lands under its header in order.
                    .Items.Add(New ListViewItem(l))
                Next
            End With
            Dim fecha As New Button
            With fecha
                .Text = "Fechar"
                .Dock = DockStyle.Bottom
                .DialogResult = DialogResult.Cancel
            End With
            ' The list is added before the button, so the bottom-docked button is laid out first
            ' and the filling list takes the remaining space instead of sitting behind it.
            f.Controls.AddRange(New Control() {lv, fecha})
            ' CancelButton lets Esc close the window, and the button's DialogResult closes it on
            ' click.
            f.CancelButton = fecha
            f.ShowDialog()
            ' A form shown with ShowDialog is not disposed on close, so it is disposed here
            ' explicitly.
            f.Dispose()
        End If
        Return 1
    End Function

End Class
