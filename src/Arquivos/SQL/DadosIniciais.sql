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
