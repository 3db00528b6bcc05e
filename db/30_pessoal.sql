-- The staff record (PessoalService): the one-to-one parts are columns of Pessoal, named as the DTO
-- properties; each list is a table of rows keyed to the record by IDFuncionario.
USE Pessoal;

ALTER TABLE `Pessoal`
  ADD COLUMN IF NOT EXISTS `Numproc` INT NULL,
  ADD COLUMN IF NOT EXISTS `NumArquivo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Numero_Mecanografico` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Nome` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Sexo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Docente` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `DataNascimento` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Id_EstadoCivil` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_TipoIdentificacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `NumeroIdentificacao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Data_Emi` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_Val` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `ValidadeTipoIdentNaoAplica` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `FK_ArquivoIdentificacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Nacionalidade` INT NULL,
  ADD COLUMN IF NOT EXISTS `Distrito` INT NULL,
  ADD COLUMN IF NOT EXISTS `Concelho` INT NULL,
  ADD COLUMN IF NOT EXISTS `Freguesia` INT NULL,
  ADD COLUMN IF NOT EXISTS `Morada` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Id_CodPostal` INT NULL,
  ADD COLUMN IF NOT EXISTS `Telef` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Telemovel` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Email` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FK_TabelaUtilizadores` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_FuncionarioResponsavel` INT NULL,
  ADD COLUMN IF NOT EXISTS `Observacoes` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `ExportarParaMunicipio` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `NumeroFuncionarioMunicipio` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_CentroCustosPOC` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_TelemovelInstitucional` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_EmailInstitucional` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_NumUtenteSistemaSaude` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_ExportaDadosSIGA` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_ExportarParaIGEFE` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_FKFuncResponsavelVencimento` INT NULL,
  ADD COLUMN IF NOT EXISTS `_Filiacao1` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_Filiacao2` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `NumContribuinte` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `NIB` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `IBAN` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Codigo_SWIFT` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `NumeroSS_DescontaCGA` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `TipoRendimento_IRS` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `TaxaIRS` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Isento_IRS` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `TitularesIRS` INT NULL,
  ADD COLUMN IF NOT EXISTS `TotalDependentes` INT NULL,
  ADD COLUMN IF NOT EXISTS `DependentesDeficientes` INT NULL,
  ADD COLUMN IF NOT EXISTS `DeclaranteDeficiente` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `DescontoEntidade_CGA` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `DescontoEntidade_SS` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `AbonadoPorEstaEscola` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_BICSWIFTMultiMoeda` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_ConjugueDeficiente` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_GrauIncapacidade` INT NULL,
  ADD COLUMN IF NOT EXISTS `_IBANMultiMoeda` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_IRSAdicionalParcAbater` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_IRSArt12A` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_IRSReducaoJovem` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_IRSReducaoJovemValor` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_IRSReduzTaxaCreditoHabit` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_NIFMultiMoeda` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_RecebeSubFeriasEmMultiMoeda` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_RecebeSubNatalEmMultiMoeda` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_SFNDuodecimos` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_TabelaOrigemIRS` INT NULL,
  ADD COLUMN IF NOT EXISTS `_TipoVencimentoMultimoeda` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_VencimentoBaseParaVencExtra` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_RecebeSS` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Recebe_Segunda` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Recebe_Terca` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Recebe_Quarta` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Recebe_Quinta` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Recebe_Sexta` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_RecebeMultiMoeda` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_ValorMultiMoeda` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `FK_CategoriaProfissional` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Provimento` INT NULL,
  ADD COLUMN IF NOT EXISTS `CodigoProvimento_ME` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FK_CodigoGrupo` INT NULL,
  ADD COLUMN IF NOT EXISTS `CodigoGrupo_Musica` INT NULL,
  ADD COLUMN IF NOT EXISTS `CodigoGrupo_Danca` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Situacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `Situacao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FK_EscolaLecciona` INT NULL,
  ADD COLUMN IF NOT EXISTS `EscolaExerce_Agrupamento` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `DataEntradaEscola` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_EntradaFuncaoPublica` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Vinculo` INT NULL,
  ADD COLUMN IF NOT EXISTS `_VinculoEntidadeME` INT NULL,
  ADD COLUMN IF NOT EXISTS `Data_InicioContrato` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_TermoContrato` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Escalao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Indice` INT NULL,
  ADD COLUMN IF NOT EXISTS `Intervalo_RemunTransitorio` INT NULL,
  ADD COLUMN IF NOT EXISTS `Indice_RemunTransitorio` INT NULL,
  ADD COLUMN IF NOT EXISTS `Remuneracao_Transitoria` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Data_RemuneracaoTransitoria` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Acumulacao_Funcoes` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Substituicao_Temporaria` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `NIF_Substituicao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `NomeDocente_Substituicao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Inicio_Substituicao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Fim_Substituicao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_AnosPermanenciaEscalao` INT NULL,
  ADD COLUMN IF NOT EXISTS `_ProfessorTitular` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_FKQZPNovo` INT NULL,
  ADD COLUMN IF NOT EXISTS `_DataIngressoCarreira` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_DataProximaProgressao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_DocenteContrAposAposent` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_DataReposicaoDefinitivo` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_EscalaoReposicaoDefinitivo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_EstagioProfInstituicao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_IdMotivoAlteracaoEntidadeOrigem` INT NULL,
  ADD COLUMN IF NOT EXISTS `_IdMotivoEntradaEntidadeExercicioFuncoes` INT NULL,
  ADD COLUMN IF NOT EXISTS `_IdTipoMudancaSituacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `ApoioPre` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Apoio1Ciclo` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Apoio2Ciclo` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Apoio3Ciclo` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `ApoioSec` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `HorasPre` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Horas1Ciclo` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Horas2Ciclo` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Horas3Ciclo` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `HorasSec` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `HorasNLectivas` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `HorasLectivasTotal` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_HorarioDoCiclo` INT NULL,
  ADD COLUMN IF NOT EXISTS `_HorasAEC` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_HorasCoadjuvacao` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_HorasCEF` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_HorasEFA` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_HorasProfissional` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_HorasVocacional` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_HorasCQEP` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_HorasPIEF` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_RegCriminalDescricao` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `_RegCriminalDataEmissao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_RegCriminalDataValidade` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_FKAnexoRegistoCriminal` INT NULL,
  ADD COLUMN IF NOT EXISTS `_ObservacaoDoHorario` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `DataTermoContrato` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `TermoContratoDR` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `ExoneracaoDR` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `DataExoneracao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `AposentacaoDR` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `DataAposentaco` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `DataLimiteIdade` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `DataFalecimento` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `FK_MotivoCessacaoFuncao` INT NULL,
  ADD COLUMN IF NOT EXISTS `Data_CessacaoFuncao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_SemCessacao` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_DescricaoCessacaoFuncoes` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `Rendimento_Agregado` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Rendimento_Escalao` INT NULL,
  ADD COLUMN IF NOT EXISTS `Escalao_Subsidio` INT NULL,
  ADD COLUMN IF NOT EXISTS `Situacao_Gravidez` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Regime_Monoparental` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_Observacoes` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `_BeneficiaMaterial` INT NULL,
  ADD COLUMN IF NOT EXISTS `_DataRecebeuMaterial` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_DataEntregouMaterial` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_NumDias1P` INT NULL,
  ADD COLUMN IF NOT EXISTS `_NumDias2P` INT NULL,
  ADD COLUMN IF NOT EXISTS `_NumDiasTrans` INT NULL,
  ADD COLUMN IF NOT EXISTS `_NumDiasArt74` INT NULL,
  ADD COLUMN IF NOT EXISTS `_CalculoCongelamento1P` INT NULL,
  ADD COLUMN IF NOT EXISTS `_CalculoCongelamento2P` INT NULL,
  ADD COLUMN IF NOT EXISTS `_BeneficiaDL74` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_FormacaoB18002577F` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_CumpreModuloArt37ECD` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_DiasRemanConcReposicao` INT NULL,
  ADD COLUMN IF NOT EXISTS `_DiasEmListaProg57Esc` INT NULL,
  ADD COLUMN IF NOT EXISTS `_DiasNaoUtilDescong` INT NULL,
  ADD COLUMN IF NOT EXISTS `_DataB18002577F` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg1TData` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg1TIndice` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg1TDias` INT NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg2TData` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg2TIndice` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg2TDias` INT NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg3TData` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg3TIndice` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg3TDias` INT NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg4TData` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg4TIndice` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_TSProg4TDias` INT NULL,
  ADD COLUMN IF NOT EXISTS `UtilizadorAlterouDocente` VARCHAR(50) NULL,
  ADD COLUMN IF NOT EXISTS `UltimaAlteracao` VARCHAR(255) NULL;

ALTER TABLE `PessoalHabilitacoes`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Habilitacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_TipoEnsino` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Instituicao` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Curso` INT NULL,
  ADD COLUMN IF NOT EXISTS `Habilitacao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `TipoEnsino` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Instituicao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Curso` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Classificacao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `DataConclusao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_RequisitoProgressao` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_HabilitParaConcurso` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_DataEfetivacao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_OrigemRegistoIGEFE` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_AtoPublicacaoDR` VARCHAR(255) NULL;

ALTER TABLE `PessoalEstagio`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_TipoEstagio` INT NULL,
  ADD COLUMN IF NOT EXISTS `TipoEstagio` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Designacao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Classificacao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Conclusao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_DR` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Entidade` VARCHAR(255) NULL;

ALTER TABLE `PessoalEscaloes`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Escalao` INT NULL,
  ADD COLUMN IF NOT EXISTS `Escalao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Anos` INT NULL,
  ADD COLUMN IF NOT EXISTS `Indice` INT NULL,
  ADD COLUMN IF NOT EXISTS `Vencimento` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `DataAlteracao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `DataMudanca` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Posicao_Remuneratoria` VARCHAR(255) NULL;

CREATE TABLE IF NOT EXISTS `PessoalCargos` (
  `PK_PessoalCargo` INT NOT NULL AUTO_INCREMENT PRIMARY KEY
);
ALTER TABLE `PessoalCargos`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Cargo` INT NULL,
  ADD COLUMN IF NOT EXISTS `CargoSituacao` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `PKCargoSitucaoPD` INT NULL,
  ADD COLUMN IF NOT EXISTS `Nome_Cargo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Cod_Cargo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Ano_Lectivo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Data_Inicio` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Data_Termo` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Num_Horas` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Reducao_CL` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Ano_Civil` INT NULL,
  ADD COLUMN IF NOT EXISTS `CodCargo` VARCHAR(255) NULL;

ALTER TABLE `PessoalDescontos`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Desconto` INT NULL,
  ADD COLUMN IF NOT EXISTS `Tipo_Desconto` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `AbreviaturaDesconto` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `DescricaoDesconto` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `NumBeneficiario` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FK_TaxaSS` INT NULL,
  ADD COLUMN IF NOT EXISTS `ADSE_Obrigatoria` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Valor_Percentagem` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Data_Limite` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Tipo_ValorPercentagem` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_ObservacoesDesconto` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `_RecebeMultiMoeda` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_ValorMultiMoeda` DOUBLE NULL;

ALTER TABLE `PessoalTempoServico`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `Ano` INT NULL,
  ADD COLUMN IF NOT EXISTS `AnoDescricao` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `Escola` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `DataInicio` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `DataFim` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Aposentacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `Antiguidade` INT NULL,
  ADD COLUMN IF NOT EXISTS `Progressao` INT NULL,
  ADD COLUMN IF NOT EXISTS `ConcursoAntes` INT NULL,
  ADD COLUMN IF NOT EXISTS `ConcursoDepois` INT NULL,
  ADD COLUMN IF NOT EXISTS `Observacoes` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `Tempo_Decorrido` INT NULL,
  ADD COLUMN IF NOT EXISTS `Tempo_Descontar` INT NULL,
  ADD COLUMN IF NOT EXISTS `Esta_Escola` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `FK_Vinculo` INT NULL,
  ADD COLUMN IF NOT EXISTS `Abreviatura_Vinculo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Vinculo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Codigo_Grupo` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `FK_Grupo` INT NULL,
  ADD COLUMN IF NOT EXISTS `DescricaoGrupo` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `Data_DR` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Horario_FF111` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Horario_FF242` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Horario_FF123` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Horario_Completo` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `FK_Avaliacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `Descricao_Avaliacao` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `Ferias_Concedidas` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Ferias_Acumuladas` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Ferias_Gozadas` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Ferias_Faltas` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_MeiaJornada` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_DocenteAEC` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_NovoPostoTrabalho` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_FaltasInjustDescFerias` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_CodigoEscolaME` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_FKCategoriaProfissional` INT NULL;

ALTER TABLE `PessoalTempoServicoFaltas`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_PessoalTempoServico` INT NULL,
  ADD COLUMN IF NOT EXISTS `FK_Falta` INT NULL,
  ADD COLUMN IF NOT EXISTS `Nome_Falta` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Dias_Falta` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Tempos_Falta` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Descontar_Dias` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Descontar_Tempos` DOUBLE NULL;

ALTER TABLE `RegBioAccaoFormacao`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `Ano` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Formacao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Horas` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Creditos` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `Observacoes` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `_Instituicao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_DataInicio` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_DataTermo` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_Classificacao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_Artigo8` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_Artigo9` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_NumHorasPorUtilizar` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_OrigemRegistoIGEFE` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_DadosForamAtualizados` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_DataAtualizouDados` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_DataSubmissao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_MotivoRecusouPedido` TEXT NULL,
  ADD COLUMN IF NOT EXISTS `_PKAtualizacaoDados` INT NULL;

ALTER TABLE `PessoalDescendentes`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `Nome_Descendente` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Sexo_Descendente` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Data_Nascimento` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `Idade_Filho` INT NULL,
  ADD COLUMN IF NOT EXISTS `Abono_Familia` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `Filho_Deficiente` TINYINT(1) NULL;

ALTER TABLE `PessoalAvaliacaoDesempenho`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `_AnoLetivo` INT NULL,
  ADD COLUMN IF NOT EXISTS `_CodAvaliacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `_Avaliacao` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_AvaliacaoQuantitativa` DOUBLE NULL,
  ADD COLUMN IF NOT EXISTS `_DataAvaliacao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_EscalaoAtual` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `_MobilizaEscalao` VARCHAR(255) NULL;

ALTER TABLE `PessoalAulasObservadas`
  ADD COLUMN IF NOT EXISTS `IDFuncionario` INT NULL,
  ADD COLUMN IF NOT EXISTS `_DataObservacao` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_EscalaoObservacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `_MobilizaEscalaoObservacao` INT NULL,
  ADD COLUMN IF NOT EXISTS `_DispensadoObservacao` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `_DataDispensado` DATETIME NULL,
  ADD COLUMN IF NOT EXISTS `_OutrasObservacoes` TEXT NULL;

-- The identification tab's lists (ComboBoxService).
CREATE TABLE IF NOT EXISTS `EstadosCivis` (
  `PK_EstadoCivil` INT NOT NULL PRIMARY KEY,
  `Descricao` VARCHAR(100) NOT NULL,
  `DescricaoExtra` VARCHAR(100) NULL
);
INSERT IGNORE INTO `EstadosCivis` (`PK_EstadoCivil`, `Descricao`, `DescricaoExtra`) VALUES
  (1, 'Solteiro', NULL), (2, 'Casado', NULL), (3, 'Divorciado', NULL), (4, 'Viúvo', NULL),
  (5, 'Separado', 'judicialmente de pessoas e bens'), (6, 'União de facto', NULL);

CREATE TABLE IF NOT EXISTS `ME_TipoIdentificacao` (
  `PK_ME_TipoIdentificacao` INT NOT NULL PRIMARY KEY,
  `Descricao` VARCHAR(100) NOT NULL
);
INSERT IGNORE INTO `ME_TipoIdentificacao` (`PK_ME_TipoIdentificacao`, `Descricao`) VALUES
  (1, 'Bilhete de Identidade'), (2, 'Passaporte'), (3, 'Autorização de Residência'),
  (4, 'Bilhete de Identidade Estrangeiro'), (5, 'Outro'), (6, 'Cartão de Cidadão');

CREATE TABLE IF NOT EXISTS `ArquivosIdentificacao` (
  `PK_Arquivo` INT NOT NULL PRIMARY KEY,
  `Arquivo` VARCHAR(100) NOT NULL
);
INSERT IGNORE INTO `ArquivosIdentificacao` (`PK_Arquivo`, `Arquivo`) VALUES
  (1, 'Lisboa'), (2, 'Porto'), (3, 'Coimbra'), (4, 'Ponta Delgada'), (5, 'Funchal');

CREATE TABLE IF NOT EXISTS `Nacionalidades` (
  `PK_Nacionalidade` INT NOT NULL PRIMARY KEY,
  `Nacionalidade` VARCHAR(100) NOT NULL
);
INSERT IGNORE INTO `Nacionalidades` (`PK_Nacionalidade`, `Nacionalidade`) VALUES
  (1, 'Portuguesa'), (2, 'Espanhola'), (3, 'Francesa'), (4, 'Brasileira'), (5, 'Angolana'),
  (6, 'Cabo-verdiana'), (7, 'Moçambicana'), (8, 'Ucraniana'), (9, 'Outra');

-- The bonds (vínculos) of staff: for teachers and/or non-teaching staff, their MISI code, whether they are
-- of the school's own board (DoQuadro: their steps follow the pay table).
ALTER TABLE `Me_Acesso`
  ADD COLUMN IF NOT EXISTS `ParaDocentes` TINYINT(1) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `ParaNaoDocentes` TINYINT(1) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `CodigoMISI` INT NULL,
  ADD COLUMN IF NOT EXISTS `DescricaoMISI` VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS `Angola` TINYINT(1) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS `DoQuadro` TINYINT(1) NOT NULL DEFAULT 0;
INSERT IGNORE INTO `Me_Acesso` (`Pk_Me_Acesso`, `VinculoContinente`, `VinculoIlhas`, `Abreviatura`, `ParaDocentes`, `ParaNaoDocentes`, `CodigoMISI`, `DescricaoMISI`, `DoQuadro`) VALUES
  (1, 'Quadro de Agrupamento / Escola', 'Quadro de Escola', 'QA', 1, 0, 1, 'Quadro', 1),
  (2, 'Quadro de Zona Pedagógica', 'Quadro de Zona Pedagógica', 'QZP', 1, 0, 2, 'Quadro de zona', 1),
  (3, 'Contratado', 'Contratado', 'CTR', 1, 0, 3, 'Contrato a termo resolutivo', 0),
  (4, 'Contrato a termo resolutivo', 'Contrato a termo resolutivo', 'CTRT', 0, 1, 4, 'Contrato a termo resolutivo', 0),
  (5, 'Contrato por tempo indeterminado', 'Contrato por tempo indeterminado', 'CTI', 0, 1, 5, 'Contrato de trabalho em funções públicas por tempo indeterminado', 1);

-- The pay tables (JEscaloes): the steps of each professional category; -10 is the teaching career. The non-teaching
-- categories (20-23) have pay positions on the non-teaching levels of TabelaIndices (Indice is the level, 1 to 20;
-- they move by evaluation, not years): Assistente Operacional 1-8 on levels 1-8, Assistente Técnico 1-9 on levels 5
-- and 7-14, Técnico Superior and Técnico Especializado 1-3 on levels 11, 15 and 19.
ALTER TABLE `Escaloes`
  ADD COLUMN IF NOT EXISTS `FK_CategoriaProfissional` INT NULL,
  ADD COLUMN IF NOT EXISTS `Escalao` VARCHAR(50) NULL,
  ADD COLUMN IF NOT EXISTS `Indice` INT NULL,
  ADD COLUMN IF NOT EXISTS `Anos` INT NULL;
INSERT IGNORE INTO `Escaloes` (`Pk_Escalao`, `FK_CategoriaProfissional`, `Escalao`, `Indice`, `Anos`) VALUES
  (1, -10, '1', 167, 4), (2, -10, '2', 188, 4), (3, -10, '3', 205, 4), (4, -10, '4', 218, 4), (5, -10, '5', 235, 2),
  (6, -10, '6', 245, 4), (7, -10, '7', 272, 4), (8, -10, '8', 299, 4), (9, -10, '9', 340, 4), (10, -10, '10', 370, 0);
INSERT IGNORE INTO `Escaloes` (`Pk_Escalao`, `FK_CategoriaProfissional`, `Escalao`, `Indice`) VALUES
  (11, 20, '1', 1), (12, 20, '2', 2), (13, 20, '3', 3), (14, 20, '4', 4), (15, 20, '5', 5), (16, 20, '6', 6), (17, 20, '7', 7), (18, 20, '8', 8),
  (19, 21, '1', 5), (20, 21, '2', 7), (21, 21, '3', 8), (22, 21, '4', 9), (23, 21, '5', 10), (24, 21, '6', 11), (25, 21, '7', 12),
  (26, 21, '8', 13), (27, 21, '9', 14),
  (28, 22, '1', 11), (29, 22, '2', 15), (30, 22, '3', 19), (31, 23, '1', 11), (32, 23, '2', 15), (33, 23, '3', 19);

-- The professional categories; Funcao marks the ones the code looks up by role; QZP the teachers of a
-- pedagogical-zone board; Estagiario the trainee teachers.
CREATE TABLE IF NOT EXISTS `CategoriasProfissionais` (
  `PK_Categoria` INT NOT NULL PRIMARY KEY,
  `Categoria` VARCHAR(255) NOT NULL,
  `Docente` TINYINT(1) NOT NULL DEFAULT 0,
  `Continente` TINYINT(1) NULL,
  `Angola` TINYINT(1) NOT NULL DEFAULT 0,
  `CaboVerde` TINYINT(1) NOT NULL DEFAULT 0,
  `FK_Vinculo` INT NULL,
  `QZP` TINYINT(1) NOT NULL DEFAULT 0,
  `Estagiario` TINYINT(1) NOT NULL DEFAULT 0,
  `Funcao` VARCHAR(50) NULL
);
INSERT IGNORE INTO `CategoriasProfissionais` (`PK_Categoria`, `Categoria`, `Docente`, `QZP`, `Estagiario`, `Funcao`) VALUES
  (1, 'Professor do Quadro', 1, 0, 0, NULL), (2, 'Professor do Quadro de Zona Pedagógica', 1, 1, 0, NULL),
  (3, 'Professor Contratado', 1, 0, 0, NULL), (4, 'Professor Estagiário', 1, 0, 1, NULL),
  (5, 'Docente de nível 2', 1, 0, 0, 'DocenteNivel2'),
  (20, 'Assistente Operacional', 0, 0, 0, NULL), (21, 'Assistente Técnico', 0, 0, 0, NULL),
  (22, 'Técnico Superior', 0, 0, 0, 'TecnicoSuperior'), (23, 'Técnico Especializado', 0, 0, 0, 'TecnicoEspecializado');

-- Teaching groups: Tipo M (music) and D (dance) mark the art groups; Ativo those in use.
ALTER TABLE `CodigosGrupo`
  ADD COLUMN IF NOT EXISTS `Tipo` CHAR(1) NULL,
  ADD COLUMN IF NOT EXISTS `Ativo` TINYINT(1) NOT NULL DEFAULT 1;
INSERT IGNORE INTO `CodigosGrupo` (`PK_CodigoGrupo`, `CodGrupo`, `DescricaoGrupo`) VALUES
  (1, '100', 'Educação Pré-Escolar'), (2, '110', '1.º Ciclo do Ensino Básico'), (3, '200', 'Português e Estudos Sociais/História'),
  (4, '230', 'Matemática e Ciências da Natureza'), (5, '300', 'Português'), (6, '500', 'Matemática'), (7, '620', 'Educação Física');

-- The reasons for the cessation of functions (TabDadosProfissionais: 1 to 5 have their own date fields).
CREATE TABLE IF NOT EXISTS `MotivosCessacaoFuncoes` (
  `PK_MotivoCessacaoFuncoes` INT NOT NULL PRIMARY KEY,
  `Motivo` VARCHAR(100) NOT NULL
);
INSERT IGNORE INTO `MotivosCessacaoFuncoes` VALUES
  (1, 'Termo de Contrato'), (2, 'Exoneração'), (3, 'Aposentação'), (4, 'Limite de Idade'), (5, 'Falecimento'),
  (6, 'Mobilidade'), (7, 'Denúncia do Contrato');

-- Qualifications (JHabilitacaoAcademica, JHabilitacaoProfissional).
CREATE TABLE IF NOT EXISTS `TiposEstagio` (
  `PK_TipoEstagio` INT NOT NULL PRIMARY KEY,
  `TipoEstagio` VARCHAR(150) NOT NULL
);
INSERT IGNORE INTO `TiposEstagio` VALUES
  (1, 'Estágio Pedagógico'), (2, 'Profissionalização em Serviço'), (3, 'Profissionalização em Exercício'), (4, 'Estágio Integrado');
CREATE TABLE IF NOT EXISTS `TipologiasUniversidade` (
  `PK_TipologiaUniversidade` INT NOT NULL PRIMARY KEY,
  `Descricao` VARCHAR(150) NOT NULL
);
INSERT IGNORE INTO `TipologiasUniversidade` VALUES
  (1, 'Ensino Superior Público Universitário'), (2, 'Ensino Superior Público Politécnico'),
  (3, 'Ensino Superior Privado Universitário'), (4, 'Ensino Superior Privado Politécnico');
CREATE TABLE IF NOT EXISTS `Universidades` (
  `PK_Universidade` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Universidade` VARCHAR(255) NOT NULL,
  `FK_TipologiaUniversidade` INT NULL,
  `Outra` TINYINT(1) NOT NULL DEFAULT 0,
  `Codigo` VARCHAR(20) NULL
);
INSERT IGNORE INTO `Universidades` (`PK_Universidade`, `Universidade`, `FK_TipologiaUniversidade`, `Outra`) VALUES (1, 'Outra', NULL, 1);
CREATE TABLE IF NOT EXISTS `CursosSuperiores` (
  `PK_CursoSuperior` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Curso` VARCHAR(255) NOT NULL,
  `FK_Universidade` INT NOT NULL
);
CREATE TABLE IF NOT EXISTS `FormacoesAcademicas` (
  `PK_FormacaoAcademica` INT NOT NULL PRIMARY KEY,
  `FormacaoAcademica` VARCHAR(150) NOT NULL,
  `CodFormacao` INT NOT NULL,
  `ParaDocentes` TINYINT(1) NOT NULL DEFAULT 1,
  `ParaNaoDocentes` TINYINT(1) NOT NULL DEFAULT 1
);
INSERT IGNORE INTO `FormacoesAcademicas` VALUES
  (1, 'Inferior ao 4.º ano', 1, 0, 1), (2, '4.º ano', 2, 0, 1), (3, '6.º ano', 3, 0, 1), (4, '9.º ano', 4, 0, 1),
  (5, '11.º ano', 5, 0, 1), (6, '12.º ano', 6, 0, 1), (7, 'Bacharelato', 7, 1, 1), (8, 'Licenciatura', 8, 1, 1),
  (9, 'Mestrado', 9, 1, 1), (10, 'Doutoramento', 10, 1, 1), (11, 'Pós-graduação', 11, 1, 1);

-- Performance-evaluation grades.
ALTER TABLE `TabelaAvaliacaoDesempenho`
  ADD COLUMN IF NOT EXISTS `ParaDocentes` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `ParaNaoDocentes` TINYINT(1) NULL,
  ADD COLUMN IF NOT EXISTS `AnoInicio` INT NULL;
INSERT IGNORE INTO `TabelaAvaliacaoDesempenho` (`PK_TabelaAvaliacaoDesempenho`, `Nota`) VALUES
  (1, 'Excelente'), (2, 'Muito Bom'), (3, 'Bom'), (4, 'Regular'), (5, 'Insuficiente');

-- The pedagogical zone boards of teachers (mainland).
CREATE TABLE IF NOT EXISTS `QZP` (
  `PK_QZP` INT NOT NULL PRIMARY KEY,
  `Descricao` VARCHAR(150) NOT NULL
);
INSERT IGNORE INTO `QZP` VALUES
  (1, 'Alto Minho'), (2, 'Cávado'), (3, 'Ave'), (4, 'Área Metropolitana do Porto'), (5, 'Douro e Trás-os-Montes'),
  (6, 'Beiras e Serra da Estrela'), (7, 'Região de Coimbra e Leiria'), (8, 'Lisboa Oeste e Vale do Tejo'),
  (9, 'Área Metropolitana de Lisboa'), (10, 'Alentejo e Algarve');

-- Trainee teachers supervised by a teacher (DadosIrsPosicaoRemuneratoria).
CREATE TABLE IF NOT EXISTS `PessoalProfEstagiario` (
  `PK_PessoalProfEstagiario` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `IDFuncionario` INT NOT NULL,
  `_Orientador` VARCHAR(255) NULL,
  `_Semestre` INT NULL
);

-- The lists of values of the SIOE staff sheet (SIOEService).
CREATE TABLE IF NOT EXISTS `SIOEListasValores` (
  `Lista` VARCHAR(60) NOT NULL,
  `Id` INT NOT NULL,
  `Descricao` VARCHAR(255) NOT NULL,
  PRIMARY KEY (`Lista`, `Id`)
);
INSERT IGNORE INTO `SIOEListasValores` VALUES
  ('MotivoEntradaEntidadeExercicioFuncoes', 1, 'Recrutamento'), ('MotivoEntradaEntidadeExercicioFuncoes', 2, 'Mobilidade'),
  ('MotivoEntradaEntidadeExercicioFuncoes', 3, 'Cedência de interesse público'), ('MotivoEntradaEntidadeExercicioFuncoes', 4, 'Comissão de serviço'),
  ('MotivoEntradaEntidadeExercicioFuncoes', 5, 'Outro'),
  ('MotivoAlteracaoEntidadeOrigem', 1, 'Mobilidade'), ('MotivoAlteracaoEntidadeOrigem', 2, 'Reestruturação de serviços'),
  ('MotivoAlteracaoEntidadeOrigem', 3, 'Outro'),
  ('TipoMudancaSituacao', 1, 'Entrada'), ('TipoMudancaSituacao', 2, 'Saída'), ('TipoMudancaSituacao', 3, 'Alteração de situação');

USE Imagens;
-- The documents attached to qualifications and the criminal-record documents of staff (ImagensService).
CREATE TABLE IF NOT EXISTS `AnexosPessoalHabilitacao` (
  `PK_AnexoPessoalHabilitacao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_PessoalHabilitacao` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `NomeFicheiro` VARCHAR(255) NOT NULL,
  `Anexo` LONGBLOB NULL
);
CREATE TABLE IF NOT EXISTS `AnexosRegistoCriminal` (
  `PK_AnexoRegistoCriminal` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Pessoal` INT NOT NULL,
  `NomeFicheiro` VARCHAR(255) NOT NULL,
  `Anexo` LONGBLOB NULL
);
USE Pessoal;

-- The change log of staff records (PessoalServiceNew.SaveAlteracaoIdentificacao, JLogIdentificacao).
CREATE TABLE IF NOT EXISTS `PessoalLogAlteracoes` (
  `PK_PessoalLogAlteracoes` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `IDFuncionario` INT NOT NULL,
  `Campo` VARCHAR(100) NULL,
  `Valor` VARCHAR(255) NULL,
  `Descricao` VARCHAR(255) NULL,
  `Utilizador` VARCHAR(255) NULL,
  `Data` DATETIME NOT NULL
);

-- A training action's hours per career step, and its documents (Imagens).
CREATE TABLE IF NOT EXISTS `PessoalAcaoFormacaoHorasEscalao` (
  `PK_PessoalAcaoFormacaoHorasEscalao` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_RegBioAccaoFormacao` INT NOT NULL,
  `Escalao` VARCHAR(50) NULL,
  `Horas` DOUBLE NULL
);
USE Imagens;
CREATE TABLE IF NOT EXISTS `DocumentosPessoalAccaoFormacao` (
  `PK_DocumentoPessoal` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_RegBioAccaoFormacao` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `NomeFicheiro` VARCHAR(255) NULL,
  `Descricao` VARCHAR(255) NULL,
  `Documento` LONGBLOB NULL
);
USE Pessoal;

USE Imagens;
-- The documents of observed lessons.
CREATE TABLE IF NOT EXISTS `AnexosPessoalAulasObs` (
  `PK_AnexoPessoalAulasObs` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_PessoalAulaOBS` INT NOT NULL,
  `FK_Pessoal` INT NOT NULL,
  `NomeFicheiro` VARCHAR(255) NOT NULL,
  `Anexo` LONGBLOB NULL
);
USE Pessoal;

-- The weekly timetable of non-teaching staff (MenuHorarioPessoalNaoDocente).
CREATE TABLE IF NOT EXISTS `PessoalHorarioNaoDocente` (
  `IDFuncionario` INT NOT NULL,
  `DiaSemana` INT NOT NULL,
  `EntradaManha` VARCHAR(5) NULL,
  `SaidaManha` VARCHAR(5) NULL,
  `EntradaTarde` VARCHAR(5) NULL,
  `SaidaTarde` VARCHAR(5) NULL,
  PRIMARY KEY (`IDFuncionario`, `DiaSemana`)
);

-- Data-update requests of staff (AtualizacaoDadosService): the request, its fields (table and column as the request
-- screens name them) and (Imagens) its documents.
CREATE TABLE IF NOT EXISTS `PedidosAtualizacaoDados` (
  `PK_PedidoAtualizacaoDados` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_Pessoal` INT NOT NULL,
  `DataSubmissao` DATETIME NOT NULL,
  `Tratado` TINYINT(1) NOT NULL DEFAULT 0,
  `DataTratado` DATETIME NULL,
  `MotivoRecusa` TEXT NULL,
  `Observacoes` TEXT NULL,
  `Utilizador` VARCHAR(255) NULL,
  `UtilizadorTratou` VARCHAR(255) NULL
);
CREATE TABLE IF NOT EXISTS `PedidosAtualizacaoDadosDetalhe` (
  `PK_PedidoAtualizacaoDadosDetalhe` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_PedidoAtualizacaoDados` INT NOT NULL,
  `DescricaoCampo` VARCHAR(255) NOT NULL,
  `TabelaBD` VARCHAR(100) NOT NULL,
  `CampoBD` VARCHAR(100) NOT NULL,
  `TipoCampo` INT NOT NULL,
  `PKRegisto` INT NOT NULL,
  `ValorInicialTexto` TEXT NULL, `ValorInicialBit` TINYINT(1) NOT NULL DEFAULT 0, `ValorInicialINT` INT NOT NULL DEFAULT 0,
  `ValorInicialFloat` DOUBLE NOT NULL DEFAULT 0, `ValorInicialDate` DATETIME NOT NULL,
  `ValorTexto` TEXT NULL, `ValorBit` TINYINT(1) NOT NULL DEFAULT 0, `ValorINT` INT NOT NULL DEFAULT 0,
  `ValorFloat` DOUBLE NOT NULL DEFAULT 0, `ValorDate` DATETIME NOT NULL,
  `Aceite` TINYINT(1) NOT NULL DEFAULT 0
);
USE Imagens;
CREATE TABLE IF NOT EXISTS `AnexosPedidoAtualizacaoDados` (
  `PK_AnexoPedido` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `FK_PedidoAtualizacaoDados` INT NOT NULL,
  `Tipo` VARCHAR(30) NOT NULL,
  `FKRegisto` INT NOT NULL DEFAULT 0,
  `NomeAnexo` VARCHAR(255) NOT NULL,
  `DescricaoAnexo` VARCHAR(255) NULL,
  `Anexo` LONGBLOB NULL
);
USE Pessoal;

-- The school's table of teaching-staff posts (CargosService; TabCargosEscola, JCargo, JMigrarCargos): official posts
-- (RegistoManual = 0, valid AnoInicio..AnoFim, exported by CodCargo) and the school's own (RegistoManual = 1).
CREATE TABLE IF NOT EXISTS `CargosSituacaoDocente` (
  `PKCargoSitucaoPD` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `CodCargo` VARCHAR(20) NOT NULL DEFAULT '0',
  `CargoSituacao` VARCHAR(255) NULL,
  `DescricaoEscola` VARCHAR(255) NULL,
  `RegistoManual` TINYINT(1) NOT NULL DEFAULT 0,
  `Inativo` TINYINT(1) NOT NULL DEFAULT 0,
  `AnoInicio` INT NULL,
  `AnoFim` INT NULL,
  `UltimaAlteracao` VARCHAR(255) NULL
);
-- A few official posts as a starting table (the school adds its own in TabCargosEscola).
INSERT IGNORE INTO CargosSituacaoDocente (PKCargoSitucaoPD, CodCargo, CargoSituacao, DescricaoEscola, RegistoManual, AnoInicio) VALUES
  (1, '01', 'Diretor', 'Diretor', 0, 2000),
  (2, '02', 'Subdiretor', 'Subdiretor', 0, 2000),
  (3, '03', 'Adjunto do diretor', 'Adjunto do diretor', 0, 2000),
  (4, '04', 'Coordenador de departamento curricular', 'Coordenador de departamento curricular', 0, 2000),
  (5, '05', 'Diretor de turma', 'Diretor de turma', 0, 2000),
  (6, '06', 'Coordenador de estabelecimento', 'Coordenador de estabelecimento', 0, 2000);
