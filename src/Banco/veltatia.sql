-- Banco local do Veltatia (MariaDB/MySQL): tabelas e colunas que o programa le e grava, e o
-- usuario do programa. Carregar num banco criado antes: mariadb veltatia < veltatia.sql
CREATE USER IF NOT EXISTS 'veltatia'@'%' IDENTIFIED BY 'veltatia';
CREATE USER IF NOT EXISTS 'veltatia'@'localhost' IDENTIFIED BY 'veltatia';
GRANT ALL PRIVILEGES ON veltatia.* TO 'veltatia'@'%';
GRANT ALL PRIVILEGES ON veltatia.* TO 'veltatia'@'localhost';

CREATE TABLE IF NOT EXISTS usuarios (Id INT AUTO_INCREMENT PRIMARY KEY, Codigo VARCHAR(20), Nome VARCHAR(100),
  Email VARCHAR(100), Senha VARCHAR(100), keystring VARCHAR(200), TipoEC VARCHAR(10), EmpresaOrigem VARCHAR(20),
  EmpresaDestino VARCHAR(20), Setor VARCHAR(50), Grupo VARCHAR(20), Administrador TINYINT DEFAULT 0,
  Ativo TINYINT DEFAULT 1, Vendedor TINYINT DEFAULT 0);
CREATE TABLE IF NOT EXISTS usuarios_acessos (Id INT AUTO_INCREMENT PRIMARY KEY, EmpresaDestino VARCHAR(20),
  UsuarioId INT, Funcao VARCHAR(100), TipoAcesso TINYINT DEFAULT 0);
CREATE TABLE IF NOT EXISTS usu_telas (Id INT AUTO_INCREMENT PRIMARY KEY, NomeTela VARCHAR(100));
CREATE TABLE IF NOT EXISTS usu_funcoes (Id INT AUTO_INCREMENT PRIMARY KEY, TelaId INT, CodigoFuncao VARCHAR(100),
  Descricao VARCHAR(200), ValorPadrao TINYINT DEFAULT 0);
CREATE TABLE IF NOT EXISTS usu_setor (Id INT AUTO_INCREMENT PRIMARY KEY, Setor VARCHAR(50), TelaId INT);
CREATE TABLE IF NOT EXISTS usu_grupos (Id INT AUTO_INCREMENT PRIMARY KEY, Codigo VARCHAR(20), Grupo VARCHAR(100));

CREATE TABLE IF NOT EXISTS empresas (Id INT AUTO_INCREMENT PRIMARY KEY, Codigo VARCHAR(20), CPF VARCHAR(20),
  Nome VARCHAR(100), NomeFantasia VARCHAR(100), Endereco VARCHAR(100), Numero VARCHAR(20), Complemento VARCHAR(100),
  Bairro VARCHAR(100), Municipio VARCHAR(100), UF VARCHAR(2), CEP VARCHAR(10), Telefone VARCHAR(20),
  E_mail VARCHAR(100), HTTP VARCHAR(100), CRT VARCHAR(2), RegimeApuracao VARCHAR(10),
  InscricaoEstadual VARCHAR(20), InscricaoMunicipal VARCHAR(20), ApelidoPasta VARCHAR(50));
-- codigo: 4 caracteres e depois o Cripto do codigo IBGE de 7 digitos (lido por Empresa_Dados).
CREATE TABLE IF NOT EXISTS nfe_municipios (Id INT AUTO_INCREMENT PRIMARY KEY, codigo VARCHAR(20),
  siglauf VARCHAR(2), nome VARCHAR(100));
CREATE TABLE IF NOT EXISTS terminais (Id INT AUTO_INCREMENT PRIMARY KEY, N_Terminal VARCHAR(3), WinCrypto VARCHAR(200));
CREATE TABLE IF NOT EXISTS configpn (Id INT AUTO_INCREMENT PRIMARY KEY, N_Terminal VARCHAR(3), Codigo VARCHAR(100),
  Valor TEXT, DataUsuIND VARCHAR(8));

CREATE TABLE IF NOT EXISTS clientes (Id INT AUTO_INCREMENT PRIMARY KEY, Codigo VARCHAR(20), Nome VARCHAR(100));
CREATE TABLE IF NOT EXISTS vendac (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoCliente VARCHAR(20));
CREATE TABLE IF NOT EXISTS pvendac (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoCliente VARCHAR(20));
CREATE TABLE IF NOT EXISTS orcamentoc (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoCliente VARCHAR(20));
CREATE TABLE IF NOT EXISTS condicionalc (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoCliente VARCHAR(20));
CREATE TABLE IF NOT EXISTS pagamentos (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoCliente VARCHAR(20));
CREATE TABLE IF NOT EXISTS fiscalc (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoParticipante VARCHAR(20));
CREATE TABLE IF NOT EXISTS caixa_demonstrativo (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoParticipante VARCHAR(20));
CREATE TABLE IF NOT EXISTS produtos_fornecedores (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoFornecedor VARCHAR(20));

-- EstQuantidade_<loja>: o saldo de cada loja; a loja 000001 e a empresa de Id 1.
CREATE TABLE IF NOT EXISTS produtos (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoProduto VARCHAR(20),
  Descricao VARCHAR(200), Unidade VARCHAR(6), TipoItem VARCHAR(2), UCusto_NotaFiscalGeral DOUBLE,
  EstQuantidade_000001 DOUBLE);
CREATE TABLE IF NOT EXISTS subprodutos (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoProduto VARCHAR(20),
  CodigoComponente VARCHAR(20), Quantidade DOUBLE);
CREATE TABLE IF NOT EXISTS produtos_movestoquef (Id INT AUTO_INCREMENT PRIMARY KEY, DataMovimento DATE,
  CodigoLoja VARCHAR(20), ID_Referencia VARCHAR(50), CodigoProduto VARCHAR(20), Quantidade DOUBLE,
  CodigoHistorico VARCHAR(20), Complemento VARCHAR(200), TipoES VARCHAR(1), CustoFiscal DOUBLE, Calc_SaldoEstoque DOUBLE);
CREATE TABLE IF NOT EXISTS produtos_inventario (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoLoja VARCHAR(20),
  DataInventario DATE, DataInventarioIND VARCHAR(8), Fechado VARCHAR(1), CodigoProduto VARCHAR(20),
  Unidade VARCHAR(6), EstoqueContado DOUBLE, Custo_NF DOUBLE, Calc_CustoMedio DOUBLE);

CREATE TABLE IF NOT EXISTS contas_rp (Id INT AUTO_INCREMENT PRIMARY KEY, BigKey VARCHAR(100), Id_Referencia VARCHAR(50),
  Empresa VARCHAR(20), CodigoParticipante VARCHAR(20), TipoOC VARCHAR(1), ContaOrigem VARCHAR(50), TipoRP VARCHAR(1),
  DataFaturamento DATETIME, DataFaturaIND VARCHAR(8), NumeroDocumento VARCHAR(50), TipoCobranca VARCHAR(20),
  BoletoMaos VARCHAR(1), Parcela INT, Vencimento DATE, Situacao VARCHAR(2), ValorParcela DOUBLE, Desconto VARCHAR(20),
  Acrescimo VARCHAR(20), Responsavel VARCHAR(50), CPlanoContas VARCHAR(20), CCentroCusto VARCHAR(20),
  Observacao VARCHAR(200), NumeroFaturaBco VARCHAR(50), DataPagamento DATE, Caixa VARCHAR(20));
CREATE TABLE IF NOT EXISTS contas_mensais (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoParticipante VARCHAR(20),
  TipoRP VARCHAR(1), TipoCobranca VARCHAR(20), CPlanoContas VARCHAR(20), ValorParcela DOUBLE,
  Observacao VARCHAR(200), VencimentoInicial DATE);
CREATE TABLE IF NOT EXISTS ctareceber (Id INT AUTO_INCREMENT PRIMARY KEY, CodigoCliente VARCHAR(20),
  DataFaturaIND VARCHAR(8), DocumentoOrigem VARCHAR(50), Vencimento VARCHAR(10), VencimentoIND VARCHAR(8), Valor DOUBLE,
  CodigoHistorico VARCHAR(20), CentroCusto VARCHAR(20), Observacao VARCHAR(200), Pago VARCHAR(1));

-- Valores gravados como texto pt-BR ("1500,00") pelo NFe_VeltaTia.
CREATE TABLE IF NOT EXISTS dfec (Id INT AUTO_INCREMENT PRIMARY KEY, Id_Referencia VARCHAR(50), CodigoOperacao VARCHAR(20),
  NaturezaOperacao VARCHAR(100), TipoES VARCHAR(1), ParticipanteId VARCHAR(20), DataOperacao DATETIME,
  DataEmissao DATETIME, HoraEmissao TIME, DataSaida VARCHAR(10), HoraSaida VARCHAR(8), TipoDFe VARCHAR(4),
  NumeroDFe VARCHAR(9), SerieDFe VARCHAR(3), IndPagamento VARCHAR(2), FinalidadeDFe VARCHAR(2),
  ReferenciamentoChave VARCHAR(44), CodigoNF VARCHAR(8), ValorFrete VARCHAR(20), ValorProdutos VARCHAR(20),
  ValorDesconto VARCHAR(20), TotalNotaFiscal VARCHAR(20), ChaveDFe VARCHAR(44), CodigoRetornoSEFAZ VARCHAR(10),
  DescricaoRetornoSEFAZ VARCHAR(255), DataRetornoSEFAZ DATETIME, Situacao VARCHAR(2));
CREATE TABLE IF NOT EXISTS dfei (Id INT AUTO_INCREMENT PRIMARY KEY, Id_Referencia VARCHAR(50), Item INT,
  CodigoProduto VARCHAR(60), Descricao VARCHAR(200), CST_ICMS VARCHAR(4), CFOP VARCHAR(4), Quantidade VARCHAR(20),
  Unidade VARCHAR(6), ValorUnitario VARCHAR(20), NCM VARCHAR(8), Subtotal VARCHAR(20));

-- O que uma instalacao nova precisa: o municipio da empresa e um administrador (001 / senha 1234).
INSERT INTO nfe_municipios (codigo, siglauf, nome)
  SELECT '00003556;59', 'RS', 'Bagé' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM nfe_municipios);
INSERT INTO usuarios (Codigo, Nome, Senha, Administrador, Ativo)
  SELECT '001', 'Administrador', '6428', 1, 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM usuarios);
