' Stands in for the CRSelMat80 component: the person selector (CRMATR). The user types a
' registration number (matrícula) or picks a person from a list over the personnel tables
' PESSOA_PESS, MATRICULA_EXTERNA, PESSOA_FUNC and PESSOA_FISICA; the result comes back in CR_o*.
Imports System.Windows.Forms

Namespace CRSelMat80
    Public Enum crEnumTipoCadastro
        crCEmpregado = 1
        pPROCTRAB = 1
    End Enum

    Public Enum crEnumTipoPessoa
        crTPessoaFisica = 1
        pPESSOA = 1
        crTPessoaJuridica = 2
    End Enum

    Public Enum crEnumUltimaSituacao
        crTodos = 0
        pSITUACAO = 0
    End Enum

    Public Class CRMATR
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize

        Public Event Resposta(ByVal Status As Boolean)
        Public Event Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)

        ' Settings (CRLibMatric.CR_fStartMATRIC): 0 in Cadastro/Pessoa means no filter.
        Public CR_iDBConexao As ADODB.Connection
        Public CR_iDBClasse As Short
        Public CR_iCodEmpresa As String = ""
        Public CR_iCadastro As crEnumTipoCadastro
        Public CR_iPessoa As crEnumTipoPessoa
        Public CR_iSituacao As crEnumUltimaSituacao
        Public CR_iCandidato As Integer
        Public CR_iPermiteSelecao As Boolean = True
        ' Result
        Public CR_oCodPessoa As Integer, CR_oMatricula As Integer
        Public CR_oTpPessoaCodigo As String = "", CR_oCodAgrupMatr As String = "", CR_oNroFilial As String = ""
        Public CR_oTpPessoaFisica As crEnumTipoPessoa
        Public Property AutoRedraw As Boolean
        Public Property BackStyle As VBLibrary.VB6BackStyleConstants
        Public Property ScaleMode As VBLibrary.VBRUN.ScaleModeConstants

        Private ReadOnly txMatricula As New TextBox With {.Location = New Drawing.Point(70, 6), .Width = 90}
        Private ReadOnly cmdLista As New Button With {.Location = New Drawing.Point(164, 5), .Size = New Drawing.Size(26, 22), .Text = "..."}
        Private ReadOnly lblNome As New Label With {.Location = New Drawing.Point(196, 9), .AutoSize = True}
        Private ReadOnly lblInfo As New Label With {.Location = New Drawing.Point(4, 38), .AutoSize = True}
        Private mBloqueado As Boolean

        Private Const SqlBase As String = "SELECT pesCodPessoa, pesMatrExterna, pesNomeExtenso, pesTipoPessoa, mteCodEmpresa, mteNroFilial, mteCodAgrupMatr," &
            " (SELECT COUNT(*) FROM PESSOA_FISICA WHERE pfiCodPessoa = pesCodPessoa) AS PF" &
            " FROM PESSOA_PESS LEFT JOIN MATRICULA_EXTERNA ON mteCodPessoa = pesCodPessoa WHERE "

        Public Sub New()
            Controls.AddRange(New Control() {New Label With {.Text = "Matrícula:", .Location = New Drawing.Point(4, 9), .AutoSize = True}, txMatricula, cmdLista, lblNome, lblInfo})
            AddHandler txMatricula.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then Digitado()
            AddHandler txMatricula.Validated, Sub() Digitado()
            AddHandler cmdLista.Click, AddressOf Lista
        End Sub

        Public Property CR_iBloqueado As Boolean
            Get
                Return mBloqueado
            End Get
            Set(ByVal Value As Boolean)
                mBloqueado = Value
                txMatricula.Enabled = Not Value
                cmdLista.Enabled = Not Value AndAlso CR_iPermiteSelecao
            End Set
        End Property

        ''' <summary>Clears the person shown and the result.</summary>
        Public Sub CR_Reset()
            CR_oCodPessoa = 0 : CR_oMatricula = 0
            CR_oTpPessoaCodigo = "" : CR_oCodAgrupMatr = "" : CR_oNroFilial = ""
            CR_oTpPessoaFisica = 0
            txMatricula.Text = "" : lblNome.Text = "" : lblInfo.Text = ""
        End Sub

        ''' <summary>Shows the person and answers through Resposta.</summary>
        Public Sub CR_SetPessoa(ByVal nCodPessoa As Integer)
            Busca("pesCodPessoa = ?", nCodPessoa)
        End Sub

        ' The selection filters of the settings, with their values appended to valores.
        Private Function Filtro(ByVal valores As List(Of Object)) As String
            Dim s = " AND COALESCE(mteCandidato, 0) = ?"
            valores.Add(CR_iCandidato)
            If CR_iCodEmpresa <> "" Then s &= " AND mteCodEmpresa = ?" : valores.Add(CR_iCodEmpresa)
            If CR_iCadastro = crEnumTipoCadastro.crCEmpregado Then s &= " AND EXISTS (SELECT 1 FROM PESSOA_FUNC WHERE pfuCodPessoa = pesCodPessoa)"
            If CR_iPessoa = crEnumTipoPessoa.crTPessoaFisica Then s &= " AND EXISTS (SELECT 1 FROM PESSOA_FISICA WHERE pfiCodPessoa = pesCodPessoa)"
            Return s
        End Function

        Private Function Consulta(ByVal sCondicao As String, ByVal valor As Object, ByVal sOrdem As String) As ADODB.Recordset
            Dim valores As New List(Of Object) From {valor}
            Return CRLib80.CRConexao.Executa(CR_iDBConexao, SqlBase & sCondicao & Filtro(valores) & sOrdem, valores.ToArray())
        End Function

        Private Sub Busca(ByVal sCondicao As String, ByVal valor As Object)
            Dim rs As ADODB.Recordset
            Try
                rs = Consulta(sCondicao, valor, "")
            Catch ex As Exception
                RaiseEvent Erro(Err.Number, ex.Message, "Seleção de Pessoa", 0)
                Exit Sub
            End Try
            If rs.EOF Then
                RaiseEvent Erro(45, "", "Seleção de Pessoa", 1)
                CR_Reset()
                RaiseEvent Resposta(False)
                Exit Sub
            End If
            CR_oCodPessoa = CInt(0 & rs.Fields("pesCodPessoa").Value)
            CR_oMatricula = CInt(0 & rs.Fields("pesMatrExterna").Value)
            CR_oTpPessoaCodigo = Trim("" & rs.Fields("pesTipoPessoa").Value)
            CR_oCodAgrupMatr = Trim("" & rs.Fields("mteCodAgrupMatr").Value)
            CR_oNroFilial = Trim("" & rs.Fields("mteNroFilial").Value)
            CR_oTpPessoaFisica = If(CInt(rs.Fields("PF").Value) > 0, crEnumTipoPessoa.crTPessoaFisica, crEnumTipoPessoa.crTPessoaJuridica)
            txMatricula.Text = CStr(CR_oMatricula)
            lblNome.Text = Trim("" & rs.Fields("pesNomeExtenso").Value)
            lblInfo.Text = "Empresa: " & Trim("" & rs.Fields("mteCodEmpresa").Value) & "   Filial: " & CR_oNroFilial
            RaiseEvent Resposta(True)
        End Sub

        ' A registration number typed that differs from the person shown is looked up.
        Private Sub Digitado()
            If Trim(txMatricula.Text) <> "" AndAlso Val(txMatricula.Text) <> CR_oMatricula Then Busca("pesMatrExterna = ?", Val(txMatricula.Text))
        End Sub

        Private Sub Lista(ByVal sender As Object, ByVal e As EventArgs)
            Dim linha() As String
            Try
                linha = CRLib80.CRLista.Escolhe("Seleção de Pessoa", {"Matrícula", "Nome", "Empresa", "Filial"},
                    Function(fPorNome)
                        Dim rs = Consulta("1 = ?", 1, If(fPorNome, " ORDER BY pesNomeExtenso", " ORDER BY pesMatrExterna"))
                        Dim linhas As New List(Of String())
                        Do While Not rs.EOF
                            linhas.Add(New String() {"" & rs.Fields("pesMatrExterna").Value, "" & rs.Fields("pesNomeExtenso").Value, "" & rs.Fields("mteCodEmpresa").Value, "" & rs.Fields("mteNroFilial").Value, "" & rs.Fields("pesCodPessoa").Value})
                            rs.MoveNext()
                        Loop
                        Return linhas
                    End Function)
            Catch ex As Exception
                RaiseEvent Erro(Err.Number, ex.Message, "Seleção de Pessoa", 0)
                Exit Sub
            End Try
            If linha Is Nothing Then
                RaiseEvent Resposta(False)
            Else
                Busca("pesCodPessoa = ?", CInt(linha(4)))
            End If
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
