' Stands in for the CRPLst80 component: the pick list (PL), an invisible control whose Ativa opens a
' list of the rows that its Sql/Campo settings select and reports the row picked through Change.
Imports System.Linq
Imports System.Windows.Forms

Namespace CRPLst80
    ''' <summary>0: Campo1/Campo2[/Campo3] of the FROM clause in Sql; 1: the code-list table named in Sql
    ''' (cadCodDetAssunto, cadDenominacao); 2: the table in Sql with the code column Campo1.</summary>
    Public Enum crEnumTipoPickList
        PL_Padrao = 0
        plISimples = 0
        PL_SqlEspec = 0
        CRPL_Geral = 0
        PL_Simples = 0
        crP_SIMPLES = 0
        CR_PLST_OBJETO_SQL = 0
        crEnumTipo_Padrao = 0
        crPLstNormal = 0
        crPLList = 1
        CRPLIST_DBASE = 1
        crPLstGenerico = 1
        PL_Tabela = 1
        crTPlLista = 1
        pePickList3 = 1
        CR_PickListPadrao = 1
        crPLTabela = 2
        CR_PickDb = 2
        pePickList2 = 2
    End Enum

    Public Class PL
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize

        Public Event Change(ByVal Indice As Short, ByVal Status As Boolean)
        Public Event TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String)

        Public Tipo As crEnumTipoPickList
        Public Titulo As String = "", Sql As String = "", Campo1 As String = "", Campo2 As String = "", Campo3 As String = ""
        Public TituloCol3 As String = "", SqlOrdCod As String = "", SqlOrdAlfa As String = ""
        Public Indice As Short
        Public DBClasse As Short
        Public DBConexao As ADODB.Connection
        Public Retorno1 As String = "", Retorno2 As String = ""
        Public Property KeyPreview As Boolean
        Public Property AutoRedraw As Boolean

        Public Property InvisibleAtRuntime As Boolean
            Get
                Return Not Visible
            End Get
            Set(ByVal Value As Boolean)
                Visible = Not Value
            End Set
        End Property

        ''' <summary>Opens the list; always ends in Change (Status False when cancelled) or TrapError.</summary>
        Public Sub Ativa()
            Dim linha() As String
            Try
                Dim cols As New List(Of String) From {"Código", "Descrição"}
                If Tipo <> crEnumTipoPickList.crPLList AndAlso Campo3 <> "" Then cols.Add(If(TituloCol3 = "", Campo3, TituloCol3))
                linha = CRLib80.CRLista.Escolhe(Titulo, cols.ToArray(), AddressOf Consulta)
            Catch ex As Exception
                RaiseEvent TrapError(CShort(Tipo), Err.Number, ex.Message, "PL.Ativa")
                Exit Sub
            End Try
            Retorno1 = If(linha Is Nothing, "", linha(0))
            Retorno2 = If(linha Is Nothing, "", linha(1))
            RaiseEvent Change(Indice, linha IsNot Nothing)
        End Sub

        Private Function Consulta(ByVal fPorNome As Boolean) As IList(Of String())
            Dim fLista = Tipo = crEnumTipoPickList.crPLList
            Dim sCod = If(fLista, "cadCodDetAssunto", Campo1), sDen = If(fLista, "cadDenominacao", Campo2), s3 = If(fLista, "", Campo3)
            Dim sOrdem = If(fLista, If(fPorNome, sDen, sCod), If(fPorNome, SqlOrdAlfa, SqlOrdCod)).Trim()
            If sOrdem <> "" AndAlso Not sOrdem.StartsWith("ORDER ", StringComparison.OrdinalIgnoreCase) Then sOrdem = "ORDER BY " & sOrdem
            Dim rs = CRLib80.CRConexao.Executa(DBConexao, "SELECT " & If(sDen = "", "*", sCod & ", " & sDen & If(s3 = "", "", ", " & s3)) & " FROM " & Sql & " " & sOrdem)
            Dim idx() As Integer = If(s3 = "", {0, 1}, {0, 1, 2})
            If sDen = "" Then
                ' Only the code column was given: the name is the first other column called *nom*/*den*.
                Dim nomes = Enumerable.Range(0, rs.Fields.Count).Select(Function(i) rs.Fields(i).Name.ToLower()).ToList()
                idx(0) = Math.Max(0, nomes.IndexOf(sCod.ToLower()))
                idx(1) = nomes.FindIndex(Function(n) n <> nomes(idx(0)) AndAlso (n.Contains("nom") OrElse n.Contains("den")))
                If idx(1) < 0 Then idx(1) = If(idx(0) = 0, 1, 0)
            End If
            Dim linhas As New List(Of String())
            Do While Not rs.EOF
                linhas.Add(Array.ConvertAll(idx, Function(i) CStr("" & rs.Fields(i).Value)))
                rs.MoveNext()
            Loop
            rs.Close()
            Dim c = If(fPorNome, 1, 0)
            If sOrdem = "" Then linhas.Sort(Function(a, b) If(IsNumeric(a(c)) AndAlso IsNumeric(b(c)), Val(a(c)).CompareTo(Val(b(c))), String.Compare(a(c), b(c), StringComparison.CurrentCultureIgnoreCase)))
            Return linhas
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
