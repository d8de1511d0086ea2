INSERT INTO assinantes (id_assinante, vet1, vet2, vet3, crmv1, crmv2, crmv3, endereco, bairro, cidade, id_cidade, estado, cep, fone, clinica, cpf, cnpj, proprietario, data_assinatura, email, observacoes, senha, aviso, gmail_email, gmail_senha, direitos, data_venc_assinatura)
VALUES (@id_assinante, 'Veterinário Exemplo', '', '', 'CRMV-UF 00000', '', '', 'Rua Exemplo, 1', 'Centro', 'Cidade Exemplo', 0, 'UF', '00.000-000', '(00) 0000-0000', 'Clínica Exemplo', '000.000.000-00', '', 'Proprietário Exemplo', '', 'clinica@exemplo.invalid', '', 'demo', 'Consultas - Vacinas - Banho e Tosa', '', '', 'D', '');
INSERT INTO formularios (Formulario) VALUES ('animais');
INSERT INTO racas (Codigo_Raca, id_assinante, Especie, Raca) VALUES
(1, @id_assinante, 'CANINA', 'SRD'), (2, @id_assinante, 'CANINA', 'POODLE'), (3, @id_assinante, 'CANINA', 'LABRADOR'),
(4, @id_assinante, 'CANINA', 'PASTOR ALEMÃO'), (5, @id_assinante, 'CANINA', 'YORKSHIRE'), (6, @id_assinante, 'FELINA', 'SRD'),
(7, @id_assinante, 'FELINA', 'SIAMÊS'), (8, @id_assinante, 'FELINA', 'PERSA'), (876, @id_assinante, 'OUTRA', 'SEM RAÇA DEFINIDA');
INSERT INTO vacinas (id_assinante, Vacina) VALUES
(@id_assinante, 'V8'), (@id_assinante, 'V10'), (@id_assinante, 'ANTIRRÁBICA'), (@id_assinante, 'GIÁRDIA'),
(@id_assinante, 'GRIPE CANINA'), (@id_assinante, 'V4 FELINA'), (@id_assinante, 'V5 FELINA');
CREATE TABLE cep (codigo_cep int(10) NOT NULL AUTO_INCREMENT, endereco varchar(70) DEFAULT NULL, bairro varchar(40) DEFAULT NULL, cidade varchar(40) DEFAULT NULL, estado varchar(2) DEFAULT NULL, cep varchar(10) DEFAULT NULL, tipo varchar(20) DEFAULT NULL, PRIMARY KEY (codigo_cep), KEY cep (cep)) ENGINE=InnoDB DEFAULT CHARSET=utf8;
INSERT INTO cep (endereco, bairro, cidade, estado, cep, tipo) VALUES
('EXEMPLO', 'CENTRO', 'CIDADE EXEMPLO', 'UF', '00.000-000', 'RUA'), ('DAS FLORES', 'JARDIM PRIMAVERA', 'CIDADE EXEMPLO', 'UF', '00.001-000', 'RUA'),
('BRASIL', 'CENTRO', 'CIDADE EXEMPLO', 'UF', '00.002-000', 'AVENIDA'), ('DOS IPÊS', 'VILA NOVA', 'CIDADE EXEMPLO', 'UF', '00.003-000', 'RUA');
INSERT INTO alimentos (Cod_Alimento, Alimento, MatSeca, NDT, Tipo) VALUES
(1, 'Ração seca cão', '90', '85', 'Ração'), (2, 'Ração light cão', '90', '75', 'Ração'),
(3, 'Ração seca gato', '90', '85', 'Ração'), (4, 'Ração light gato', '90', '75', 'Ração'),
(5, 'Ração úmida', '25', '85', 'Ração'), (6, 'Frango cozido', '35', '90', 'Caseiro'),
(7, 'Arroz cozido', '30', '90', 'Caseiro');
INSERT INTO impressos (id_assinante, nome, rtf) VALUES (@id_assinante, 'Cabeçalho',
'{~rtf1~ansi~deff0{~fonttbl{~f0 Courier New;}}~paperw11906~paperh16838~margl1701~margr1701~margt1417~margb1417~qc~b~fs28 Cl~¨ednica Exemplo~par Veterin~¨e1rio Exemplo~b0~fs16~par CRMV-UF 00000~par Rua Exemplo, 1 Centro Cidade Exemplo-UF 00.000-000 Fone:(00) 0000-0000~par~ql~fs20~par}');
INSERT INTO impressos (id_assinante, nome, rtf) VALUES
(@id_assinante, 'Aviso de Vencimento de Vacinas',
'{~rtf1~ansi~deff0~fs22 ~qc~b AVISO DE VENCIMENTO DE VACINAS~b0~par~par~ql Prezado(a) XNOMECOMPLETO,~par lembramos que as pr~¨f3ximas vacinas de XNOMEANIMAL vencem em:~par XDATADAPROXIMAVACINA1 - XPROXIMAVACINA1~par XDATADAPROXIMAVACINA2 - XPROXIMAVACINA2~par Agende a aplica~¨e7~¨e3o pelo telefone Vdados7.~par~par Vdados8 - Vdados4, XVARIAVEL1.~par}'),
(@id_assinante, 'Recibo',
'{~rtf1~ansi~deff0~fs22 ~qc~b RECIBO~b0~par~par~qj Recebi de XNOMECOMPLETO, CPF XCPF, a import~¨e2ncia de R$ XCREDITO, referente aos servi~¨e7os veterin~¨e1rios prestados ao animal XNOMEANIMAL.~par~par~qr Vdados4, XVARIAVEL1.~par~par~qc ______________________________~par Vdados1 - CRMV Vdados9~par}'),
(@id_assinante, 'Nota Promissória',
'{~rtf1~ansi~deff0~fs22 ~qc~b NOTA PROMISS~¨d3RIA~b0~par~qr Valor: R$ XSALDODEVEDOR~par~qj No vencimento, ____/____/______, pagarei por esta nota promiss~¨f3ria a Vdados22, ou ~¨e0 sua ordem, a quantia de R$ XSALDODEVEDOR.~par~par~ql Emitente: XNOMECOMPLETO - CPF XCPF~par Endere~¨e7o: XENDERECO, XBAIRRO, XCIDADE-XESTADO, CEP XCEP~par~par~qr Vdados4, XVARIAVEL1.~par~par~qc ______________________________~par XNOMECOMPLETO~par}'),
(@id_assinante, 'Aviso de Honorários',
'{~rtf1~ansi~deff0~fs22 ~qc~b AVISO DE HONOR~¨c1RIOS~b0~par~par~qj Sr(a). XNOMECOMPLETO, os honor~¨e1rios referentes ao atendimento de XNOMEANIMAL somam R$ XCREDITO (XFORMAPAG).~par~par~qr Vdados4, XVARIAVEL1.~par~par~qc ______________________________~par Vdados1 - CRMV Vdados9~par}'),
(@id_assinante, 'Carta de Cobrança',
'{~rtf1~ansi~deff0~fs22 ~qr Vdados4, XVARIAVEL1.~par~par~ql XNOMECOMPLETO~par XENDERECO, XBAIRRO~par XCIDADE-XESTADO~par~par~qj Prezado(a) cliente, consta em nossos registros o saldo de R$ XSALDODEVEDOR, desde XDATADIVIDA, referente aos servi~¨e7os prestados a XNOMEANIMAL. Pedimos a gentileza de regulariz~¨e1-lo. Caso j~¨e1 o tenha feito, desconsidere esta carta.~par~par~ql Atenciosamente,~par Vdados8~par}'),
(@id_assinante, 'Cobrança com Nota',
'{~rtf1~ansi~deff0~fs22 ~qc~b AVISO DE COBRAN~¨c7A~b0~par~par~qj Sr(a). XNOMECOMPLETO, consta em aberto o saldo de R$ XSALDODEVEDOR, desde XDATADIVIDA. Segue a nota promiss~¨f3ria desse valor para sua assinatura.~par~par~qc~b NOTA PROMISS~¨d3RIA~b0~par~qj No vencimento, ____/____/______, pagarei a Vdados22, ou ~¨e0 sua ordem, a quantia de R$ XSALDODEVEDOR.~par Emitente: XNOMECOMPLETO - CPF XCPF - XENDERECO, XCIDADE-XESTADO~par~par~qr Vdados4, XVARIAVEL1.~par~par~qc ______________________________~par XNOMECOMPLETO~par}'),
(@id_assinante, 'Cobrança sem Nota',
'{~rtf1~ansi~deff0~fs22 ~qc~b AVISO DE COBRAN~¨c7A~b0~par~par~qj Sr(a). XNOMECOMPLETO, consta em aberto o saldo de R$ XSALDODEVEDOR, desde XDATADIVIDA, referente aos servi~¨e7os prestados a XNOMEANIMAL. Pedimos a gentileza de regulariz~¨e1-lo.~par~par~qr Vdados8 - Vdados4, XVARIAVEL1.~par}'),
(@id_assinante, 'Termo de Responsabilidade',
'{~rtf1~ansi~deff0~fs22 ~qc~b TERMO DE RESPONSABILIDADE~b0~par~par~qj Eu, XNOMECOMPLETO, CPF XCPF, residente em XENDERECO, XBAIRRO, XCIDADE-XESTADO, propriet~¨e1rio(a) do animal XNOMEANIMAL, esp~¨e9cie XESPECIE, ra~¨e7a XRACA, sexo XSEXO, pelagem XPELAGEM, autorizo a cirurgia e a anestesia indicadas pelo(a) m~¨e9dico(a) veterin~¨e1rio(a) Vdados1, CRMV Vdados9, e declaro estar ciente dos seus riscos.~par~par~qr Vdados4, XVARIAVEL1.~par~par~qc ______________________________~par XNOMECOMPLETO~par}'),
(@id_assinante, 'Eutanásia',
'{~rtf1~ansi~deff0~fs22 ~qc~b AUTORIZA~¨c7~¨c3O PARA EUTAN~¨c1SIA~b0~par~par~qj Eu, XNOMECOMPLETO, CPF XCPF, residente em XENDERECO, XBAIRRO, XCIDADE-XESTADO, propriet~¨e1rio(a) do animal XNOMEANIMAL, esp~¨e9cie XESPECIE, ra~¨e7a XRACA, sexo XSEXO, pelagem XPELAGEM, autorizo o(a) m~¨e9dico(a) veterin~¨e1rio(a) Vdados1, CRMV Vdados9, a realizar a sua eutan~¨e1sia.~par~par~qr Vdados4, XVARIAVEL1.~par~par~qc ______________________________~par XNOMECOMPLETO~par}'),
(@id_assinante, 'Endereçamento',
'{~rtf1~ansi~deff0~fs22 ~fs28 XNOMECOMPLETO~par XENDERECO~par XBAIRRO~par XCEP  XCIDADE-XESTADO~par}'),
(@id_assinante, 'Remetente',
'{~rtf1~ansi~deff0~fs22 ~fs28 Remetente:~par Vdados8~par Vdados2~par Vdados3~par Vdados6  Vdados4-Vdados5~par}'),
(@id_assinante, 'Ficha',
'{~rtf1~ansi~deff0~fs22 ~qc~b FICHA~b0~par~par~ql Propriet~¨e1rio: XNOMECOMPLETO - CPF XCPF~par Endere~¨e7o: XENDERECO, XBAIRRO, XCIDADE-XESTADO, CEP XCEP~par Fone: XFONE - E-mail: XEMAIL~par~par Animal: XNOMEANIMAL, esp~¨e9cie XESPECIE, ra~¨e7a XRACA, sexo XSEXO, pelagem XPELAGEM~par Nascimento: XNASCDIA/XNASCMES/XNASCANO - Peso: XPESO kg~par~par Relat~¨f3rio cl~¨ednico:~par XRELATORIOCLINICO~par~par Vacinas:~par XRELATORIODEVACINAS}'),
(@id_assinante, 'Atestado de Saúde',
'{~rtf1~ansi~deff0~fs22 ~qc~b ATESTADO DE SA~¨daDE~b0~par~par~qj Atesto que examinei nesta data o animal XNOMEANIMAL, esp~¨e9cie XESPECIE, ra~¨e7a XRACA, sexo XSEXO, pelagem XPELAGEM, nascido em XNASCDIA/XNASCMES/XNASCANO, de XNOMECOMPLETO, residente em XENDERECO, XCIDADE-XESTADO, e que ele se encontra clinicamente sadio.~par~par~qr Vdados4, XVARIAVEL1.~par~par~qc ______________________________~par Vdados1 - CRMV Vdados9~par}'),
(@id_assinante, 'Atestado Vacinação Antirrábica',
'{~rtf1~ansi~deff0~fs22 ~qc~b ATESTADO DE VACINA~¨c7~¨c3O ANTIRR~¨c1BICA~b0~par~par~qj Atesto que o animal XNOMEANIMAL, esp~¨e9cie XESPECIE, ra~¨e7a XRACA, sexo XSEXO, pelagem XPELAGEM, de XNOMECOMPLETO, residente em XENDERECO, XCIDADE-XESTADO, foi vacinado contra a raiva, conforme as vacinas abaixo.~par~ql XRELATORIODEVACINAS~par~qr Vdados4, XVARIAVEL1.~par~par~qc ______________________________~par Vdados1 - CRMV Vdados9~par}'),
(@id_assinante, 'Carteira de Vacina Descartável',
'{~rtf1~ansi~deff0~fs22 ~qc~b CARTEIRA DE VACINA~¨c7~¨c3O~b0~par~par~ql Animal: XNOMEANIMAL, esp~¨e9cie XESPECIE, ra~¨e7a XRACA, sexo XSEXO, pelagem XPELAGEM~par Nascimento: XNASCDIA/XNASCMES/XNASCANO~par Propriet~¨e1rio: XNOMECOMPLETO - Fone: XFONE~par~par Vacinas aplicadas:~par XRELATORIODEVACINAS~par Pr~¨f3ximas: XDATADAPROXIMAVACINA1 - XPROXIMAVACINA1; XDATADAPROXIMAVACINA2 - XPROXIMAVACINA2~par}');
