' Defines and queries the MySQL database that the rest of the program works on. Most tables are
' keyed by a record code plus id_assinante, so one database holds the rows of many subscribers.
' CriarTabelasMySQL builds 37 CREATE TABLE statements and runs them one by one.
' CarregarDadosIniciais then loads a SQL file bound to the current subscriber into tables such as
' racas and vacinas, so those tables must already exist. The other database helpers each open
' their own ClasseOleDb, run one query and close it again, so no connection is shared between
' calls; the last helpers compute body surface area and screen or rewrite user text without
' touching the database.
Imports System.Drawing.Imaging


Partial Public Class ClasseRotinasDiversas

    Private a As String

    ''' <summary>
    ''' Runs all 37 statements on a single connection that stays open for the whole loop. CREATE
    ''' TABLE has no IF NOT EXISTS here, so on a database that already has these tables, MySQL
    ''' rejects each statement and every table is reported as a failure or an exception message.
    ''' </summary>
    Public Sub CriarTabelasMySQL()
        Dim BD As New ClasseOleDb
        BD.Abrir()
        ' The upper bound 36 must match the loop limit below. To add a table, raise both numbers,
        ' or the new statement is either never run or overflows the array.
        Dim sqlString(0 To 36) As String

        ' Unlike the other statements, this one sets no ENGINE or CHARSET, so the table gets the
        ' server's defaults. Its key is Codigo_Acesso alone, and Codigo_Formulario points at the
        ' codes of the formularios table.
        sqlString(0) = "CREATE TABLE acessos (Codigo_Acesso int(8) NOT NULL AUTO_INCREMENT,id_assinante int(4) DEFAULT NULL,Codigo_Formulario int(3) DEFAULT NULL,data_hora datetime DEFAULT NULL,Cod_Usuario int(3) DEFAULT NULL,acao int(1) DEFAULT NULL,CodigoDoRegistro int(8) DEFAULT NULL,PRIMARY KEY (Codigo_Acesso))"

        ' This is the pattern most tables follow: a primary key of (code, id_assinante) groups a
        ' subscriber's rows, while the UNIQUE key on the code alone keeps the auto-increment code
        ' distinct across all subscribers. Dates are kept as varchar(10) text, not as a date type.
        sqlString(1) = ("CREATE TABLE agendadecompromissos (" +
                "Codigo_Compromisso int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Data varchar(10) DEFAULT NULL," +
                "Compromissos text," +
                "PRIMARY KEY (Codigo_Compromisso,id_assinante)," +
                "UNIQUE KEY Codigo_Compromisso (Codigo_Compromisso)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Follows the same composite-key pattern as the agenda table above. Every field except the
        ' two keys may be NULL.
        sqlString(2) = ("CREATE TABLE agendatelefonica (" +
                "Codigo_Nome int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Nome varchar(50) DEFAULT NULL," +
                "Fone varchar(50) DEFAULT NULL," +
                "Endereco varchar(50) DEFAULT NULL," +
                "Bairro varchar(40) DEFAULT NULL," +
                "Cidade varchar(40) DEFAULT NULL," +
                "Estado varchar(2) DEFAULT NULL," +
                "CEP varchar(10) DEFAULT NULL," +
                "Email varchar(60) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Nome,id_assinante)," +
                "UNIQUE KEY Codigo_Nome (Codigo_Nome)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Has no id_assinante, so these rows are shared by every subscriber. Cod_Alimento is not
        ' auto-increment and defaults to 0, so each insert must supply its own code; a second
        ' insert that relies on the default collides with the first on the primary key.
        sqlString(3) = ("CREATE TABLE alimentos (" +
                "Alimento varchar(20) DEFAULT NULL," +
                "MatSeca varchar(16) DEFAULT NULL," +
                "ProtBruta varchar(16) DEFAULT NULL," +
                "ProtDigest varchar(16) DEFAULT NULL," +
                "Fibra varchar(16) DEFAULT NULL," +
                "NDT varchar(16) DEFAULT NULL," +
                "Tipo varchar(10) DEFAULT NULL," +
                "LMax varchar(4) DEFAULT NULL," +
                "PMax varchar(4) DEFAULT NULL," +
                "Cod_Alimento int(12) NOT NULL DEFAULT '0'," +
                "PRIMARY KEY (Cod_Alimento)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' The primary key starts with id_assinante, not with the auto-increment column. InnoDB
        ' requires an AUTO_INCREMENT column to lead some index, and the UNIQUE key on
        ' Codigo_Animal provides that. The birth date is split across NascDia, NascMes and
        ' NascAno, and the KEY on Codigo_Proprietario speeds up fetching a client's animals.
        sqlString(4) = ("CREATE TABLE animais (" +
                "Codigo_Animal int(10) unsigned NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) unsigned NOT NULL DEFAULT '0'," +
                "Codigo_Proprietario int(10) DEFAULT NULL," +
                "Codigo_Raca int(10) DEFAULT '876'," +
                "NomeCompleto varchar(50) DEFAULT NULL," +
                "NomeAnimal varchar(25) DEFAULT NULL," +
                "Sexo varchar(1) DEFAULT NULL," +
                "NascDia varchar(2) DEFAULT NULL," +
                "NascMes varchar(2) DEFAULT NULL," +
                "NascAno varchar(4) DEFAULT NULL," +
                "Especie varchar(10) DEFAULT NULL," +
                "Raca varchar(25) DEFAULT NULL," +
                "Peso varchar(10) DEFAULT NULL," +
                "Pelagem varchar(25) DEFAULT NULL," +
                "Identificacao varchar(15) DEFAULT NULL," +
                "DataAlteracao varchar(10) DEFAULT NULL," +
                "RelatorioClinico text," +
                "DataRetorno varchar(10) DEFAULT NULL," +
                "RetornoPara varchar(75) DEFAULT NULL," +
                "UltimaVacina1 varchar(50) DEFAULT NULL," +
                "ProximaVacina1 varchar(50) DEFAULT NULL," +
                "DataDaUltimaVacina1 varchar(10) DEFAULT NULL," +
                "DataDaProximaVacina1 varchar(10) DEFAULT NULL," +
                "UltimaVacina2 varchar(50) DEFAULT NULL," +
                "ProximaVacina2 varchar(50) DEFAULT NULL," +
                "DataDaUltimaVacina2 varchar(10) DEFAULT NULL," +
                "DataDaProximaVacina2 varchar(10) DEFAULT NULL," +
                "RelatorioDeVacinas text," +
                "RelatorioBanhoTosa text," +
                "RelatorioHospedagem text," +
                "HospedagemEntrada varchar(10) DEFAULT NULL," +
                "HospedagemSaida varchar(10) DEFAULT NULL," +
                "VacinaAplicadaDomicilio varchar(1) DEFAULT NULL," +
                "Obito varchar(1) DEFAULT NULL," +
                "FotoAnimal varchar(50) DEFAULT NULL," +
                "Inativo varchar(1) DEFAULT NULL," +
                "PRIMARY KEY (id_assinante,Codigo_Animal)," +
                "UNIQUE KEY Codigo_Animal (Codigo_Animal)," +
                "KEY AnimaisCodigo_Proprietario (Codigo_Proprietario)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Holds one row per subscriber. Its auto-increment id_assinante is the value that every
        ' other table stores to mark which subscriber owns a row.
        sqlString(5) = ("CREATE TABLE assinantes (" +
                "id_assinante int(4) NOT NULL AUTO_INCREMENT," +
                "vet1 varchar(50) CHARACTER SET utf8 DEFAULT NULL," +
                "vet2 varchar(50) CHARACTER SET utf8 DEFAULT NULL," +
                "vet3 varchar(50) CHARACTER SET utf8 DEFAULT NULL," +
                "crmv1 varchar(13) CHARACTER SET utf8 DEFAULT NULL," +
                "crmv2 varchar(13) CHARACTER SET utf8 DEFAULT NULL," +
                "crmv3 varchar(13) CHARACTER SET utf8 DEFAULT NULL," +
                "endereco varchar(36) CHARACTER SET utf8 DEFAULT NULL," +
                "bairro varchar(15) CHARACTER SET utf8 DEFAULT NULL," +
                "cidade varchar(18) CHARACTER SET utf8 DEFAULT NULL," +
                "id_cidade int(10) unsigned DEFAULT NULL," +
                "estado varchar(2) CHARACTER SET utf8 DEFAULT NULL," +
                "cep varchar(10) CHARACTER SET utf8 DEFAULT NULL," +
                "fone varchar(15) CHARACTER SET utf8 DEFAULT NULL," +
                "clinica varchar(35) CHARACTER SET utf8 DEFAULT NULL," +
                "cpf varchar(14) CHARACTER SET utf8 DEFAULT NULL," +
                "cnpj varchar(14) CHARACTER SET utf8 DEFAULT NULL," +
                "proprietario varchar(50) CHARACTER SET utf8 DEFAULT NULL," +
                "data_assinatura varchar(12) DEFAULT NULL," +
                "email varchar(60) CHARACTER SET utf8 DEFAULT NULL," +
                "observacoes text CHARACTER SET utf8," +
                "senha varchar(8) CHARACTER SET utf8 DEFAULT NULL," +
                "aviso varchar(60) CHARACTER SET utf8 DEFAULT NULL," +
                "gmail_email varchar(60) CHARACTER SET utf8 DEFAULT NULL," +
                "gmail_senha varchar(15) CHARACTER SET utf8 COLLATE utf8_persian_ci DEFAULT NULL," +
                "direitos varchar(1) DEFAULT NULL," +
                "data_venc_assinatura varchar(12) DEFAULT NULL," +
                "PRIMARY KEY (id_assinante)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' The KEY on Data serves lookups by day. Because Data is varchar, any ordering or range
        ' test on it compares text, not calendar dates.
        sqlString(6) = ("CREATE TABLE bthorarios (" +
                "Codigo_Horarios int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Data varchar(10) DEFAULT NULL," +
                "Hora varchar(5) DEFAULT NULL," +
                "Codigo_Tosador int(10) DEFAULT NULL," +
                "Promocao varchar(1) DEFAULT NULL," +
                "Codigo_Animal int(10) DEFAULT NULL," +
                "Procedimento varchar(25) DEFAULT NULL," +
                "Codigo_Proprietario int(10) DEFAULT NULL," +
                "Credito varchar(15) DEFAULT NULL," +
                "Pago varchar(1) DEFAULT NULL," +
                "Transporte varchar(1) DEFAULT NULL," +
                "Status varchar(1) DEFAULT NULL," +
                "Codigo_Procedimento int(10) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Horarios,id_assinante)," +
                "UNIQUE KEY IndiceData (Codigo_Horarios)," +
                "KEY btHorariosData (Data)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Codigo_Lembrete is unsigned here, while the id_assinante beside it is signed. It follows
        ' the same composite-key pattern as the other per-subscriber tables.
        sqlString(7) = ("CREATE TABLE btlembretes (" +
                "Codigo_Lembrete int(10) unsigned NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL DEFAULT '0'," +
                "LEMBRETE text," +
                "Data varchar(10) DEFAULT NULL," +
                "Despesa varchar(15) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Lembrete,id_assinante)," +
                "UNIQUE KEY Codigo_Lembrete (Codigo_Lembrete)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Links a breed code and a procedure code to a price, with a separate index on each code
        ' for lookups. Valor is text, so any arithmetic on it needs a conversion when the value is
        ' read.
        sqlString(8) = ("CREATE TABLE btprecos (" +
                "Codigo_Precos int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Codigo_Raca smallint(5) DEFAULT NULL," +
                "Codigo_Procedimento int(10) DEFAULT NULL," +
                "Valor varchar(15) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Precos,id_assinante)," +
                "UNIQUE KEY Codigo_Precos (Codigo_Precos)," +
                "KEY COD_RACA (Codigo_Raca)," +
                "KEY PROCEDIMENTO (Codigo_Procedimento)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Same composite-key layout as the other per-subscriber tables. Codigo_Procedimento here
        ' is the value that bthorarios, btprecos and clin_horarios store in their
        ' Codigo_Procedimento columns.
        sqlString(9) = ("CREATE TABLE btprocedimentos (" +
                "Codigo_Procedimento int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Procedimento varchar(25) DEFAULT NULL," +
                "Antigo_Codigo_Procedimento int(10) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Procedimento,id_assinante)," +
                "UNIQUE KEY Codigo_Procedimento (Codigo_Procedimento)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Codigo_Proprietario is the client code that animais, bthorarios, clin_horarios,
        ' livrocaixa and relat_vendas store. Categoria defaults to 'B' when an insert leaves it
        ' out, and money amounts such as Credito and SaldoDevedor are kept as text.
        sqlString(10) = ("CREATE TABLE clientes (" +
                "Codigo_Proprietario int(10) NOT NULL AUTO_INCREMENT," +
                "Antigo_Codigo_Proprietario int(10) DEFAULT NULL," +
                "id_assinante int(4) NOT NULL," +
                "NomeCompleto varchar(50) DEFAULT NULL," +
                "Categoria varchar(1) DEFAULT 'B'," +
                "DataAlteracao varchar(10) DEFAULT NULL," +
                "CPF varchar(14) DEFAULT NULL," +
                "Cidade varchar(30) DEFAULT NULL," +
                "Estado varchar(2) DEFAULT NULL," +
                "Endereco varchar(50) DEFAULT NULL," +
                "EndComercial varchar(50) DEFAULT NULL," +
                "Bairro varchar(40) DEFAULT NULL," +
                "CEP varchar(10) DEFAULT NULL," +
                "Fone varchar(50) DEFAULT NULL," +
                "Email varchar(60) DEFAULT NULL," +
                "Veterinario varchar(30) DEFAULT NULL," +
                "Credito varchar(15) DEFAULT NULL," +
                "RelatFinanceiro text," +
                "Devedor varchar(1) DEFAULT NULL," +
                "ClienteBanhoTosa varchar(1) DEFAULT NULL," +
                "DataDivida varchar(10) DEFAULT NULL," +
                "SaldoDevedor varchar(15) DEFAULT NULL," +
                "Lembrete varchar(100) DEFAULT NULL," +
                "Convenio varchar(50) DEFAULT NULL," +
                "FormaPag varchar(30) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Proprietario,id_assinante)," +
                "UNIQUE KEY Codigo_Proprietario (Codigo_Proprietario)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Keeps the vet's name as text in Veterinario rather than as a code. Horario holds at most
        ' five characters.
        sqlString(11) = ("CREATE TABLE clin_horarios (" +
                "Codigo_Horarios int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Data varchar(10) DEFAULT NULL," +
                "Horario varchar(5) DEFAULT NULL," +
                "Veterinario varchar(30) DEFAULT NULL," +
                "Codigo_Animal int(10) DEFAULT NULL," +
                "Procedimento varchar(50) DEFAULT NULL," +
                "Codigo_Procedimento int(10) DEFAULT NULL," +
                "Codigo_Proprietario int(10) DEFAULT NULL," +
                "Valor varchar(15) DEFAULT NULL," +
                "Pago varchar(1) DEFAULT NULL," +
                "Domic varchar(1) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Horarios,id_assinante)," +
                "UNIQUE KEY Codigo_Horarios (Codigo_Horarios)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Has no separate UNIQUE key; its primary key already starts with the auto-increment
        ' column, which satisfies InnoDB. DtParaPgto allows only 8 characters, fewer than the 10
        ' that date columns in other tables allow.
        sqlString(12) = ("CREATE TABLE contaspagar (" +
                "Codigo_ContasPagar int(6) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "DtParaPgto varchar(8) DEFAULT NULL," +
                "ValorCompra varchar(11) DEFAULT NULL," +
                "RelCompra text," +
                "ValorDespesas varchar(11) DEFAULT NULL," +
                "RelDespesas text," +
                "PagoCompra varchar(1) DEFAULT NULL," +
                "PagoDespesas varchar(1) DEFAULT NULL," +
                "Referente text," +
                "PRIMARY KEY (Codigo_ContasPagar,id_assinante)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Same composite-key layout as the other per-subscriber tables; clientes stores the
        ' agreement as text in its own Convenio column, not as this code.
        sqlString(13) = ("CREATE TABLE convenios (" +
                "Codigo_Convenio int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Convenio varchar(30) DEFAULT NULL," +
                "Beneficio varchar(50) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Convenio,id_assinante)," +
                "UNIQUE KEY Codigo_Convenio (Codigo_Convenio)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' id_assinante is nullable and not part of the key, so rows with no subscriber are
        ' allowed. medicamentos keeps both Codigo_EspFarm and the descriptive text ESPFARM.
        sqlString(14) = ("CREATE TABLE espfarm (" +
                "Codigo_EspFarm int(5) NOT NULL AUTO_INCREMENT," +
                "Descritivo varchar(50) DEFAULT NULL," +
                "id_assinante int(3) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_EspFarm)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Same composite-key layout, with the study body stored as text.
        sqlString(15) = ("CREATE TABLE estudos (" +
                "Codigo_Estudo int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Especialidade varchar(15) DEFAULT NULL," +
                "Titulo varchar(20) DEFAULT NULL," +
                "Estudo text," +
                "PRIMARY KEY (Codigo_Estudo,id_assinante)," +
                "UNIQUE KEY Codigo_Estudo (Codigo_Estudo)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Minimo and Maximo are the only double columns in the schema, so reference ranges can be
        ' compared numerically without converting text.
        sqlString(16) = ("CREATE TABLE ex_laboratorio (" +
                "Codigo_exame int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Especie varchar(10) DEFAULT NULL," +
                "Tipo varchar(50) DEFAULT NULL," +
                "Nome varchar(50) DEFAULT NULL," +
                "Minimo double DEFAULT NULL," +
                "Maximo double DEFAULT NULL," +
                "PRIMARY KEY (Codigo_exame,id_assinante)," +
                "UNIQUE KEY Codigo_exame (Codigo_exame)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Has no id_assinante, so form names are global. Codigo_Formulario matches the column of
        ' the same name in acessos.
        sqlString(17) = ("CREATE TABLE formularios (" +
                "Codigo_Formulario int(3) NOT NULL AUTO_INCREMENT," +
                "Formulario varchar(25) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Formulario)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Same composite-key layout as clientes, including an Antigo_ code column.
        ' Codigo_Fornecedor is the value petshop stores.
        sqlString(18) = ("CREATE TABLE fornecedores (" +
                "Codigo_Fornecedor int(10) NOT NULL AUTO_INCREMENT," +
                "Antigo_Codigo_Fornecedor int(10) DEFAULT NULL," +
                "id_assinante int(4) NOT NULL," +
                "Fornecedor varchar(50) DEFAULT NULL," +
                "Endereco varchar(50) DEFAULT NULL," +
                "Bairro varchar(50) DEFAULT NULL," +
                "CEP varchar(10) DEFAULT NULL," +
                "Cidade varchar(50) DEFAULT NULL," +
                "Telefone varchar(50) DEFAULT NULL," +
                "Email varchar(50) DEFAULT NULL," +
                "Observacoes text," +
                "PRIMARY KEY (Codigo_Fornecedor,id_assinante)," +
                "UNIQUE KEY Codigo_Fornecedor (Codigo_Fornecedor)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' The key column is named Código with an accent. Every query that uses it must spell it
        ' exactly that way, and the text must reach the server in an encoding that preserves the
        ' character.
        sqlString(19) = ("CREATE TABLE honorarios (" +
                "Código int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Categoria smallint(5) DEFAULT NULL," +
                "Procedimento varchar(50) DEFAULT NULL," +
                "Valor varchar(10) DEFAULT NULL," +
                "PRIMARY KEY (Código,id_assinante)," +
                "UNIQUE KEY Código (Código)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Stores one document per row in the rtf text column, keyed by id_impresso and subscriber.
        sqlString(20) = ("CREATE TABLE impressos (" +
                "id_impresso int(5) unsigned NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) unsigned NOT NULL," +
                "nome varchar(50) CHARACTER SET utf8 DEFAULT NULL," +
                "rtf text," +
                "PRIMARY KEY (id_impresso,id_assinante)," +
                "UNIQUE KEY id_impresso (id_impresso)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Link allows 150 characters, more than most other varchar columns here.
        sqlString(21) = ("CREATE TABLE linksinternet (" +
                "Codigo_Link int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Titulo varchar(50) DEFAULT NULL," +
                "Link varchar(150) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Link,id_assinante)," +
                "UNIQUE KEY Codigo_Link (Codigo_Link)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Entrada, Saida and Haver are text, not numbers, so any sum over them has to convert each
        ' value first. The table also copies the client name and city next to Codigo_Proprietario.
        sqlString(22) = ("CREATE TABLE livrocaixa (" +
                "Codigo_Referente int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Codigo_Proprietario int(10) DEFAULT NULL," +
                "Data varchar(10) DEFAULT NULL," +
                "Cliente varchar(50) DEFAULT NULL," +
                "Cidade varchar(40) DEFAULT NULL," +
                "Referente varchar(50) DEFAULT NULL," +
                "Veterinario varchar(25) DEFAULT NULL," +
                "Entrada varchar(12) DEFAULT NULL," +
                "Saida varchar(12) DEFAULT NULL," +
                "Haver varchar(12) DEFAULT NULL," +
                "FormaDePgto varchar(30) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Referente,id_assinante)," +
                "UNIQUE KEY Codigo_Referente (Codigo_Referente)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Column names are in upper case, unlike the other tables. Codigo_EspFarm is int(2) here
        ' but int(5) in espfarm; the number in parentheses is only a display width, so both hold
        ' the same range.
        sqlString(23) = ("CREATE TABLE medicamentos (" +
                "Codigo_Medicamento int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "ESPFARM varchar(50) DEFAULT NULL," +
                "NOME varchar(100) DEFAULT NULL," +
                "PRINCATIVO varchar(100) DEFAULT NULL," +
                "DOSEVALOR varchar(7) DEFAULT NULL," +
                "DOSEEM varchar(15) DEFAULT NULL," +
                "APRESENTAC varchar(50) DEFAULT NULL," +
                "UNIDADE_CONTEM varchar(7) DEFAULT NULL," +
                "UNIDADE_EM varchar(15) DEFAULT NULL," +
                "ADMINISTRAR_CADA varchar(5) DEFAULT NULL," +
                "MEDIDA_TEMPO varchar(15) DEFAULT NULL," +
                "PERIODO varchar(100) DEFAULT NULL," +
                "DOSEPRINC varchar(50) DEFAULT NULL," +
                "DOSEAPRES varchar(200) DEFAULT NULL," +
                "USO varchar(35) DEFAULT NULL," +
                "INDICACAO varchar(150) DEFAULT NULL," +
                "OBSERVACAO varchar(150) DEFAULT NULL," +
                "LABORATORI varchar(35) DEFAULT NULL," +
                "LINHA varchar(15) DEFAULT NULL," +
                "Codigo_EspFarm int(2) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Medicamento,id_assinante)," +
                "UNIQUE KEY Codigo_Medicamento (Codigo_Medicamento)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' The KEY on Codigo_Fornecedor supports listing a supplier's items. The supplier name is
        ' also kept as text in Fornecedor.
        sqlString(24) = ("CREATE TABLE petshop (" +
                "Codigo_Item int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Produto varchar(30) DEFAULT NULL," +
                "CodigoDeBarra varchar(20) DEFAULT NULL," +
                "Data varchar(8) DEFAULT NULL," +
                "Preco_Compra varchar(11) DEFAULT NULL," +
                "Codigo_Fornecedor int(10) DEFAULT NULL," +
                "Preco_Venda varchar(11) DEFAULT NULL," +
                "Estoque varchar(11) DEFAULT NULL," +
                "Lucro varchar(10) DEFAULT NULL," +
                "Calculo varchar(6) DEFAULT NULL," +
                "Fornecedor varchar(50) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Item,id_assinante)," +
                "UNIQUE KEY Codigo_Item (Codigo_Item)," +
                "KEY PetShopCodigo_Fornecedor (Codigo_Fornecedor)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' The primary key and the extra KEY both cover Codigo_Raca alone. id_assinante is
        ' nullable, so breed rows can exist without a subscriber.
        sqlString(25) = ("CREATE TABLE racas (" +
                "Codigo_Raca int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) DEFAULT NULL," +
                "Especie varchar(15) DEFAULT NULL," +
                "Raca varchar(50) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Raca)," +
                "KEY RacasCodigo_Raca (Codigo_Raca)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Same composite-key layout, with the prescription body stored as text.
        sqlString(26) = ("CREATE TABLE receitas (" +
                "Codigo_Receita int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Nome varchar(50) DEFAULT NULL," +
                "Receita text," +
                "PRIMARY KEY (Codigo_Receita,id_assinante)," +
                "UNIQUE KEY Codigo_Receita (Codigo_Receita)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Records which medicine was prescribed to which animal on which date. The key is the code
        ' alone, and id_assinante may be NULL.
        sqlString(27) = ("CREATE TABLE relat_receitas (" +
                "Codigo_Relat_Rec int(10) NOT NULL AUTO_INCREMENT," +
                "Codigo_Medicamento int(10) DEFAULT NULL," +
                "Codigo_Animal int(10) DEFAULT NULL," +
                "id_assinante int(4) DEFAULT NULL," +
                "Data varchar(10) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Relat_Rec)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Records sold units per client and item. As in relat_receitas, the key is the code alone
        ' and id_assinante may be NULL.
        sqlString(28) = ("CREATE TABLE relat_vendas (" +
                "Codigo_Relat_Venda int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) DEFAULT NULL," +
                "Codigo_Proprietario int(10) DEFAULT NULL," +
                "Codigo_Item int(10) DEFAULT NULL," +
                "Unidades int(4) DEFAULT NULL," +
                "Data varchar(10) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Relat_Venda)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Codigo_Tosador is the value that bthorarios stores in its column of the same name.
        sqlString(29) = ("CREATE TABLE tosadores (" +
                "Codigo_Tosador int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Tosador varchar(30) DEFAULT NULL," +
                "PRIMARY KEY (Codigo_Tosador,id_assinante)," +
                "UNIQUE KEY Codigo_Tosador (Codigo_Tosador)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' NivelAcesso is a single character. Cod_Usuario matches the column of the same name in
        ' acessos.
        sqlString(30) = ("CREATE TABLE usuarios (" +
                "Cod_Usuario int(10) NOT NULL AUTO_INCREMENT," +
                "id_assinante int(4) NOT NULL," +
                "Usuario varchar(50) DEFAULT NULL," +
                "NivelAcesso varchar(1) DEFAULT NULL," +
                "Profissao varchar(25) DEFAULT NULL," +
                "Senha varchar(6) DEFAULT NULL," +
                "PRIMARY KEY (Cod_Usuario,id_assinante)," +
                "UNIQUE KEY Cod_Usuario (Cod_Usuario)" +
                ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' id_assinante is int(3) here and int(4) elsewhere; this affects only display width in
        ' MySQL, not the range of values.
        sqlString(31) = ("CREATE TABLE vacinas (" +
                   "Codigo_Vacina int(5) NOT NULL AUTO_INCREMENT," +
                   "id_assinante int(3) NOT NULL," +
                   "Vacina varchar(50) CHARACTER SET utf8 DEFAULT NULL," +
                   "PRIMARY KEY (Codigo_Vacina,id_assinante)," +
                   "UNIQUE KEY Codigo_Vacina (Codigo_Vacina)" +
                   ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Unlike most tables, the key is the code alone and id_assinante is a nullable int(10).
        sqlString(32) = ("CREATE TABLE vacinasaplicadas (" +
                     "Codigo_VacinaAplicada int(10) unsigned NOT NULL AUTO_INCREMENT," +
                     "id_assinante int(10) DEFAULT NULL," +
                     "Codigo_Animal int(10) DEFAULT NULL," +
                     "VacinaAplicada varchar(50) CHARACTER SET utf8 DEFAULT NULL," +
                     "Data varchar(10) CHARACTER SET utf8 DEFAULT NULL," +
                     "PRIMARY KEY (Codigo_VacinaAplicada)" +
                     ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Same composite-key layout as tosadores.
        sqlString(33) = ("CREATE TABLE vendedores (" +
                       "Codigo_Vendedor int(10) NOT NULL AUTO_INCREMENT," +
                       "id_assinante int(4) NOT NULL," +
                       "Vendedor varchar(25) DEFAULT NULL," +
                       "PRIMARY KEY (Codigo_Vendedor,id_assinante)," +
                       "UNIQUE KEY Codigo_Vendedor (Codigo_Vendedor)" +
                       ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' id_assinante sits last in the column list but still forms part of the primary key.
        sqlString(34) = ("CREATE TABLE castracoes (" +
                       "Codigo_Castracao int(10) NOT NULL AUTO_INCREMENT," +
                       "Codigo_Animal int(10) DEFAULT NULL," +
                       "DataCastracao varchar(10) DEFAULT NULL," +
                       "DataPrevista varchar(10) DEFAULT NULL," +
                       "DataCadastro varchar(10) DEFAULT NULL," +
                       "Obs varchar(255) DEFAULT NULL," +
                       "id_assinante int(4) NOT NULL," +
                       "PRIMARY KEY (Codigo_Castracao,id_assinante)," +
                       "UNIQUE KEY Codigo_Castracao (Codigo_Castracao)" +
                       ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Atendimento holds a short text of at most 80 characters per visit.
        sqlString(35) = ("CREATE TABLE atendimentos (" +
                       "Codigo_Atendimento int(10) NOT NULL AUTO_INCREMENT," +
                       "id_assinante int(4) NOT NULL," +
                       "Codigo_Animal int(10) DEFAULT NULL," +
                       "Data varchar(10) DEFAULT NULL," +
                       "Atendimento varchar(80) DEFAULT NULL," +
                       "PRIMARY KEY (Codigo_Atendimento,id_assinante)," +
                       "UNIQUE KEY Codigo_Atendimento (Codigo_Atendimento)" +
                       ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Codigo_Animal is NOT NULL here, so a stay cannot be inserted without an animal; Entrada
        ' and Saida are varchar dates.
        sqlString(36) = ("CREATE TABLE hotel (" +
                       "Codigo_Hotel int(10) NOT NULL AUTO_INCREMENT," +
                       "Codigo_Animal int(10) NOT NULL," +
                       "id_assinante int(4) NOT NULL," +
                       "Entrada varchar(10) DEFAULT NULL," +
                       "Saida varchar(10) DEFAULT NULL," +
                       "Valor varchar(10) DEFAULT NULL," +
                       "Pago varchar(1) DEFAULT NULL," +
                       "PRIMARY KEY (Codigo_Hotel,id_assinante)," +
                       "UNIQUE KEY Codigo_Hotel (Codigo_Hotel)" +
                       ") ENGINE=InnoDB DEFAULT CHARSET=utf8;")

        ' Every index, 0 to 36, is executed. The number shown in each message is this array index,
        ' not a table name.
        For i As Integer = 0 To 36
            ' The Try sits inside the loop, so an exception on one statement is shown and the loop
            ' moves on to the next index instead of stopping the run.
            Try
                BD.ComandoSQL = sqlString(i)
                BD.CriaComandoSQL()
                ' Failure arrives by two paths: a False return from ExecutaSQL, or an exception
                ' caught below. Each path shows its own message.
                If BD.ExecutaSQL = False Then
                    MsgBox("Falha ao criar tabela " + i.ToString)
                Else
                    ' A dialog appears for every statement, success or failure, so a full run
                    ' shows 37 boxes.
                    MsgBox("Criada a tabela " + i.ToString)
                End If
            Catch ex As Exception
                ' Only the exception text is shown, without the array index, so the message does
                ' not say which table failed.
                MsgBox(ex.Message)
            End Try
        Next
        ' Closes the connection opened at the start, once all 37 statements have been tried.
        BD.Fechar()

    End Sub

    ''' <summary>
    ''' Grava num banco recém-criado os dados iniciais (Arquivos\SQL\DadosIniciais.sql): o assinante,
    ''' raças, vacinas, formulários, alimentos, os impressos e a tabela cep com alguns endereços.
    ''' @id_assinante no arquivo recebe o assinante desta instalação.
    ''' </summary>
    Public Sub CarregarDadosIniciais()
        Dim BD As New ClasseOleDb
        BD.Abrir()
        ' The path is built from the application's own folder. The file's whole text becomes one
        ' command, so every statement it holds goes to the server in a single call.
        BD.ComandoSQL = IO.File.ReadAllText(My.Application.Info.DirectoryPath & "\Arquivos\SQL\DadosIniciais.sql")
        BD.CriaComandoSQL()
        ' One parameter is bound from Id_do_Assinante, so the rows written belong to the
        ' subscriber this installation runs as.
        BD.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' A failure is only reported in a message; the method returns normally either way and
        ' closes the connection.
        If BD.ExecutaSQL = False Then
            MsgBox("Falha ao gravar os dados iniciais")
        End If
        BD.Fechar()
    End Sub

    ''' <summary>
    ''' Se EDemo for true então limita número de registros para o demo Ralsanex
    ''' </summary>
    Public Function PodeCadastrar(pasta As String) As Boolean
        ' Starts as True, so outside demo mode the method always allows the insert and skips the
        ' count.
        Dim Resposta As Boolean = True
        ' The initial 10 is never compared: in demo mode the Select below always replaces it, and
        ' outside demo mode no count is made.
        Dim Maximo_Registro As Integer = 10
        Dim BD As ClasseOleDb
        Dim Numero_Registros As Integer
        If EDemo() = True Then
            ' Matching is on the lower-cased name, so "Clientes" and "clientes" both get 50. Any
            ' table not listed, such as "vacinas", gets 20.
            Select Case pasta.ToLower
                Case "clientes"
                    Maximo_Registro = 50
                Case "animais"
                    Maximo_Registro = 100
                Case "fornecedores"
                    Maximo_Registro = 3
                Case "petshop"
                    Maximo_Registro = 30
                Case "bthorarios"
                    Maximo_Registro = 100
                Case Else
                    Maximo_Registro = 20
            End Select
            BD = New ClasseOleDb
            BD.Abrir()
            ' Reset before the query so that if counting throws, the count stays 0 and the check
            ' below lets the insert through.
            Numero_Registros = 0
            Try
                ' pasta is used directly as the table name, so it must name a table that has an
                ' id_assinante column; otherwise the query fails, the Catch swallows the error and
                ' the count stays 0.
                Dim sql As String = "SELECT * FROM " + pasta.ToLower + " WHERE id_assinante = " + CStr(ModuleVG.Id_do_Assinante)
                Numero_Registros = BD.NumeroDeRegistros(sql)
            Catch ex As Exception

            End Try
            ' The limit itself counts as full. With 100 animals, 100 >= 100 gives False; with 99
            ' it gives True, and the record about to be saved becomes the hundredth.
            If Numero_Registros >= Maximo_Registro Then
                Resposta = False
            End If
            BD.Fechar()
        End If
        ' The notice appears only on refusal, so a caller does not need to show its own message.
        If Not Resposta Then MsgBox("Atingido número máximo de registros permitidos", MsgBoxStyle.Information, "Ralsanex Demonstrativo")
        Return Resposta
    End Function

    ''' <summary>
    ''' Retorna total de registros de um assinante de uma tabela
    ''' </summary>
    Public Function TotalDeRegistroAssinante(tabela As String, id As Integer) As Integer
        ' Selects only id_assinante and counts the rows that reach the DataTable. Each matching
        ' row is transferred to the client just to be counted.
        Dim sql As String = "SELECT id_assinante FROM " + tabela + " WHERE id_assinante = " + id.ToString
        Dim dta As New DataTable
        Dim BD As ClasseOleDb
        Dim TotalDeLinhas As Integer = 0
        BD = New ClasseOleDb
        BD.Abrir()
        Try
            dta = BD.RetornaTable(sql)
            TotalDeLinhas = dta.Rows.Count
        Catch ex As Exception
            ' Shows the full exception text, including the stack trace, and lets the method return
            ' 0. A caller therefore cannot tell an empty table from a failed query.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Total de Registros")
        End Try
        ' Runs after both the normal path and the Catch, so the connection is closed either way.
        BD.Fechar()
        Return TotalDeLinhas
    End Function

    ''' <summary>
    ''' Returns the highest value of column Nome_Id in table Pasta, as a string. Both names go
    ''' straight into the SQL, so they must be valid identifiers.
    ''' </summary>
    Public Function RetornaUltimoId(Pasta As String, Nome_Id As String) As String
        Dim BD As New ClasseOleDb
        BD.Abrir()
        Dim sql As String = "SELECT MAX(" +
                Nome_Id + ") FROM " + Pasta
        Dim resposta As String
        ' There is no Catch, so a failing query still closes the connection in Finally but then
        ' passes the exception up to the caller.
        Try
            BD.AtivaRdrRegistro(sql)
            BD.rdrRegistro.Read()
            ' MAX over an empty table yields NULL, and DBNull.ToString gives an empty string,
            ' which the check below turns into "0". If the highest code is 57, the result is "57".
            resposta = BD.rdrRegistro(0).ToString
        Finally
            BD.Fechar()
        End Try
        If resposta.Length = 0 Then
            resposta = "0"
        End If
        Return resposta
    End Function
    ''' <summary>
    ''' Só irá retornar o primeiro resultado da Querye
    ''' </summary>
    Public Function RetornaConteudoCampo(sql As String) As String
        ' Starts empty, so any failure after the query runs returns an empty string rather than an
        ' exception.
        Dim Texto As String = ""
        Dim BD As New ClasseOleDb
        BD.Abrir()
        ' The query runs before the Try, so a bad SQL statement raises an exception to the caller;
        ' only reading the value is guarded.
        BD.AtivaRdrRegistro(sql)
        Try
            ' Only the first row is read, and its first column is taken; any other rows or columns
            ' are ignored.
            BD.rdrRegistro.Read()
            ' If there is no row, or the value cannot become a String, the exception is swallowed
            ' and Texto stays empty.
            Texto = BD.rdrRegistro(0)
        Catch ex As Exception

        End Try
        BD.Fechar()
        Return Texto
    End Function

    ''' <summary>
    ''' No return type is declared, so the Double result comes back as Object, and callers convert
    ''' it. The result is indice × (weight in grams)^0.6666 × 0.0001. The 0.0001 factor turns square
    ''' centimetres into square metres.
    ''' </summary>
    Public Function SuperficeCorporea(especie As String, peso As Double)
        Dim ind As Double = 0
        Dim indice As Double = 0
        Dim PesoGramas As Double = peso * 1000
        ' The match is exact and case-sensitive. Any other value, including "canina" in lower
        ' case, leaves indice at 0, so the method returns 0.
        Select Case especie
            Case "CANINA"
                indice = 10.1
            Case "FELINA"
                indice = 10
        End Select
        ' For a 10 kg dog: 10000 g ^ 0.6666 ≈ 463.9, × 10.1 ≈ 4685, × 0.0001 ≈ 0.47. A weight of 0
        ' also yields 0.
        ind = (indice * (PesoGramas ^ 0.6666)) * 0.0001
        Return ind
    End Function
    ''' <summary>
    ''' Adequa uma sting para uso no banco de dados. Retira caracteres indesejáveis.
    ''' </summary>
    Public Function SanitizaCampo(texto As String) As String
        ' The single quote must be doubled first. If double quotes were replaced first, the two
        ' quotes they become would be doubled again, giving four. For example, it's becomes it''s
        ' and O"Brien becomes O''Brien.
        texto = Replace(texto, "'", "''")
        texto = Replace(texto, """", "''")
        ' Semicolons become commas and backslashes become pipes, so the stored text differs from
        ' what the user typed wherever these characters occur.
        texto = Replace(texto, ";", ",")
        texto = Replace(texto, "\", "|")
        Return texto
    End Function

    Public Function String_Ok(X_input As String) As Boolean

        Dim Valor_ok As Boolean
        Dim X_ind As Integer

        ' The SQL words each carry a trailing space, so "select" at the very end of the text or
        ' followed by a line break does not match. Any text that merely contains "drop ", such as
        ' "drop the file", does match.
        Dim Pesquisa_1Ch() As String = {"select ", "insert ", "update ", "delete ", "drop ", "'", ";", """", "{"}

        Valor_ok = True

        ' The loop does not stop at the first match. Text that holds both a quote and a semicolon
        ' shows the warning twice, and the result is still False.
        For X_ind = LBound(Pesquisa_1Ch) To UBound(Pesquisa_1Ch)
            ' vbTextCompare makes the search case-insensitive, so "SELECT " and "Select " both
            ' match. InStr returns the position of the match, and any position above 0 counts as
            ' True.
            If InStr(1, X_input, Pesquisa_1Ch(X_ind), vbTextCompare) Then
                Valor_ok = False
                MsgBox("Não utilize no texto: " + vbNewLine + "select, insert, update, delete, drop, aspas simples ou duplas, ponto e vírgula e chaves.",
                       MsgBoxStyle.Information, "Palavras ou caracteres não aceitos")
            End If
        Next X_ind


        Return Valor_ok
    End Function


End Class
