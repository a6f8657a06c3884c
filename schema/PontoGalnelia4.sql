-- PontoGalnelia4: the default database of the device programs (bc_config.ini NOME_BANCOS). Tables and columns as the code reads and writes them.
CREATE DATABASE PontoGalnelia4
GO
USE PontoGalnelia4
GO
-- 003, 005, 034: people; estado is the TipoEstadoFuncionario byte, invisivel/demissao filter the active ones.
CREATE TABLE funcionarios (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  nome NVARCHAR(100) NULL,
  n_identificador NVARCHAR(20) NULL,
  n_pis NVARCHAR(20) NULL,
  estado TINYINT NULL,
  demissao DATETIME NULL,
  invisivel BIT NOT NULL DEFAULT 0,
  estrutura_id INT NULL
)
GO
-- 005: fingerprint templates of each person.
CREATE TABLE funcionarios_digitais (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NOT NULL,
  template_codigo NVARCHAR(50) NULL,
  template VARBINARY(MAX) NULL,
  dedo INT NULL,
  master BIT NOT NULL DEFAULT 0
)
GO
-- 003, 021: named settings.
CREATE TABLE configs (
  nome NVARCHAR(100) NOT NULL PRIMARY KEY,
  valor NVARCHAR(MAX) NULL
)
GO
-- 017: people, found by their identifier.
CREATE TABLE pessoas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  n_identificador NVARCHAR(20) NULL
)
GO
-- 017: fingerprint templates of each person, by reader type (tipo_biometria).
CREATE TABLE pessoas_digitais (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  pessoa_id INT NOT NULL,
  dedo SMALLINT NULL,
  matricula_digital NVARCHAR(20) NULL,
  template_codigo NVARCHAR(50) NULL,
  master BIT NOT NULL DEFAULT 0,
  panico BIT NOT NULL DEFAULT 0,
  template VARBINARY(MAX) NULL,
  tipo_biometria SMALLINT NULL,
  template_qualidade INT NULL
)
GO
-- 003: the employee columns that the export reads (company, schedule, documents, web access, hour bank).
ALTER TABLE funcionarios ADD rg NVARCHAR(20) NULL
GO
ALTER TABLE funcionarios ADD uf NVARCHAR(2) NULL
GO
ALTER TABLE funcionarios ADD ssp NVARCHAR(10) NULL
GO
ALTER TABLE funcionarios ADD cpf NVARCHAR(14) NULL
GO
ALTER TABLE funcionarios ADD mae NVARCHAR(100) NULL
GO
ALTER TABLE funcionarios ADD pai NVARCHAR(100) NULL
GO
ALTER TABLE funcionarios ADD cep NVARCHAR(10) NULL
GO
ALTER TABLE funcionarios ADD email NVARCHAR(100) NULL
GO
ALTER TABLE funcionarios ADD obs NVARCHAR(1000) NULL
GO
ALTER TABLE funcionarios ADD cidade NVARCHAR(50) NULL
GO
ALTER TABLE funcionarios ADD bairro NVARCHAR(50) NULL
GO
ALTER TABLE funcionarios ADD celular NVARCHAR(20) NULL
GO
ALTER TABLE funcionarios ADD endereco NVARCHAR(100) NULL
GO
ALTER TABLE funcionarios ADD telefone NVARCHAR(20) NULL
GO
ALTER TABLE funcionarios ADD carteira NVARCHAR(20) NULL
GO
ALTER TABLE funcionarios ADD n_folha NVARCHAR(20) NULL
GO
ALTER TABLE funcionarios ADD master BIT NULL
GO
ALTER TABLE funcionarios ADD empresa_id INT NULL
GO
ALTER TABLE funcionarios ADD admissao DATETIME NULL
GO
ALTER TABLE funcionarios ADD naturalidade NVARCHAR(50) NULL
GO
ALTER TABLE funcionarios ADD expedicao DATETIME NULL
GO
ALTER TABLE funcionarios ADD nacionalidade NVARCHAR(50) NULL
GO
ALTER TABLE funcionarios ADD nascimento DATETIME NULL
GO
ALTER TABLE funcionarios ADD n_provisorio NVARCHAR(20) NULL
GO
ALTER TABLE funcionarios ADD horario_num INT NULL
GO
ALTER TABLE funcionarios ADD alt2_horario_num INT NULL
GO
ALTER TABLE funcionarios ADD alt3_horario_num INT NULL
GO
ALTER TABLE funcionarios ADD alt4_horario_num INT NULL
GO
ALTER TABLE funcionarios ADD sexo_masculino BIT NULL
GO
ALTER TABLE funcionarios ADD nao_digital BIT NULL
GO
ALTER TABLE funcionarios ADD departamento_id INT NULL
GO
ALTER TABLE funcionarios ADD funcao_id INT NULL
GO
ALTER TABLE funcionarios ADD filtro1_id INT NULL
GO
ALTER TABLE funcionarios ADD filtro2_id INT NULL
GO
ALTER TABLE funcionarios ADD motivo_demissao_id INT NULL
GO
ALTER TABLE funcionarios ADD web_senha NVARCHAR(50) NULL
GO
ALTER TABLE funcionarios ADD web_nao_incluir_manual BIT NOT NULL DEFAULT 0
GO
ALTER TABLE funcionarios ADD web_nao_altera BIT NOT NULL DEFAULT 0
GO
ALTER TABLE funcionarios ADD web_bloqueado BIT NOT NULL DEFAULT 0
GO
ALTER TABLE funcionarios ADD web_data_fechamento DATETIME NULL
GO
ALTER TABLE funcionarios ADD escala_id INT NULL
GO
ALTER TABLE funcionarios ADD centro_custos NVARCHAR(100) NULL
GO
ALTER TABLE funcionarios ADD escala_mensal BIT NULL
GO
ALTER TABLE funcionarios ADD bh_inicio DATETIME NULL
GO
-- 003: companies; id 1 is the program's own entry and is not exported.
CREATE TABLE empresas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  nome NVARCHAR(100) NULL,
  cnpj NVARCHAR(20) NULL,
  usa_cpf BIT NOT NULL DEFAULT 0,
  cnae NVARCHAR(20) NULL,
  inscricao NVARCHAR(20) NULL,
  endereco NVARCHAR(100) NULL,
  bairro NVARCHAR(50) NULL,
  cidade NVARCHAR(50) NULL,
  estado NVARCHAR(2) NULL,
  cep NVARCHAR(10) NULL,
  pais NVARCHAR(50) NULL,
  telefone NVARCHAR(20) NULL,
  fax NVARCHAR(20) NULL,
  n_folha NVARCHAR(20) NULL,
  cartao_responsavel NVARCHAR(100) NULL,
  cartao_cargo NVARCHAR(50) NULL,
  responsavel_email NVARCHAR(100) NULL,
  ajuste_rel_modweb NVARCHAR(100) NULL
)
GO
-- 003: simple lists.
CREATE TABLE departamentos (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  dep_n_folha NVARCHAR(20) NULL,
  descricao NVARCHAR(100) NULL
)
GO
CREATE TABLE funcoes (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  descricao NVARCHAR(100) NULL
)
GO
CREATE TABLE filtro1 (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  codigo NVARCHAR(20) NULL,
  descricao NVARCHAR(100) NULL
)
GO
CREATE TABLE filtro2 (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  codigo NVARCHAR(20) NULL,
  descricao NVARCHAR(100) NULL
)
GO
CREATE TABLE motivos_demissao (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  descricao NVARCHAR(100) NULL
)
GO
CREATE TABLE cidades (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  descricao NVARCHAR(100) NULL
)
GO
CREATE TABLE centro_custos (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  codigo NVARCHAR(20) NULL,
  descricao NVARCHAR(100) NULL
)
GO
-- 003: schedules, one row per number and weekday (dia_semana 1-7); the options are read from the first row of a number.
CREATE TABLE horarios (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  numero INT NOT NULL,
  nome NVARCHAR(100) NULL,
  dia_semana INT NULL,
  copiar_de INT NULL,
  minimo_faltas INT NULL,
  minimo_extras INT NULL,
  grupo_almoco_livre TINYINT NULL,
  tolerancia_almoco INT NULL,
  t_carga_superior FLOAT NULL,
  ad_noturno_ini INT NULL,
  ad_noturno_fim INT NULL,
  carga_diaria BIT NULL,
  carga_semanal BIT NULL,
  carga_mensal BIT NULL,
  folgas_automaticas INT NULL,
  carga INT NULL,
  fechamento INT NULL,
  t_extra INT NULL,
  t_falta INT NULL,
  grupo_extras INT NULL,
  acrescimo NVARCHAR(10) NULL,
  fixar_tol_extras_faltas BIT NOT NULL DEFAULT 0,
  tolerancia_especifica BIT NOT NULL DEFAULT 0,
  sem_hora_noturna BIT NOT NULL DEFAULT 0,
  considerar_feriados BIT NOT NULL DEFAULT 0,
  not_somar_intervalo BIT NOT NULL DEFAULT 0,
  avisar_almoco_curto BIT NOT NULL DEFAULT 0,
  preencher_faltas BIT NOT NULL DEFAULT 0,
  separar_normais_not BIT NOT NULL DEFAULT 0,
  desconsiderar_neutro BIT NOT NULL DEFAULT 0,
  ft_superior_limite BIT NOT NULL DEFAULT 0,
  descontar_t_extra BIT NOT NULL DEFAULT 0,
  falta_inteira BIT NOT NULL DEFAULT 0,
  completar_batidas BIT NOT NULL DEFAULT 0,
  alocar_horario_24 BIT NOT NULL DEFAULT 0,
  nao_desc_faltas BIT NOT NULL DEFAULT 0,
  not_sem_comp BIT NOT NULL DEFAULT 0,
  intermediarias BIT NOT NULL DEFAULT 0,
  intermediarias_nfalta BIT NOT NULL DEFAULT 0,
  initinere BIT NOT NULL DEFAULT 0,
  somar_initinere BIT NOT NULL DEFAULT 0,
  itinere_ininterrupta BIT NOT NULL DEFAULT 0,
  somar_adiantado BIT NOT NULL DEFAULT 0,
  ex_superior_limite BIT NOT NULL DEFAULT 0,
  descontar_atrasado BIT NOT NULL DEFAULT 0,
  descontar_t_falta BIT NOT NULL DEFAULT 0,
  substituir_tol BIT NOT NULL DEFAULT 0,
  neutro BIT NOT NULL DEFAULT 0,
  somar_t BIT NOT NULL DEFAULT 0,
  compensado BIT NOT NULL DEFAULT 0,
  almoco_livre BIT NOT NULL DEFAULT 0,
  extra BIT NOT NULL DEFAULT 0,
  folga BIT NOT NULL DEFAULT 0,
  separar_banco_horas BIT NOT NULL DEFAULT 0,
  bh_percentual BIT NOT NULL DEFAULT 0,
  entrada1 NVARCHAR(5) NULL,
  entrada2 NVARCHAR(5) NULL,
  entrada3 NVARCHAR(5) NULL,
  entrada4 NVARCHAR(5) NULL,
  entrada5 NVARCHAR(5) NULL,
  saida1 NVARCHAR(5) NULL,
  saida2 NVARCHAR(5) NULL,
  saida3 NVARCHAR(5) NULL,
  saida4 NVARCHAR(5) NULL,
  saida5 NVARCHAR(5) NULL,
  tipo_entrada1 TINYINT NULL,
  tipo_entrada2 TINYINT NULL,
  tipo_entrada3 TINYINT NULL,
  tipo_entrada4 TINYINT NULL,
  tipo_entrada5 TINYINT NULL,
  tipo_saida1 TINYINT NULL,
  tipo_saida2 TINYINT NULL,
  tipo_saida3 TINYINT NULL,
  tipo_saida4 TINYINT NULL,
  tipo_saida5 TINYINT NULL,
  bh_valor INT NULL
)
GO
-- 003: per-weekday tolerances of a schedule.
CREATE TABLE tolerancia_especifica (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  horario_num INT NOT NULL,
  dia_semana INT NULL,
  e1_de NVARCHAR(5) NULL,
  e1_ate NVARCHAR(5) NULL,
  e2_de NVARCHAR(5) NULL,
  e2_ate NVARCHAR(5) NULL,
  e3_de NVARCHAR(5) NULL,
  e3_ate NVARCHAR(5) NULL,
  e4_de NVARCHAR(5) NULL,
  e4_ate NVARCHAR(5) NULL,
  e5_de NVARCHAR(5) NULL,
  e5_ate NVARCHAR(5) NULL,
  s1_de NVARCHAR(5) NULL,
  s1_ate NVARCHAR(5) NULL,
  s2_de NVARCHAR(5) NULL,
  s2_ate NVARCHAR(5) NULL,
  s3_de NVARCHAR(5) NULL,
  s3_ate NVARCHAR(5) NULL,
  s4_de NVARCHAR(5) NULL,
  s4_ate NVARCHAR(5) NULL,
  s5_de NVARCHAR(5) NULL,
  s5_ate NVARCHAR(5) NULL
)
GO
CREATE TABLE calculos_dias (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  horario_num INT NOT NULL,
  coluna NVARCHAR(50) NULL,
  nome NVARCHAR(50) NULL,
  casas INT NULL,
  arredondamento INT NULL,
  razao_minimo INT NULL,
  razao_tolerancia INT NULL
)
GO
CREATE TABLE horarios_initinere (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  horario_num INT NOT NULL,
  ordem INT NULL,
  normais INT NULL,
  initinere INT NULL
)
GO
CREATE TABLE horarios_sobre_aviso (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  horario_num INT NOT NULL,
  dia_semana INT NULL,
  inicio NVARCHAR(5) NULL,
  fim NVARCHAR(5) NULL
)
GO
-- 003: overtime and hour-bank values of a schedule.
CREATE TABLE valores (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  horario_num INT NOT NULL,
  copia_horario_num INT NULL,
  acumulo INT NULL,
  extras_autorizadas INT NULL,
  desc_faltas_extras INT NULL,
  interjornada INT NULL,
  bh_faltas INT NOT NULL DEFAULT 0,
  bh_faltas_limite NVARCHAR(6) NULL,
  bh_n_desc_dsr_faltas BIT NULL,
  bh_atrasos INT NOT NULL DEFAULT 0,
  bh_feriado_valor INT NULL,
  bh_folga_valor INT NULL,
  agrupar_extras BIT NOT NULL DEFAULT 0,
  grupo_extra BIT NOT NULL DEFAULT 0,
  multiplicar_percentual BIT NOT NULL DEFAULT 0,
  bh_usar_multiplicador BIT NOT NULL DEFAULT 0,
  bh_usar_multi_somen_saldo_posi BIT NOT NULL DEFAULT 0,
  dividir_extras_noite BIT NOT NULL DEFAULT 0,
  nao_dividir_domingo BIT NOT NULL DEFAULT 0,
  nao_dividir_feriado BIT NOT NULL DEFAULT 0,
  dividir_jornada_extra BIT NOT NULL DEFAULT 0,
  d_jornada_nao_feriado BIT NOT NULL DEFAULT 0,
  d_jornada_nao_folga BIT NOT NULL DEFAULT 0,
  interjornada_separada BIT NOT NULL DEFAULT 0,
  separar_ex_noturnas BIT NOT NULL DEFAULT 0,
  separar_ex_intervalo BIT NOT NULL DEFAULT 0,
  bh_habilitado BIT NOT NULL DEFAULT 0,
  bh_primeira_faixa BIT NOT NULL DEFAULT 0,
  bh_ultima_faixa BIT NOT NULL DEFAULT 0,
  bh_variavel BIT NOT NULL DEFAULT 0,
  bh_faltas_percentual BIT NOT NULL DEFAULT 0,
  bh_feriado_perc BIT NOT NULL DEFAULT 0,
  bh_folga_perc BIT NOT NULL DEFAULT 0
)
GO
-- 003: weekly rest of a schedule, limits fNN with discounts dNN.
CREATE TABLE descansos (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  horario_num INT NOT NULL,
  copia_horario_num INT NULL,
  limite_faltas NVARCHAR(6) NULL,
  valor_dsr INT NULL,
  tipo TINYINT NULL,
  config_feriado TINYINT NULL,
  descontar_feriados BIT NOT NULL DEFAULT 0,
  incluir_atrasos_desconto BIT NOT NULL DEFAULT 0,
  nao_descontar_admissao BIT NOT NULL DEFAULT 0,
  nao_descontar_afastamento BIT NOT NULL DEFAULT 0,
  nao_descontar_feriado_domingo BIT NOT NULL DEFAULT 0,
  dsr_especial BIT NOT NULL DEFAULT 0,
  f00 NVARCHAR(6) NULL,
  f01 NVARCHAR(6) NULL,
  f02 NVARCHAR(6) NULL,
  f03 NVARCHAR(6) NULL,
  f04 NVARCHAR(6) NULL,
  f05 NVARCHAR(6) NULL,
  f06 NVARCHAR(6) NULL,
  f07 NVARCHAR(6) NULL,
  f08 NVARCHAR(6) NULL,
  f09 NVARCHAR(6) NULL,
  f10 NVARCHAR(6) NULL,
  f11 NVARCHAR(6) NULL,
  f12 NVARCHAR(6) NULL,
  f13 NVARCHAR(6) NULL,
  f14 NVARCHAR(6) NULL,
  f15 NVARCHAR(6) NULL,
  f16 NVARCHAR(6) NULL,
  f17 NVARCHAR(6) NULL,
  f18 NVARCHAR(6) NULL,
  d00 NVARCHAR(6) NULL,
  d01 NVARCHAR(6) NULL,
  d02 NVARCHAR(6) NULL,
  d03 NVARCHAR(6) NULL,
  d04 NVARCHAR(6) NULL,
  d05 NVARCHAR(6) NULL,
  d06 NVARCHAR(6) NULL,
  d07 NVARCHAR(6) NULL,
  d08 NVARCHAR(6) NULL,
  d09 NVARCHAR(6) NULL,
  d10 NVARCHAR(6) NULL,
  d11 NVARCHAR(6) NULL,
  d12 NVARCHAR(6) NULL,
  d13 NVARCHAR(6) NULL,
  d14 NVARCHAR(6) NULL,
  d15 NVARCHAR(6) NULL,
  d16 NVARCHAR(6) NULL,
  d17 NVARCHAR(6) NULL,
  d18 NVARCHAR(6) NULL
)
GO
-- 003: overtime bands per day type, vN hours with perN percent and bcoN hour-bank percent.
CREATE TABLE faixas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  horario_num INT NOT NULL,
  dia_semana INT NULL,
  ignorar_mult BIT NOT NULL DEFAULT 0,
  controle INT NOT NULL DEFAULT 0,
  dia_especial INT NULL,
  ignorar_faixa_banco_horas BIT NOT NULL DEFAULT 0,
  v0 FLOAT NULL,
  v1 FLOAT NULL,
  v2 FLOAT NULL,
  v3 FLOAT NULL,
  v4 FLOAT NULL,
  v5 FLOAT NULL,
  v6 FLOAT NULL,
  v7 FLOAT NULL,
  v8 FLOAT NULL,
  v9 FLOAT NULL,
  per0 FLOAT NULL,
  per1 FLOAT NULL,
  per2 FLOAT NULL,
  per3 FLOAT NULL,
  per4 FLOAT NULL,
  per5 FLOAT NULL,
  per6 FLOAT NULL,
  per7 FLOAT NULL,
  per8 FLOAT NULL,
  per9 FLOAT NULL,
  bco0 FLOAT NULL,
  bco1 FLOAT NULL,
  bco2 FLOAT NULL,
  bco3 FLOAT NULL,
  bco4 FLOAT NULL,
  bco5 FLOAT NULL,
  bco6 FLOAT NULL,
  bco7 FLOAT NULL,
  bco8 FLOAT NULL,
  bco9 FLOAT NULL
)
GO
-- 003: rotating shifts and their cycle.
CREATE TABLE escalas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  descricao NVARCHAR(100) NULL,
  data_base DATETIME NULL
)
GO
CREATE TABLE escalas_itens (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  escala_id INT NOT NULL,
  ciclo INT NULL,
  horario_num INT NULL,
  duracao INT NULL
)
GO
-- 003: system flags; modweb_remoto adds the web-access columns of the employees.
CREATE TABLE registro_sistema_config (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  modweb_remoto BIT NOT NULL DEFAULT 0
)
GO
CREATE TABLE perguntas_adicionais (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  descricao NVARCHAR(100) NULL,
  grupo NVARCHAR(50) NULL,
  tamanho INT NULL,
  ordem INT NULL
)
GO
CREATE TABLE funcionarios_respostas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NOT NULL,
  pergunta_id INT NOT NULL,
  resposta NVARCHAR(200) NULL
)
GO
-- 003: holidays and where they apply.
CREATE TABLE feriados (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  data DATETIME NULL,
  descricao NVARCHAR(100) NULL
)
GO
CREATE TABLE feriados_empresas (
  feriado_id INT NOT NULL,
  empresa_id INT NOT NULL
)
GO
CREATE TABLE feriados_departamentos (
  feriado_id INT NOT NULL,
  departamento_id INT NOT NULL
)
GO
CREATE TABLE feriados_cidades (
  feriado_id INT NOT NULL,
  cidade_id INT NOT NULL
)
GO
CREATE TABLE nomes_colunas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  tela INT NULL,
  nome_coluna NVARCHAR(50) NULL,
  novo_nome NVARCHAR(50) NULL
)
GO
-- 003: communication schedules; tarefa 0 daily, 1 weekly, 2 monthly, 5 repeated.
CREATE TABLE agenda_comunicacao (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  descricao NVARCHAR(100) NULL,
  data DATETIME NULL,
  hora NVARCHAR(5) NULL,
  repeticao_minutos INT NULL,
  tarefa INT NULL,
  ultima_execucao DATETIME NULL,
  enviar_data BIT NOT NULL DEFAULT 0,
  enviar_funcionarios BIT NOT NULL DEFAULT 0,
  receber_registros BIT NOT NULL DEFAULT 0
)
GO
CREATE TABLE agenda_comunicacao_equips (
  agenda_id INT NOT NULL,
  equipamento_id INT NOT NULL
)
GO
-- 003: time clocks; codigo is text (023 shows codigo + ' - ' + descricao); config is the settings line, values ending in a backslash.
CREATE TABLE equipamentos (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  codigo NVARCHAR(20) NULL,
  descricao NVARCHAR(100) NULL,
  tipo INT NULL,
  tipo_com INT NULL,
  ip NVARCHAR(40) NULL,
  empresa_id INT NULL,
  centro_custo_id INT NULL,
  enviar_somente_cc BIT NULL,
  config NVARCHAR(MAX) NULL
)
GO
CREATE TABLE equips_empresas (
  equipamento_id INT NOT NULL,
  empresa_id INT NOT NULL
)
GO
CREATE TABLE justificativas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  nome NVARCHAR(20) NULL,
  descricao NVARCHAR(100) NULL,
  valor_dia NVARCHAR(10) NULL,
  ajuste BIT NOT NULL DEFAULT 0,
  abono2 BIT NOT NULL DEFAULT 0,
  abono3 BIT NOT NULL DEFAULT 0,
  abono4 BIT NOT NULL DEFAULT 0,
  descontar_dsr BIT NOT NULL DEFAULT 0,
  nao_dsr BIT NOT NULL DEFAULT 0,
  lancar_falta BIT NOT NULL DEFAULT 0,
  nao_abonar_not BIT NOT NULL DEFAULT 0,
  descontar_banco_horas BIT NOT NULL DEFAULT 0
)
GO
CREATE TABLE abonos_parciais (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NOT NULL,
  justificativa_id INT NOT NULL,
  data DATETIME NULL,
  hora_inicio NVARCHAR(5) NULL,
  hora_fim NVARCHAR(5) NULL,
  nao_alterar_ajuste BIT NOT NULL DEFAULT 0,
  tipo BIT NOT NULL DEFAULT 0
)
GO
CREATE TABLE justificativas_lancadas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NOT NULL,
  justificativa_id INT NOT NULL,
  data_inicio DATETIME NULL,
  data_fim DATETIME NULL,
  alt_data DATETIME NULL,
  obs NVARCHAR(200) NULL
)
GO
-- 003: raw punches as the clocks delivered them.
CREATE TABLE fonte_dados (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NULL,
  equipamento_id INT NULL,
  data DATETIME NULL,
  hora NVARCHAR(5) NULL,
  tipo_registro INT NULL,
  data_inclusao DATETIME NULL,
  motivo NVARCHAR(100) NULL,
  nsr NVARCHAR(20) NULL
)
GO
-- 003: the punch card, one row per employee and day; fdados_* point at fonte_dados, equip_* at equipamentos.
CREATE TABLE batidas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NOT NULL,
  data DATETIME NULL,
  entrada1 NVARCHAR(10) NULL,
  saida1 NVARCHAR(10) NULL,
  entrada2 NVARCHAR(10) NULL,
  saida2 NVARCHAR(10) NULL,
  entrada3 NVARCHAR(10) NULL,
  saida3 NVARCHAR(10) NULL,
  entrada4 NVARCHAR(10) NULL,
  saida4 NVARCHAR(10) NULL,
  entrada5 NVARCHAR(10) NULL,
  saida5 NVARCHAR(10) NULL,
  mem_entrada1 NVARCHAR(10) NULL,
  mem_saida1 NVARCHAR(10) NULL,
  mem_entrada2 NVARCHAR(10) NULL,
  mem_saida2 NVARCHAR(10) NULL,
  mem_entrada3 NVARCHAR(10) NULL,
  mem_saida3 NVARCHAR(10) NULL,
  mem_entrada4 NVARCHAR(10) NULL,
  mem_saida4 NVARCHAR(10) NULL,
  mem_entrada5 NVARCHAR(10) NULL,
  mem_saida5 NVARCHAR(10) NULL,
  bac_entrada1 NVARCHAR(10) NULL,
  bac_saida1 NVARCHAR(10) NULL,
  bac_entrada2 NVARCHAR(10) NULL,
  bac_saida2 NVARCHAR(10) NULL,
  bac_entrada3 NVARCHAR(10) NULL,
  bac_saida3 NVARCHAR(10) NULL,
  bac_entrada4 NVARCHAR(10) NULL,
  bac_saida4 NVARCHAR(10) NULL,
  bac_entrada5 NVARCHAR(10) NULL,
  bac_saida5 NVARCHAR(10) NULL,
  obs NVARCHAR(MAX) NULL,
  ajuste NVARCHAR(20) NULL,
  abono2 NVARCHAR(20) NULL,
  abono3 NVARCHAR(20) NULL,
  abono4 NVARCHAR(20) NULL,
  t_extra INT NULL,
  t_falta INT NULL,
  horario_num INT NULL,
  acrescimo NVARCHAR(10) NULL,
  extra_especial_id INT NULL,
  compensado BIT NOT NULL DEFAULT 0,
  almoco_livre BIT NOT NULL DEFAULT 0,
  neutro BIT NOT NULL DEFAULT 0,
  nbanco BIT NOT NULL DEFAULT 0,
  folga BIT NOT NULL DEFAULT 0,
  reserva_refeicao BIT NOT NULL DEFAULT 0,
  somar_t BIT NOT NULL DEFAULT 0,
  dsr_especial BIT NOT NULL DEFAULT 0,
  equip_entrada1 INT NULL,
  equip_saida1 INT NULL,
  equip_entrada2 INT NULL,
  equip_saida2 INT NULL,
  equip_entrada3 INT NULL,
  equip_saida3 INT NULL,
  equip_entrada4 INT NULL,
  equip_saida4 INT NULL,
  equip_entrada5 INT NULL,
  equip_saida5 INT NULL,
  fdados_entrada1 INT NULL,
  fdados_saida1 INT NULL,
  fdados_entrada2 INT NULL,
  fdados_saida2 INT NULL,
  fdados_entrada3 INT NULL,
  fdados_saida3 INT NULL,
  fdados_entrada4 INT NULL,
  fdados_saida4 INT NULL,
  fdados_entrada5 INT NULL,
  fdados_saida5 INT NULL
)
GO
-- 003: daily calculation results (minutes).
CREATE TABLE calculos (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NOT NULL,
  data DATETIME NULL,
  btotal INT NULL,
  bajuste INT NULL,
  bajuste_obs NVARCHAR(100) NULL,
  extras_banco INT NULL,
  extras_autorizadas INT NULL
)
GO
CREATE TABLE observacoes (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NOT NULL,
  data DATETIME NULL,
  obs NVARCHAR(MAX) NULL
)
GO
-- 003: combined columns: rows of one numero add (operacao null) or subtract their coluna.
CREATE TABLE colunas_mix (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  numero INT NULL,
  nome NVARCHAR(50) NULL,
  coluna INT NULL,
  operacao NVARCHAR(1) NULL,
  tipo_formato BIT NOT NULL DEFAULT 0
)
GO
-- 003: the last screen settings of the program.
CREATE TABLE ultimo_acesso (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  cartao_rodape NVARCHAR(MAX) NULL,
  calculos_data_ini DATETIME NULL,
  calculos_data_fim DATETIME NULL,
  diario_data DATETIME NULL,
  calculos_decimais BIT NOT NULL DEFAULT 0,
  relatorio_paisagem BIT NOT NULL DEFAULT 0,
  miniatura BIT NOT NULL DEFAULT 0,
  incluir_mtb BIT NOT NULL DEFAULT 0,
  incluir_eventos BIT NOT NULL DEFAULT 0
)
GO
-- 003: file layouts.
CREATE TABLE layout_exp_batidas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  campo NVARCHAR(10) NULL,
  formato NVARCHAR(50) NULL
)
GO
CREATE TABLE layout_exportacao_func (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  campo NVARCHAR(10) NULL,
  formato NVARCHAR(50) NULL
)
GO
CREATE TABLE layout_importacao_func (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  campo NVARCHAR(10) NULL,
  posicao NVARCHAR(10) NULL,
  tamanho NVARCHAR(10) NULL
)
GO
CREATE TABLE sobre_aviso (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NOT NULL,
  data DATETIME NULL,
  inicio NVARCHAR(5) NULL,
  fim NVARCHAR(5) NULL
)
GO
CREATE TABLE selecao_impressao (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  coluna NVARCHAR(50) NULL,
  tipo TINYINT NULL,
  lista NVARCHAR(50) NULL
)
GO
CREATE TABLE selecao_arquivo (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  coluna NVARCHAR(50) NULL,
  evento NVARCHAR(50) NULL,
  lista NVARCHAR(50) NULL
)
GO
-- 003: organisation structure, three characters per level of cod_estrutura.
CREATE TABLE estruturas (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  descricao NVARCHAR(100) NULL,
  cod_estrutura NVARCHAR(30) NULL,
  pessoa_responsavel_id INT NULL
)
GO
CREATE TABLE estruturas_responsaveis (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  estrutura_id INT NOT NULL,
  responsavel_id INT NOT NULL
)
GO
-- 003: payroll events and their entries.
CREATE TABLE eventos (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  codigo NVARCHAR(20) NULL,
  descricao NVARCHAR(100) NULL
)
GO
CREATE TABLE eventos_registros (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  evento_id INT NOT NULL,
  funcionario_id INT NOT NULL,
  data DATETIME NULL,
  obs NVARCHAR(200) NULL,
  quantidade DECIMAL(10,2) NULL,
  unidade DECIMAL(10,2) NULL,
  total DECIMAL(10,2) NULL
)
GO
-- 003: calculation export layouts, one row per item.
CREATE TABLE layouts (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  nome NVARCHAR(50) NULL,
  comando NVARCHAR(50) NULL,
  valor NVARCHAR(100) NULL,
  ordem INT NULL,
  orientacao_layout NVARCHAR(20) NULL
)
GO
-- 003: specific overtime bands set on a punch-card day (batidas.extra_especial_id).
CREATE TABLE extras_especiais (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  descricao NVARCHAR(100) NULL,
  n_faixa INT NULL,
  v0 FLOAT NULL,
  v1 FLOAT NULL,
  v2 FLOAT NULL,
  v3 FLOAT NULL,
  v4 FLOAT NULL,
  v5 FLOAT NULL,
  v6 FLOAT NULL,
  v7 FLOAT NULL,
  v8 FLOAT NULL,
  v9 FLOAT NULL,
  per0 FLOAT NULL,
  per1 FLOAT NULL,
  per2 FLOAT NULL,
  per3 FLOAT NULL,
  per4 FLOAT NULL,
  per5 FLOAT NULL,
  per6 FLOAT NULL,
  per7 FLOAT NULL,
  per8 FLOAT NULL,
  per9 FLOAT NULL
)
GO
-- 007, 020, 023: on_line marks the devices that the online service (Ponto4Online) keeps connected.
ALTER TABLE equipamentos ADD on_line BIT NOT NULL DEFAULT 0
GO
-- 018: users of the main program; each senha_* is one of the user's passwords (NULL when cleared).
CREATE TABLE usuarios (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  nome NVARCHAR(50) NULL,
  senha_entrada NVARCHAR(20) NULL,
  senha_alterar_ponto NVARCHAR(20) NULL,
  senha_comunicar NVARCHAR(20) NULL,
  senha_ver_ponto NVARCHAR(20) NULL,
  senha_cadastro NVARCHAR(20) NULL,
  senha_exclusao NVARCHAR(20) NULL
)
GO
