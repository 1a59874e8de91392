' Stands in for the CRCadPes80 component: reads a person's register (name, identity document,
' address) from the personnel tables PESSOA_PESS and PESSOA_FISICA.
Namespace CRCadPes80
    Public Class CRCadastroDePessoal
        Public CR_iDBClasse As Short
        Public CR_iDBConectStr As String = ""
        Public CR_iAprovAdmissao As Short
        Public CR_EEMNroMatricula As Integer, CR_EEMCandidato As Short, CR_EEMCodEmpresa As String = "", CR_EEMCodPessoa As Integer
        Public CR_PESTipoPessoa As String = ""
        Public CR_iPessoaFisica As Boolean
        Public CR_EEMNomeExtenso As String = ""
        Public CR_PFIDINumero As String = "", CR_PFIDIDataEmissao As String = "", CR_PFIDIOrgaoEmissor As String = "", CR_PFIDIEstado As String = ""
        Public CR_PFICPFNumeroDigito As String = "", CR_PFINacionalidade As String = "", CR_PFIEstadoCivil As String = ""
        Public CR_PESEndRua As String = "", CR_PESEndNumero As String = "", CR_PESEndComplem As String = "", CR_PESEndBairro As String = ""
        Public CR_PESEndCidade As String = "", CR_PESEndEstado As String = "", CR_PESEndCEP As String = ""
        Private mCnx As ADODB.Connection

        ''' <summary>Uses the shared connection, or opens one with CR_iDBConectStr; True when connected.</summary>
        Public Function CR_Conecta() As Boolean
            Try
                mCnx = CRLib80.CRConexao.Conexao
                If mCnx Is Nothing Then
                    mCnx = New ADODB.Connection
                    mCnx.Open(CR_iDBConectStr)
                End If
                Return True
            Catch ex As Exception
                mCnx = Nothing
                CRErro80.CRErro.Mostra(ex.Message, MsgBoxStyle.Critical, "Cadastro de Pessoal")
                Return False
            End Try
        End Function

        Private Function Le(ByVal sSql As String) As ADODB.Recordset
            Return CRLib80.CRConexao.Executa(mCnx, sSql, CR_EEMCodPessoa)
        End Function

        ''' <summary>Name and address of CR_EEMCodPessoa.</summary>
        Public Sub CR_BuscaPessoa()
            Dim rs = Le("SELECT * FROM PESSOA_PESS WHERE pesCodPessoa = ?")
            Dim v = Function(c As String) If(rs.EOF, "", Trim("" & rs.Fields(c).Value))
            CR_EEMNomeExtenso = v("pesNomeExtenso")
            CR_PESEndRua = v("pesEndRua") : CR_PESEndNumero = v("pesEndNumero") : CR_PESEndComplem = v("pesEndComplem")
            CR_PESEndBairro = v("pesEndBairro") : CR_PESEndCidade = v("pesEndCidade") : CR_PESEndEstado = v("pesEndEstado") : CR_PESEndCEP = v("pesEndCEP")
            rs.Close()
        End Sub

        ''' <summary>Employment data: no member of it is read by the project.</summary>
        Public Sub CR_BuscaDadosFuncionais()
        End Sub

        ''' <summary>Identity document, CPF, nationality and marital status of CR_EEMCodPessoa.</summary>
        Public Sub CR_BuscaDadosPessoais()
            Dim rs = Le("SELECT * FROM PESSOA_FISICA WHERE pfiCodPessoa = ?")
            Dim v = Function(c As String) If(rs.EOF, "", Trim("" & rs.Fields(c).Value))
            CR_PFIDINumero = v("pfiDINumero")
            CR_PFIDIDataEmissao = If(IsDate(v("pfiDIDataEmissao")), Format(CDate(v("pfiDIDataEmissao")), "dd/MM/yyyy"), "")
            CR_PFIDIOrgaoEmissor = v("pfiDIOrgaoEmissor") : CR_PFIDIEstado = v("pfiDIEstado") : CR_PFICPFNumeroDigito = v("pfiCPFNumeroDigito")
            CR_PFINacionalidade = v("pfiNacionalidade") : CR_PFIEstadoCivil = v("pfiEstadoCivil")
            rs.Close()
        End Sub
    End Class
End Namespace
