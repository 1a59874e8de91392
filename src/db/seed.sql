-- PrcJud first-start data: one company with a branch and a unit, a bank and the code lists.
INSERT INTO EMPRESA (empCodEmpresa, empNomeEmpresa) VALUES ('0001', 'Empresa Exemplo Ltda');
INSERT INTO FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado) VALUES ('0001', 1, 'Matriz', 0);
INSERT INTO LOTACAO (lotCodEmpresa, lotCodLotacao, lotDenominacao, lotTipoLotacao, lotHabilitado) VALUES ('0001', '0001', 'Administração', 0, 0);
INSERT INTO CARGO (carCodEmpresa, carCodCargo, carDenominacao) VALUES ('0001', '001', 'Analista');
INSERT INTO BANCO_AGENCIA (bcoCodBancoAgencia, bcoNomeBanco, bcoNroAgenciaDigito) VALUES ('0010001', 'Banco do Brasil', '0001-9');
INSERT INTO ESTADO (cadCodDetAssunto, cadDenominacao) VALUES ('SP', 'São Paulo'), ('RJ', 'Rio de Janeiro'), ('MG', 'Minas Gerais');
INSERT INTO ESTCIVIL (cadCodDetAssunto, cadDenominacao) VALUES ('1', 'Solteiro'), ('2', 'Casado'), ('3', 'Divorciado');
INSERT INTO NACIONAL (cadCodDetAssunto, cadDenominacao) VALUES ('10', 'Brasileira'), ('20', 'Estrangeira');
INSERT INTO INSTFASE (cadCodDetAssunto, cadDenominacao) VALUES ('1', '1ª Instância'), ('2', '2ª Instância'), ('3', 'TST');
INSERT INTO COMARCA (cadCodDetAssunto, cadDenominacao) VALUES ('1', 'São Paulo'), ('2', 'Campinas');
INSERT INTO REGIAO (cadCodDetAssunto, cadDenominacao) VALUES ('1', '1ª Região'), ('2', '2ª Região'), ('15', '15ª Região');
INSERT INTO STATUSPD (cadCodDetAssunto, cadDenominacao) VALUES ('1', 'Em andamento'), ('2', 'Deferido'), ('3', 'Indeferido');
INSERT INTO PROCPED (cadCodDetAssunto, cadDenominacao) VALUES ('1', 'Horas extras'), ('2', 'Adicional noturno'), ('3', 'Férias');
INSERT INTO PRAZOSPD (cadCodDetAssunto, cadDenominacao, cadPrazo) VALUES ('1', 'Contestação', 15), ('2', 'Recurso ordinário', 8), ('3', 'Embargos', 5);
INSERT INTO MOTRELV (cadCodDetAssunto, cadDenominacao) VALUES ('1', 'Valor elevado'), ('2', 'Repercussão'), ('3', 'Matéria recorrente');

-- Seed: "admin" (level 0) with every grant; "usuario" with some (module 17 = HSIS.NroModulo).
INSERT INTO SIS_PRIVILEGIO (CodUsuario, NroModulo, CodRecurso, Privilegio) VALUES
 ('admin', 17, 'CADASTRO', '1234'), ('admin', 17, 'ADVOG', '1234'), ('admin', 17, 'ESCRIT', '1234'), ('admin', 17, 'ENDER', '1234'),
 ('admin', 17, 'JUIZES', '1234'), ('admin', 17, 'MOTJUD', '1234'), ('admin', 17, 'MOTDEP', '1234'), ('admin', 17, 'TPFASE', '1234'),
 ('admin', 17, 'PROCESSO', '1234'), ('admin', 17, 'RELAT', '1234'), ('admin', 17, 'RESPROC', '1234'), ('admin', 17, 'PROCIMP', '1234'),
 ('admin', 17, 'OCORRJP', '1234'), ('admin', 17, 'BLOQBEN', '1234'), ('admin', 17, 'PROGAUD', '1234'), ('admin', 17, 'RELESP', '1234'),
 ('admin', 17, 'VARAS', '1234'), ('admin', 17, 'PREPOSTOS', '1234'), ('admin', 17, 'OUTORGANTE', '1234'), ('admin', 17, 'PRAZOPROC', '1234'),
 ('admin', 17, 'PROCPREP', '1234'),
 ('usuario', 17, 'CADASTRO', '1'), ('usuario', 17, 'ADVOG', '14'), ('usuario', 17, 'ESCRIT', '14'), ('usuario', 17, 'ENDER', '14'),
 ('usuario', 17, 'JUIZES', '1234'), ('usuario', 17, 'MOTJUD', '14'), ('usuario', 17, 'MOTDEP', ''), ('usuario', 17, 'TPFASE', '14'),
 ('usuario', 17, 'PROCESSO', '124'), ('usuario', 17, 'RELAT', '14'), ('usuario', 17, 'RESPROC', '14'), ('usuario', 17, 'PROCIMP', '14'),
 ('usuario', 17, 'OCORRJP', ''), ('usuario', 17, 'BLOQBEN', ''), ('usuario', 17, 'PROGAUD', '14'), ('usuario', 17, 'RELESP', ''),
 ('usuario', 17, 'VARAS', '14'), ('usuario', 17, 'PREPOSTOS', '124'), ('usuario', 17, 'OUTORGANTE', '14'), ('usuario', 17, 'PRAZOPROC', '124'),
 ('usuario', 17, 'PROCPREP', '');
INSERT INTO SIS_RESTRICAO (CodUsuario, CodEmpresa, TipoRestricao) VALUES ('usuario', '0001', 1);
INSERT INTO SIS_OPCAO_MODULO (NroModulo, NroOpcao, Descricao, Valor) VALUES
 (17, 0, 'Percentual de juros ao mês', '1'), (17, 1, 'Dias de antecedência do aviso de prazos', '5'),
 (17, 2, 'Dias de antecedência do aviso de audiências', '5'), (17, 3, 'E-mail do preposto para aviso de audiências (1)', ''),
 (17, 4, 'E-mail do preposto para aviso de audiências (2)', ''), (17, 5, 'E-mail do preposto para aviso de audiências (3)', ''),
 (17, 6, 'E-mail do preposto para aviso de audiências (4)', ''), (9, 26, 'Oculta o botão de gravação de tela (1 = sim)', '0'),
 (4, 0, 'Aprovação de admissão (1 = sim)', '0');
-- Two employees for the person selector.
INSERT INTO PESSOA_PESS (pesCodPessoa, pesMatrExterna, pesNomeExtenso, pesTipoPessoa, pesEndRua, pesEndNumero, pesEndBairro, pesEndCidade, pesEndEstado, pesEndCEP) VALUES
 (1, 1001, 'Maria da Silva', 'EMP', 'Rua das Flores', '10', 'Centro', 'São Paulo', 'SP', '01001000'),
 (2, 1002, 'João Pereira', 'EMP', 'Av. Brasil', '200', 'Jardim', 'Campinas', 'SP', '13010000');
INSERT INTO PESSOA_FISICA (pfiCodPessoa, pfiCPFNumeroDigito, pfiDINumero, pfiDIDataEmissao, pfiDIOrgaoEmissor, pfiDIEstado, pfiNacionalidade, pfiEstadoCivil) VALUES
 (1, '12345678909', '123456789', '2001-05-10', 'SSP', 'SP', '10', '2'), (2, '98765432100', '987654321', '1999-03-20', 'SSP', 'SP', '10', '1');
INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato, pfuCodLotacao) VALUES (1, '2015-02-01', '0001'), (2, '2018-07-15', '0001');
INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffDtRescisao) VALUES (1, '001', NULL), (2, '001', '2023-01-31');
INSERT INTO MATRICULA_EXTERNA (mteCodPessoa, mteCodEmpresa, mteNroFilial, mteUltSituacao, mteCodAgrupMatr, mteCandidato) VALUES (1, '0001', 1, '1', '01', 0), (2, '0001', 1, '3', '01', 0);
INSERT INTO CEP_LOGRADOURO (cepCodigo, cepLogradouro, cepBairro, cepCidade, cepUF) VALUES
 ('01001000', 'Praça da Sé', 'Sé', 'São Paulo', 'SP'), ('13010000', 'Avenida Brasil', 'Jardim', 'Campinas', 'SP'),
 ('13480000', '', 'Centro', 'Limeira', 'SP');
INSERT INTO SIS_RESTRICAO_HORARIO (rhoCodUsuario, rhoDiaSemana, rhoHoraInicio, rhoHoraFim) VALUES
 ('usuario', 2, '08:00', '18:00'), ('usuario', 3, '08:00', '18:00'), ('usuario', 4, '08:00', '18:00'),
 ('usuario', 5, '08:00', '18:00'), ('usuario', 6, '08:00', '18:00');
INSERT INTO SITFUNC (cadCodDetAssunto, cadDenominacao) VALUES ('1', 'Ativo'), ('2', 'Afastado'), ('3', 'Desligado');
