-- Reference data the program needs to run at all: one school, its years, the profiles the code names
-- and one administrator. Staff, salaries and absences are made through the screens.
USE Pessoal;
INSERT IGNORE INTO Escola (PK_Escola, NomeEscola, NomeEscolaImpressao, LocalidadeImpressao) VALUES (1, 'Escola', 'Escola', '');
-- The school's SMTP server is the local stand-in start.sh serves (setting SmtpPorta of src/App.config).
INSERT IGNORE INTO Config (Pk_Config, Smtp, PortaSMTP, AutenticacaoMail) VALUES (1, '127.0.0.1', '2525', 0);
INSERT IGNORE INTO VencimentosAnosCivis (AnoCivil, AnoActivo, AnoLectivo, AnoLectivoActivo) VALUES
  (2025, 0, '2025/2026', 0), (2026, 1, '2026/2027', 1);
-- Regional directorates: 6 and 7 are the islands the program tells apart (Variaveis.CarregaDadosEscola).
INSERT IGNORE INTO Dre (Pk_Dre, Dre) VALUES (1, 'Norte'), (2, 'Centro'), (3, 'Lisboa e Vale do Tejo'),
  (4, 'Alentejo'), (5, 'Algarve'), (6, 'Açores'), (7, 'Madeira');
-- The kinds of management body and administrative services the school picks in Diversos » Escola: the post of the body's head is
-- printed as the signer's "Cargo" (PE085, PE086, PE013, PE015), its feminine in brackets or after a slash (Utils.GetNomeOrgaoGestaoMas_Fem).
INSERT IGNORE INTO Orgao (Pk_Orgao, Nome_Orgao) VALUES (1, 'Diretor(a)'), (2, 'Presidente da Comissão Administrativa Provisória'),
  (3, 'Presidente do Conselho Executivo'), (4, 'Presidente do Conselho Administrativo'), (5, 'Diretor Pedagógico/Diretora Pedagógica');
INSERT IGNORE INTO Sae (Pk_Sae, Nome_Sae) VALUES (1, 'Chefe dos Serviços de Administração Escolar'), (2, 'Coordenador(a) Técnico(a)');

USE Utilizadores;
INSERT IGNORE INTO Aplicacao (PK_Aplicacao, Nome) VALUES (1, 'GESTPESSOALACORES');
INSERT IGNORE INTO PerfilDaAplicacao (Nome, FK_Aplicacao) VALUES ('Supervisor', 1), ('Administrativo', 1),
  ('Vencimentos Global', 1), ('Executivo', 1), ('Docente', 1), ('Não Docente', 1), ('Consulta', 1);
-- The administrator signs in as admin@escola.example with the password "admin" (change it in the program).
INSERT IGNORE INTO Utilizador (PK_Utilizador, Login, Email, PasswordSalt, PasswordHash) VALUES
  (1, 'admin@escola.example', 'admin@escola.example', 'f3a91c07', SHA2(CONCAT('f3a91c07', 'admin'), 256));
INSERT IGNORE INTO UtilizadorNoPerfil (FK_Utilizador, FK_PerfilDaAplicacao)
  SELECT 1, PK_PerfilDaAplicacao FROM PerfilDaAplicacao WHERE FK_Aplicacao = 1 AND Nome = 'Supervisor';
INSERT INTO NomesUtilizadores (FK_Utilizador, Nome)
  SELECT 1, 'Administrador' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM NomesUtilizadores WHERE FK_Utilizador = 1);
