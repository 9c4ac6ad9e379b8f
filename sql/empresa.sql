CREATE TABLE IF NOT EXISTS `config` (
  `data_processamento` DATE NOT NULL,
  `indice_correc` INT NOT NULL DEFAULT 1,
  `correcao` CHAR(1) NOT NULL DEFAULT 'N',
  `reavaliacao` CHAR(1) NOT NULL DEFAULT 'N'
);

CREATE TABLE IF NOT EXISTS `empresa` (
  `nome` VARCHAR(100) NOT NULL,
  `cnpj` VARCHAR(20) NOT NULL,
  `mascara_conta` VARCHAR(30) NOT NULL
);

CREATE TABLE IF NOT EXISTS `imob` (
  `id` INT NOT NULL,
  `sequencia` INT NOT NULL,
  `num_patrimonial` VARCHAR(20) NULL,
  `forma_imobil` CHAR(1) NOT NULL DEFAULT 'I',
  `transf` CHAR(1) NOT NULL DEFAULT 'N',
  `conta` VARCHAR(20) NULL,
  `descricao_conta` VARCHAR(100) NULL,
  `odi` VARCHAR(10) NULL,
  `descricao_odi` VARCHAR(100) NULL,
  `ug` VARCHAR(2) NULL,
  `id_tipo_instalacao` INT NULL,
  `id_tipo_uc` INT NULL,
  `descricao_tipo_uc` VARCHAR(100) NULL,
  `id_tipo_bem` INT NULL,
  `descricao_tipo_bem` VARCHAR(100) NULL,
  `id_a2` INT NULL,
  `id_a3` INT NULL,
  `id_a4` INT NULL,
  `id_a5` INT NULL,
  `id_a6` INT NULL,
  `descricao_a2` VARCHAR(100) NULL,
  `descricao_a3` VARCHAR(100) NULL,
  `descricao_a4` VARCHAR(100) NULL,
  `descricao_a5` VARCHAR(100) NULL,
  `descricao_a6` VARCHAR(100) NULL,
  `id_uar` VARCHAR(20) NULL,
  `descricao_uar` VARCHAR(100) NULL,
  `nome_uc` VARCHAR(100) NULL,
  `id_centro_modular` VARCHAR(10) NULL,
  `descricao_centro_modular` VARCHAR(100) NULL,
  `local_instalacao` VARCHAR(100) NULL,
  `concessao` VARCHAR(20) NULL,
  `fabricante` VARCHAR(50) NULL,
  `modelo` VARCHAR(50) NULL,
  `num_ser` VARCHAR(50) NULL,
  `ano_fabricacao` VARCHAR(4) NULL,
  `id_operacional` VARCHAR(20) NULL,
  `auxiliar` VARCHAR(50) NULL,
  `unidade` VARCHAR(10) NULL,
  `internacional` INT NULL,
  `tensao_trab` DOUBLE NULL,
  `dia_imob` VARCHAR(2) NULL,
  `mes_imob` VARCHAR(2) NULL,
  `ano_imob` VARCHAR(4) NULL,
  `dia_baixa` VARCHAR(2) NULL,
  `mes_baixa` VARCHAR(2) NULL,
  `ano_baixa` VARCHAR(4) NULL,
  `quantidade` DOUBLE NOT NULL DEFAULT 0,
  `quantb` DOUBLE NOT NULL DEFAULT 0,
  `valor_imob` DOUBLE NOT NULL DEFAULT 0,
  `depreciacao` DOUBLE NOT NULL DEFAULT 0,
  `cota_depreciacao` DOUBLE NOT NULL DEFAULT 0,
  `taxa_depreciacao` DOUBLE NOT NULL DEFAULT 0,
  `valor_cmc` DOUBLE NULL,
  `depre_cmc` DOUBLE NULL,
  `valor_reav` DOUBLE NULL,
  `depre_reav` DOUBLE NULL,
  PRIMARY KEY (`id`, `sequencia`)
);

CREATE TABLE IF NOT EXISTS `imob_historico` (
  `id` INT NOT NULL,
  `sequencia` INT NOT NULL,
  `mes_depre` VARCHAR(2) NOT NULL,
  `ano_depre` VARCHAR(4) NOT NULL,
  `quantidade` DOUBLE NOT NULL DEFAULT 0,
  `quantb` DOUBLE NULL,
  `valor_imob` DOUBLE NOT NULL DEFAULT 0,
  `depreciacao` DOUBLE NOT NULL DEFAULT 0,
  `taxa_depreciacao` DOUBLE NOT NULL DEFAULT 0,
  PRIMARY KEY (`id`, `sequencia`, `ano_depre`, `mes_depre`)
);

CREATE TABLE IF NOT EXISTS `baixa` (
  `id` INT NOT NULL,
  `sequencia` INT NOT NULL,
  `conta` VARCHAR(20) NULL,
  `odi` VARCHAR(10) NULL,
  `id_tipo_uc` INT NULL,
  `sub_odd` VARCHAR(10) NULL,
  `dia_baixa` VARCHAR(2) NULL,
  `mes_baixa` VARCHAR(2) NULL,
  `ano_baixa` VARCHAR(4) NULL,
  `quantidade` DOUBLE NOT NULL DEFAULT 0,
  `quantb` DOUBLE NOT NULL DEFAULT 0,
  `valor_imob` DOUBLE NOT NULL DEFAULT 0,
  `depreciacao` DOUBLE NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `transferencia` (
  `sequencia_transf` INT NOT NULL,
  `ordem_transf` INT NOT NULL,
  `id` INT NULL,
  `sequencia` INT NULL,
  `dia_transf` VARCHAR(2) NULL,
  `mes_transf` VARCHAR(2) NULL,
  `ano_transf` VARCHAR(4) NULL,
  `conta_origem` VARCHAR(20) NULL,
  `conta_destino` VARCHAR(20) NULL,
  `odi` VARCHAR(10) NULL,
  `quantidade` DOUBLE NOT NULL DEFAULT 0,
  `valor_imob` DOUBLE NOT NULL DEFAULT 0,
  `depreciacao` DOUBLE NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `razao` (
  `aut` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `conta` VARCHAR(20) NOT NULL,
  `desp` VARCHAR(20) NULL,
  `hist` VARCHAR(100) NULL,
  `tipoconta` CHAR(1) NULL,
  `dia` VARCHAR(2) NULL,
  `mes` VARCHAR(2) NOT NULL,
  `ano` VARCHAR(4) NOT NULL,
  `debncz` DOUBLE NOT NULL DEFAULT 0,
  `crencz` DOUBLE NOT NULL DEFAULT 0,
  `saldocz` DOUBLE NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `plano_contas` (
  `id` VARCHAR(20) NOT NULL PRIMARY KEY,
  `descricao` VARCHAR(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS `cad_tipo_uc` (
  `id_tipo_uc` INT NOT NULL PRIMARY KEY,
  `descricao` VARCHAR(100) NULL,
  `tx_depre` DOUBLE NULL,
  `tx_depre69` DOUBLE NULL
);

CREATE TABLE IF NOT EXISTS `cad_tipo_bem` (
  `id_tipo_bem` INT NOT NULL,
  `id_tipo_uc` INT NOT NULL,
  `descricao` VARCHAR(100) NULL,
  `a2` VARCHAR(30) NULL,
  `a3` VARCHAR(30) NULL,
  `a4` VARCHAR(30) NULL,
  `a5` VARCHAR(30) NULL,
  `a6` VARCHAR(30) NULL,
  PRIMARY KEY (`id_tipo_bem`, `id_tipo_uc`)
);

CREATE TABLE IF NOT EXISTS `cad_tabela` (
  `tabela` VARCHAR(30) NOT NULL,
  `codigo` INT NOT NULL,
  `descricao` VARCHAR(100) NOT NULL,
  `flg_empresa` CHAR(1) NULL,
  PRIMARY KEY (`tabela`, `codigo`)
);

CREATE TABLE IF NOT EXISTS `lotacao` (
  `id_lotacao` INT NOT NULL PRIMARY KEY,
  `descricao` VARCHAR(100) NOT NULL,
  `responsavel` VARCHAR(100) NULL
);

ALTER TABLE `imob` ADD COLUMN IF NOT EXISTS `id_lotacao` INT NULL;
