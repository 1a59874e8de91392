''' <summary>
''' The module's record types (CR77Tipos): options, privileges, resources and the lookup records
''' filled by the CR77Lib functions.
''' </summary>
Public Structure TD_Opcoes
    ''' <summary>
    ''' Kept as text rather than a number.
    ''' </summary>
    Public PercentualJuros As String
    Public DiasVencimentoPrazos As Short
    Public DiasVencimentoAudiencias As Short
    Public EmailPrepostoAudiencias As String
    Public EmailPrepostoAudiencias02 As String
    Public EmailPrepostoAudiencias03 As String
    Public EmailPrepostoAudiencias04 As String
End Structure

''' <summary>
''' One privilege string per register, process screen and report.
''' </summary>
Public Structure TD_Privilegio
    Public CadAdv, CadEscrit, CadEnder, CadJuizes, CadMotAud, CadMotDep, CadTpFase, CadVaras As String
    Public CadPreposto, CadOutorgante, Processo As String
    Public RelResProc, RelProcImp, RelOcorr, RelBloqBen, RelProgAud, RelPrazoProc As String
    Public RelProcuracaoPreposicao, RelatEsp As String
End Structure

Public Structure TD_Recurso
    Public CodRecurso As String
    Public Privilegio As String
End Structure

''' <summary>
''' Filled by CR_f77BuscaLogradouro. NoLogr keeps the typed street when the CEP row has none.
''' </summary>
Public Structure TD_LogrCep
    Public NoLogr, Bairro, Cidade, UnidFed As String
End Structure

''' <summary>
''' Copied field by field into the selector by CR_fStartMATRIC.
''' </summary>
Public Structure TD_Matric
    Public Candidato As Integer
    Public Cadastro As CRSelMat80.crEnumTipoCadastro
    Public Pessoa As CRSelMat80.crEnumTipoPessoa
    Public Situacao As CRSelMat80.crEnumUltimaSituacao
    Public PermiteSelecao As Boolean
End Structure

Public Structure TD_Modulo
    Public Nome As String
End Structure

''' <summary>
''' Filled in CR_f77Inicializa from the Database, User ID and Password keys of the connection
''' string. Each field is "" when its key is absent.
''' </summary>
Public Structure TD_RegConexao
    Public FonteDados, UserID, UserPWD As String
End Structure
