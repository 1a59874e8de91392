-- PrcJud first-start data: one company with a branch and a unit, a bank and the code lists.
INSERT INTO EMPRESA VALUES ('0001', 'Empresa Exemplo Ltda');
INSERT INTO FILIAL VALUES ('0001', 1, 'Matriz', 0);
INSERT INTO LOTACAO VALUES ('0001', '0001', 'Administração', 0, 0);
INSERT INTO CARGO VALUES ('0001', '001', 'Analista');
INSERT INTO BANCO_AGENCIA VALUES ('0010001', 'Banco do Brasil', '0001-9');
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
