-- PrcJud database (MariaDB). Primary keys only; the program keeps the links itself.

-- Tables of this module
CREATE TABLE CPJ_ADVOGADO (Codigo SMALLINT NOT NULL, Nome VARCHAR(70), OAB VARCHAR(20), CodEscritorio SMALLINT, Observacao1 VARCHAR(250), Observacao2 VARCHAR(250), Observacao3 VARCHAR(250), Observacao4 VARCHAR(250), Observacao5 VARCHAR(250), Observacao6 VARCHAR(250), Observacao7 VARCHAR(250), Observacao8 VARCHAR(250), Observacao9 VARCHAR(250), Observacao10 VARCHAR(250), Defende SMALLINT, DINumero VARCHAR(20), DIDtEmissao DATE, DIOrgaoEmissor VARCHAR(20), DIEstado VARCHAR(2), CPFNumeroDigito VARCHAR(14), Nacionalidade VARCHAR(10), EstadoCivil VARCHAR(10), Telefone VARCHAR(20), PRIMARY KEY (Codigo));
CREATE TABLE CPJ_ESCR_ADVOCACIA (CodEscritorio SMALLINT NOT NULL, NomeFantasia VARCHAR(70), RazaoSocial VARCHAR(128), CNPJ VARCHAR(20), OAB VARCHAR(20), Email VARCHAR(70), WebSite VARCHAR(100), TelCelular VARCHAR(70), CodEndereco SMALLINT, PRIMARY KEY (CodEscritorio));
CREATE TABLE CPJ_ENDERECO (Codigo SMALLINT NOT NULL, Logradouro VARCHAR(70), Numero VARCHAR(5), Complemento VARCHAR(20), Bairro VARCHAR(30), Municipio VARCHAR(70), Estado VARCHAR(2), CEP VARCHAR(8), DDD SMALLINT, TelFixos VARCHAR(70), TelCelulares VARCHAR(70), Fax VARCHAR(20), PRIMARY KEY (Codigo));
CREATE TABLE CPJ_JUIZ (Codigo SMALLINT NOT NULL, Nome VARCHAR(70), Observacao1 VARCHAR(250), Observacao2 VARCHAR(250), Observacao3 VARCHAR(250), Observacao4 VARCHAR(250), Observacao5 VARCHAR(250), Observacao6 VARCHAR(250), Observacao7 VARCHAR(250), Observacao8 VARCHAR(250), Observacao9 VARCHAR(250), Observacao10 VARCHAR(250), CodigoVara SMALLINT, PRIMARY KEY (Codigo));
CREATE TABLE CPJ_VARA (CodigoVara INT NOT NULL, Denominacao VARCHAR(70), PRIMARY KEY (CodigoVara));
CREATE TABLE CPJ_MOTIVO_AUDIENCIA (Codigo SMALLINT NOT NULL, Denominacao VARCHAR(70), PRIMARY KEY (Codigo));
CREATE TABLE CPJ_MOTIVO_DEPOSITO (Codigo SMALLINT NOT NULL, Denominacao VARCHAR(70), PRIMARY KEY (Codigo));
CREATE TABLE CPJ_TIPO_FASE (Codigo SMALLINT NOT NULL, Denominacao VARCHAR(70), CodInstancia VARCHAR(10), Observacao1 VARCHAR(250), Observacao2 VARCHAR(250), Observacao3 VARCHAR(250), Observacao4 VARCHAR(250), Observacao5 VARCHAR(250), Observacao6 VARCHAR(250), Observacao7 VARCHAR(250), Observacao8 VARCHAR(250), Observacao9 VARCHAR(250), Observacao10 VARCHAR(250), PRIMARY KEY (Codigo));
CREATE TABLE CPJ_OUTORGANTE (CodOutorgante INT NOT NULL, CodEmpresa VARCHAR(10), NroFilial SMALLINT, NomeExtenso VARCHAR(70), DINumero VARCHAR(10), DIDtEmissao DATE, DIOrgaoEmissor VARCHAR(20), DIEstado VARCHAR(2), CPFNumeroDigito VARCHAR(14), Profissao VARCHAR(70), ProfisNomeConselho VARCHAR(128), ProfisRegiaoConselho VARCHAR(40), ProfisSiglaConselho VARCHAR(10), NroRegProfis VARCHAR(20), DenCargo VARCHAR(128), CodCBO VARCHAR(10), CodCBO2002 VARCHAR(10), PRIMARY KEY (CodOutorgante));
CREATE TABLE CPJ_PREPOSTO (CodPreposto INT NOT NULL, CodPessoa INT, NomeExtenso VARCHAR(70), DINumero VARCHAR(10), DIDtEmissao DATE, DIOrgaoEmissor VARCHAR(20), DIEstado VARCHAR(2), CPFNumeroDigito VARCHAR(14), Nacionalidade VARCHAR(10), EstadoCivil VARCHAR(10), EndRua VARCHAR(70), EndNumero VARCHAR(10), EndComplem VARCHAR(20), EndBairro VARCHAR(30), EndCidade VARCHAR(30), EndEstado VARCHAR(2), EndCEP VARCHAR(8), PRIMARY KEY (CodPreposto));
CREATE TABLE CPJ_PROCESSO (Numero VARCHAR(30) NOT NULL, Reclamacao1 VARCHAR(250), Reclamacao2 VARCHAR(250), Reclamacao3 VARCHAR(250), Reclamacao4 VARCHAR(250), Reclamacao5 VARCHAR(250), Reclamacao6 VARCHAR(250), DataEntrada DATE, DataEncerramento DATE, VaraJunta VARCHAR(70), ValorEstimado DECIMAL(15,2), ValorLiquidado DECIMAL(15,2), ValorINSS DECIMAL(15,2), ValorFGTS DECIMAL(15,2), ValorCustas DECIMAL(15,2), CodAdvRecte SMALLINT, CodAdvDefesa SMALLINT, CodJuiz SMALLINT, CodEmpresa VARCHAR(10), TipoSituacao SMALLINT, TipoProbabilidade SMALLINT, TipoIntegracao SMALLINT, EventoFuturo SMALLINT, TipoCnjTst SMALLINT, ValorEstimPedido DECIMAL(15,2), CodigoVara INT, CodPreposto INT, CodOutorgante INT, CodComarca SMALLINT, CodRegiao SMALLINT, Provisao DECIMAL(15,4), GrauRisco DECIMAL(15,4), Email1 VARCHAR(100), Email2 VARCHAR(100), Email3 VARCHAR(100), Email4 VARCHAR(100), Email5 VARCHAR(100), ValorDepRecursais DECIMAL(15,2), PRIMARY KEY (Numero));
CREATE TABLE CPJ_PROCESSO_RECTE (Processo VARCHAR(30) NOT NULL, Identificacao VARCHAR(8) NOT NULL, NomeReclamante VARCHAR(70), TipoIdentificacao SMALLINT, CodPessoa INT, CodEmpresa VARCHAR(10), NroFilial SMALLINT, CodLotacao VARCHAR(8), Preponderante SMALLINT, CodAgrupamento VARCHAR(10), CodTipoPessoa VARCHAR(10), Matricula INT, Observacao1 VARCHAR(250), Observacao2 VARCHAR(250), Observacao3 VARCHAR(250), Observacao4 VARCHAR(250), Observacao5 VARCHAR(250), Observacao6 VARCHAR(250), CPF VARCHAR(11), RG VARCHAR(10), RazaoSocial VARCHAR(128), CNPJ VARCHAR(14), EndRua VARCHAR(70), EndNumero VARCHAR(10), EndComplem VARCHAR(20), EndBairro VARCHAR(30), EndCidade VARCHAR(30), EndEstado VARCHAR(2), EndCEP VARCHAR(8), PRIMARY KEY (Processo, Identificacao));
CREATE TABLE CPJ_PROCESSO_ADV_RECLAMANTE (Processo VARCHAR(30) NOT NULL, codAdvReclam VARCHAR(10) NOT NULL, Preponderante SMALLINT, PRIMARY KEY (Processo, codAdvReclam));
CREATE TABLE CPJ_PROCESSO_ADV_DEFESA (Processo VARCHAR(30) NOT NULL, codAdvDefesa VARCHAR(10) NOT NULL, Preponderante SMALLINT, PRIMARY KEY (Processo, codAdvDefesa));
CREATE TABLE CPJ_PROCESSO_MOTIVO_RELV (Processo VARCHAR(30) NOT NULL, codMotivoRelv VARCHAR(5) NOT NULL, PRIMARY KEY (Processo, codMotivoRelv));
CREATE TABLE CPJ_PROCESSO_PEDIDO (Processo VARCHAR(30) NOT NULL, codPedido VARCHAR(10) NOT NULL, ValorEstimado DECIMAL(15,2), Status VARCHAR(10), Observacao1 VARCHAR(250), Observacao2 VARCHAR(250), Observacao3 VARCHAR(250), Observacao4 VARCHAR(250), Observacao5 VARCHAR(250), Observacao6 VARCHAR(250), Observacao7 VARCHAR(250), Observacao8 VARCHAR(250), Observacao9 VARCHAR(250), Observacao10 VARCHAR(250), PRIMARY KEY (Processo, codPedido));
CREATE TABLE CPJ_PROCESSO_FASE (Numero VARCHAR(30) NOT NULL, TipoFase SMALLINT NOT NULL, DataFase DATE NOT NULL, Observacao1 VARCHAR(250), Observacao2 VARCHAR(250), Observacao3 VARCHAR(250), Observacao4 VARCHAR(250), Observacao5 VARCHAR(250), Observacao6 VARCHAR(250), PRIMARY KEY (Numero, TipoFase, DataFase));
CREATE TABLE CPJ_FASE_AUDIENCIA (Processo VARCHAR(30) NOT NULL, CodFase SMALLINT NOT NULL, DataFase DATE NOT NULL, DataAudiencia DATE NOT NULL, HoraAudiencia VARCHAR(8), CodMotivo SMALLINT, Observacao1 VARCHAR(250), Observacao2 VARCHAR(250), Observacao3 VARCHAR(250), Observacao4 VARCHAR(250), Observacao5 VARCHAR(250), Observacao6 VARCHAR(250), PRIMARY KEY (Processo, CodFase, DataFase, DataAudiencia));
CREATE TABLE CPJ_FASE_BLOQUEIOBANCO (Processo VARCHAR(30) NOT NULL, CodFase SMALLINT NOT NULL, DataFase DATE NOT NULL, DataBloqueio DATE NOT NULL, CodBanco VARCHAR(8) NOT NULL, NumeroConta VARCHAR(20), ValorBloqueado DECIMAL(15,2), DataDesBloqueio DATE, Pagto SMALLINT, PRIMARY KEY (Processo, CodFase, DataFase, DataBloqueio, CodBanco));
CREATE TABLE CPJ_FASE_BLOQUEIOBENS (Processo VARCHAR(30) NOT NULL, CodFase SMALLINT NOT NULL, DataFase DATE NOT NULL, DataBloqueio DATE NOT NULL, NroBem VARCHAR(20) NOT NULL, NomeBem VARCHAR(70), NotaFiscal VARCHAR(30), ValorReal DECIMAL(15,2), ValorPenhorado DECIMAL(15,2), DataBaixa DATE, PRIMARY KEY (Processo, CodFase, DataFase, DataBloqueio, NroBem));
CREATE TABLE CPJ_FASE_DEPJUDICIAL (Processo VARCHAR(30) NOT NULL, CodFase SMALLINT NOT NULL, DataFase DATE NOT NULL, DataDeposito DATE NOT NULL, Valor DECIMAL(15,2), CodMotivo SMALLINT NOT NULL, Pago SMALLINT, PRIMARY KEY (Processo, CodFase, DataFase, DataDeposito, CodMotivo));
CREATE TABLE CPJ_PROCESSO_PRAZO (CodProcesso VARCHAR(30) NOT NULL, TipoFase SMALLINT NOT NULL, DataFase DATE NOT NULL, CodigoPrazo VARCHAR(10) NOT NULL, DataPublicacao DATE NOT NULL, DataVencimento DATE, DataProtocolo DATE, PRIMARY KEY (CodProcesso, TipoFase, DataFase, CodigoPrazo, DataPublicacao));
CREATE TABLE CPJ_DOCUMENTO (Processo VARCHAR(30) NOT NULL, TipoDocumento SMALLINT, CodFase SMALLINT, DataFase DATE, Seq INT NOT NULL, NomeArquivo VARCHAR(255), Caminho VARCHAR(255), PRIMARY KEY (Processo, Seq));

-- Code lists: one table per list, named by the list's code
CREATE TABLE ESTADO (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
CREATE TABLE ESTCIVIL (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
CREATE TABLE NACIONAL (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
CREATE TABLE INSTFASE (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
CREATE TABLE COMARCA (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
CREATE TABLE REGIAO (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
CREATE TABLE STATUSPD (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
CREATE TABLE PROCPED (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
CREATE TABLE PRAZOSPD (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
CREATE TABLE MOTRELV (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));

-- Tables of the larger program that this module reads
CREATE TABLE EMPRESA (empCodEmpresa VARCHAR(10) NOT NULL, empNomeEmpresa VARCHAR(70), PRIMARY KEY (empCodEmpresa));
CREATE TABLE FILIAL (filCodEmpresa VARCHAR(10) NOT NULL, filNroFilial SMALLINT NOT NULL, filNomeFilial VARCHAR(70), filHabilitado SMALLINT, PRIMARY KEY (filCodEmpresa, filNroFilial));
CREATE TABLE LOTACAO (lotCodEmpresa VARCHAR(10) NOT NULL, lotCodLotacao VARCHAR(8) NOT NULL, lotDenominacao VARCHAR(70), lotTipoLotacao SMALLINT, lotHabilitado SMALLINT, PRIMARY KEY (lotCodEmpresa, lotCodLotacao));
CREATE TABLE CARGO (carCodEmpresa VARCHAR(10) NOT NULL, carCodCargo VARCHAR(10) NOT NULL, carDenominacao VARCHAR(70), PRIMARY KEY (carCodEmpresa, carCodCargo));
CREATE TABLE BANCO_AGENCIA (bcoCodBancoAgencia VARCHAR(8) NOT NULL, bcoNomeBanco VARCHAR(70), bcoNroAgenciaDigito VARCHAR(10), PRIMARY KEY (bcoCodBancoAgencia));
CREATE TABLE PESSOA_PESS (pesCodPessoa INT NOT NULL, pesMatrExterna INT, pesNomeExtenso VARCHAR(70), pesTipoPessoa VARCHAR(10), pesEndRua VARCHAR(70), pesEndNumero VARCHAR(10), pesEndComplem VARCHAR(20), pesEndBairro VARCHAR(30), pesEndCidade VARCHAR(30), pesEndEstado VARCHAR(2), pesEndCEP VARCHAR(8), PRIMARY KEY (pesCodPessoa));
CREATE TABLE PESSOA_FISICA (pfiCodPessoa INT NOT NULL, pfiCPFNumeroDigito VARCHAR(14), pfiDINumero VARCHAR(20), pfiDIDataEmissao DATE, pfiDIOrgaoEmissor VARCHAR(20), pfiDIEstado VARCHAR(2), pfiNacionalidade VARCHAR(10), pfiEstadoCivil VARCHAR(10), PRIMARY KEY (pfiCodPessoa));
CREATE TABLE PESSOA_FUNC (pfuCodPessoa INT NOT NULL, pfuDtInicioContrato DATE, pfuCodLotacao VARCHAR(8), PRIMARY KEY (pfuCodPessoa));
CREATE TABLE PESSOA_FIS_FUNC (pffCodPessoa INT NOT NULL, pffCodCargo VARCHAR(10), pffDtRescisao DATE, PRIMARY KEY (pffCodPessoa));
CREATE TABLE MATRICULA_EXTERNA (mteCodPessoa INT NOT NULL, mteCodEmpresa VARCHAR(10), mteNroFilial SMALLINT, mteUltSituacao VARCHAR(2), mteCodAgrupMatr VARCHAR(10), mteCandidato SMALLINT, PRIMARY KEY (mteCodPessoa));
CREATE TABLE SIS_CTRL_ACESSO (NroEstacao SMALLINT NOT NULL, Controle VARCHAR(14), StatusConexao SMALLINT, PRIMARY KEY (NroEstacao));
CREATE TABLE CST_GST_ADVOCACIA (cadCodAdvocacia VARCHAR(10) NOT NULL, cadNomeExtenso VARCHAR(70), PRIMARY KEY (cadCodAdvocacia));

-- Sign-in grants, restrictions, audit, options, postcodes and working hours of the session
-- Grants per user and resource of a module (CRSegMgr80.RecursoSistema). Privilegio lists the digits of
-- the levels granted: 1 execute/open, 2 update (include/alter/save), 3 delete, 4 read/print.
CREATE TABLE SIS_PRIVILEGIO (CodUsuario VARCHAR(30) NOT NULL, NroModulo SMALLINT NOT NULL, CodRecurso VARCHAR(20) NOT NULL, Privilegio VARCHAR(10) NOT NULL DEFAULT '', PRIMARY KEY (CodUsuario, NroModulo, CodRecurso));
-- Access restriction of a user per company (CRSegMgr80.CRGerenciadorSeguranca): 0 none (Global scope allowed).
CREATE TABLE SIS_RESTRICAO (CodUsuario VARCHAR(30) NOT NULL, CodEmpresa VARCHAR(10) NOT NULL, TipoRestricao SMALLINT NOT NULL DEFAULT 0, PRIMARY KEY (CodUsuario, CodEmpresa));
-- Audit trail (CRAudit80.CRTrilhaAuditoria.CR_Registra).
CREATE TABLE SIS_TRILHA_AUDITORIA (Id INT NOT NULL AUTO_INCREMENT, DataHora DATETIME NOT NULL, CodUsuario VARCHAR(30) NOT NULL DEFAULT '', CodEmpresa VARCHAR(10) NOT NULL DEFAULT '', Estacao VARCHAR(64) NOT NULL DEFAULT '', Texto VARCHAR(255) NOT NULL DEFAULT '', PRIMARY KEY (Id));
-- Module options (CROpcMgr80): edited by CRGerenciadorOpcoes.CR_Exibe, read by CROpcoesModulo.CR_fGetOpcaoModulo.
CREATE TABLE SIS_OPCAO_MODULO (NroModulo SMALLINT NOT NULL, NroOpcao SMALLINT NOT NULL, Descricao VARCHAR(80) NOT NULL DEFAULT '', Valor VARCHAR(255) NOT NULL DEFAULT '', PRIMARY KEY (NroModulo, NroOpcao));
-- Postcodes (CR_f77BuscaLogradouro): a CEP of a whole city has an empty cepLogradouro.
CREATE TABLE CEP_LOGRADOURO (cepCodigo VARCHAR(8) NOT NULL, cepLogradouro VARCHAR(70), cepBairro VARCHAR(30), cepCidade VARCHAR(30), cepUF VARCHAR(2), PRIMARY KEY (cepCodigo));
-- Hours a user may work (oModObj.CR_f77VerificaRestrHorario, with the setting RestricaoHorario=1): one row per
-- window; rhoDiaSemana 1 = Sunday .. 7 = Saturday; times 'hh:mm'. A user with rows is restricted outside them;
-- a user with none is not restricted.
CREATE TABLE SIS_RESTRICAO_HORARIO (rhoCodUsuario VARCHAR(30) NOT NULL, rhoDiaSemana SMALLINT NOT NULL, rhoHoraInicio CHAR(5) NOT NULL, rhoHoraFim CHAR(5) NOT NULL, PRIMARY KEY (rhoCodUsuario, rhoDiaSemana, rhoHoraInicio));
-- Code list of the employment situation (MATRICULA_EXTERNA.mteUltSituacao; oModObj.CR_fGetSitFuncPessoaDescr).
CREATE TABLE SITFUNC (cadCodDetAssunto VARCHAR(10) NOT NULL, cadDenominacao VARCHAR(70), cadPrazo INT, PRIMARY KEY (cadCodDetAssunto));
-- Items of the Customizações menu per module (CR_f77CarregaCustomizacoes): Comando is the command line it runs.
CREATE TABLE SIS_CUSTOMIZACAO (NroModulo SMALLINT NOT NULL, NroItem SMALLINT NOT NULL, Titulo VARCHAR(60) NOT NULL, Comando VARCHAR(255) NOT NULL, PRIMARY KEY (NroModulo, NroItem));
