namespace ExportadorPontoWeb
{
	using Exportacao;
	using Newtonsoft.Json;
	using Galnelia.DBA;
	using System;
    using System.Linq;
	using System.Security;
	using System.Text;

	public partial class ExportacaoBancoDeDados
	{
		/// <summary>
		/// Retorna a consulta para pegar os bancos de horas estruturados
		/// dos funcionários
		/// </summary>
		private string RetornarConsultaSqlBancoHorasCalculos()
		{
			var sql = new StringBuilder();

			// dados principais do banco
			sql.Append("SELECT f.n_pis, ");
			sql.Append("c.data, ");
			sql.Append("c.btotal, ");
			sql.Append("c.bajuste, ");
			sql.Append("c.bajuste_obs, ");
			sql.Append("c.extras_banco ");
			sql.Append("FROM (calculos c INNER JOIN funcionarios f ON f.id = c.funcionario_id)");
			sql.Append("WHERE f.invisivel = ");
			// BooleanSQL writes the false literal in the format the connected database expects.
			// This is why it is not hard-coded.
			sql.Append(_conexao.BooleanSQL(false));

			// filtra funcionários demitidos
			if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
			{
				sql.Append(" AND f.demissao IS NULL");
			}

			// filtra data inicial se o periodo personalizado estiver marcado
			if (ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
			{
				sql.Append(" AND c.data >= " + _conexao.DataSQL(this.ExportacaoFiltros.DataInicial));
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os afastamentos
		/// - férias e etc...
		/// </summary>
		private string RetornarConsultaSqlAfastamentos()
		{
			var sql = new StringBuilder();

			// dados principais do afastamento
			sql.Append("SELECT DISTINCT f.n_pis, ");
			// DISTINCT over jl.* removes repeated rows that the joins can produce for the same
			// leave.
			sql.Append("       jl.*, ");
			sql.Append("       j.nome as justificativa_nome ");

			sql.Append("FROM ((funcionarios f  ");
			sql.Append("INNER JOIN justificativas_lancadas jl ON jl.funcionario_id = f.id) ");
			sql.Append("INNER JOIN justificativas j ON j.id = jl.justificativa_id)");

			// Tracks whether WHERE has already been written, so the date filter starts with AND or
			// WHERE as needed. The same pattern is used in the queries below.
			bool jaExecutouWhere = false;

			if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
			{
				sql.Append("WHERE f.demissao IS NULL AND f.invisivel = " + _conexao.BooleanSQL(false));
				jaExecutouWhere = true;
			}

			// filtra data inicial do batimento se o periodo personalizado estiver marcado
			if (ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
			{
				sql.Append(jaExecutouWhere ? " AND " : "WHERE ");
				// Uses the end date of the leave. A leave that started before the period but ends
				// inside it is still exported.
				sql.Append("jl.data_fim >= " + _conexao.DataSQL(this.ExportacaoFiltros.DataInicial));
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os ajustes parciais
		/// </summary>
		private string RetornarConsultaSqlAjustesParciais()
		{
			var sql = new StringBuilder();

			// dados principais do ajuste parcial
			sql.Append("SELECT DISTINCT a.*, ");
			sql.Append("   f.n_pis AS funcionario_n_pis, ");
			sql.Append("   j.nome AS justificativa_nome ");

			sql.Append("FROM ((abonos_parciais a ");
			sql.Append("INNER JOIN funcionarios f ON f.id = a.funcionario_id) ");
			sql.Append("INNER JOIN justificativas j ON j.id = a.justificativa_id)");

			bool jaExecutouWhere = false;

			// filtra funcionários demitidos
			if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
			{
				sql.Append("WHERE f.demissao IS NULL AND f.invisivel = " + _conexao.BooleanSQL(false));
				jaExecutouWhere = true;
			}

			// filtra data inicial se o periodo personalizado estiver marcado
			if (ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
			{
				sql.Append(jaExecutouWhere ? " AND " : "WHERE ");
				sql.Append("a.data >= " + _conexao.DataSQL(this.ExportacaoFiltros.DataInicial));
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar as observações
		/// </summary>
		private string RetornarConsultaSqlObservacoes()
		{
			var sql = new StringBuilder();

			// dados principais da observação
			sql.Append("SELECT DISTINCT obs.*, ");
			sql.Append("   f.n_pis AS funcionario_n_pis ");

			sql.Append("FROM (observacoes obs ");
			sql.Append("INNER JOIN funcionarios f ON f.id = obs.funcionario_id) ");

			bool jaExecutouWhere = false;

			// filtra funcionários demitidos
			if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
			{
				sql.Append("WHERE f.demissao IS NULL AND f.invisivel = " + _conexao.BooleanSQL(false));
				jaExecutouWhere = true;
			}

			// filtra data inicial se o periodo personalizado estiver marcado
			if (ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
			{
				sql.Append(jaExecutouWhere ? " AND " : "WHERE ");
				sql.Append("obs.data >= " + _conexao.DataSQL(this.ExportacaoFiltros.DataInicial));
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os funcionários em escala mensal
		/// do horário informado
		/// </summary>
		private string RetornarConsultaSqlFuncionariosEmEscalaMensal(int numeroHorario)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT id ");
			sql.Append("FROM funcionarios f ");
			// numeroHorario is an int, so putting it straight into the query text cannot break the
			// SQL syntax.
			sql.Append($"WHERE horario_num = {numeroHorario} ");
			// Uses "<> false" instead of "= true", so any value other than the database's false
			// counts as a monthly schedule.
			sql.Append("AND escala_mensal <> " + _conexao.BooleanSQL(false));

			if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
			{
				sql.Append(" AND f.demissao IS NULL AND f.invisivel = " + _conexao.BooleanSQL(false));
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar as estruturas organizacionais
		/// </summary>
		private string RetornarConsultaSqlEstruturas()
		{
			var sql = new StringBuilder();

			// dados principais da estrutura
			sql.Append("SELECT e.descricao, ");
			sql.Append("e.cod_estrutura, ");
			sql.Append("e.pessoa_responsavel_id, ");
			sql.Append("e.id, ");
			sql.Append("f.n_pis ");

			sql.Append("FROM (estruturas e ");
			// LEFT JOIN keeps structures that have no responsible person. For those rows, f.n_pis
			// comes back as null.
			if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
			{
				sql.Append("LEFT JOIN (SELECT * FROM funcionarios WHERE demissao IS NULL AND invisivel = " + _conexao.BooleanSQL(false) + ") f ON e.pessoa_responsavel_id = f.id) ");
			}
			else
			{
				sql.Append("LEFT JOIN funcionarios f ON e.pessoa_responsavel_id = f.id) ");
			}

			// Esta ordenação é utilizada para montar a hierarquia
			// de modo que o pai é criado antes do filho
			sql.Append("ORDER BY LEN(e.cod_estrutura)");

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os IDs existentes, ordenados,
		/// da fonte de dados, tratando a possibilidade de existir um
		/// período percorrido durante a exportação
		/// </summary>
		private string RetornarConsultaSqlFonteDeDadosIdsOrdenados(DateTime? dataEncerramento, int ultimoIdLido)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT id ");
			sql.Append("FROM fonte_dados ");
			sql.Append("WHERE (motivo <> 'Número não encontrado' OR motivo IS NULL) ");
			// Keyset paging: each call resumes after the last id already read. This relies on the
			// ORDER BY id below so that no id is skipped or repeated between pages.
			sql.Append($"AND id > {ultimoIdLido} ");

			// filtra data inicial se o periodo personalizado estiver marcado
			string filtro = ObterFiltroData(dataEncerramento);
			if (!string.IsNullOrEmpty(filtro))
			{
				sql.Append("AND " + filtro);
			}

			sql.Append(" ORDER BY id");
			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os dados completos da fonte de dados
		/// para o grupo de IDs informado, tratando a possibilidade de existir um
		/// período percorrido durante a exportação
		/// </summary>
		private string RetornarConsultaSqlFonteDeDadosCompletaOrdenada(DateTime? dataEncerramento, int[] ids)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT * ");
			sql.Append("FROM fonte_dados ");
			// Keeps the same motivo condition as the id query. Without it, this query could return
			// rows the id query left out.
			sql.Append("WHERE (motivo <> 'Número não encontrado' OR motivo IS NULL) ");
			// The ids come from the previous query, so they are integers joined with commas, for
			// example "4,7,9". An empty array would produce "IN ()", so callers must pass at least
			// one id.
			sql.Append($"AND id IN ({String.Join(",", ids)}) ");

			// filtra data inicial se o periodo personalizado estiver marcado
			string filtro = ObterFiltroData(dataEncerramento);
			if (!string.IsNullOrEmpty(filtro))
			{
				sql.Append("AND " + filtro);
			}

			sql.Append(" ORDER BY id");
			return sql.ToString();
		}

		/// <summary>
		/// Builds the date condition shared by the punch and data-source queries, or returns null
		/// when no date condition applies. Callers check for null or empty before appending it.
		/// When no custom period is set, only the closing date limits rows, with a strict "&gt;",
		/// so the closing day itself is not read again. When a custom period is set, the closing
		/// date wins only if it is later than the start date. With a start of 10/03 and a closing
		/// of 15/03 the result is "data &gt; 15/03". With a closing of 05/03 or none, the result is
		/// "data &gt;= 10/03".
		/// </summary>
		private string ObterFiltroData(DateTime? dataEncerramento, string colunaData = "data", bool removerDiaFiltro = false)
		{
			if (!ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
			{
				if (dataEncerramento == null)
					return null;
				else
					return colunaData + " > " + _conexao.DataSQL(dataEncerramento.Value);
			}
			else
			{
				// removerDiaFiltro moves the start one day back, so a start of 10/03 gives "data
				// >= 09/03". This applies only when the start date is used, not when the closing
				// date is.
				DateTime dataAnterior = removerDiaFiltro ? ExportacaoFiltros.DataInicial.AddDays(-1) : ExportacaoFiltros.DataInicial;

				if (dataEncerramento == null)
					return colunaData + " >= " + _conexao.DataSQL(dataAnterior);
				else if (dataEncerramento > ExportacaoFiltros.DataInicial)
					return colunaData + " > " + _conexao.DataSQL(dataEncerramento.Value);
				else
					return colunaData + " >= " + _conexao.DataSQL(dataAnterior);
			}
		}

		/// <summary>
		/// Retorna a consulta para pegar o COUNT(*) da fonte de dados,
		/// tratando a possibilidade de existir um período percorrido durante a exportação
		/// </summary>
		private string RetornarConsultaSqlFonteDeDadosCount(DateTime? dataEncerramento)
		{
			var sql = new StringBuilder();

			// Uses the same filter as the id and data queries, so the count matches what those
			// queries will page through.
			sql.Append("SELECT COUNT(*) FROM fonte_dados WHERE (motivo <> 'Número não encontrado' OR motivo IS NULL) ");

			// filtra data inicial se o periodo personalizado estiver marcado
			string filtro = ObterFiltroData(dataEncerramento);
			if (!string.IsNullOrEmpty(filtro))
			{
				sql.Append("AND " + filtro);
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar as batidas da fonte de dados
		/// para conseguirmos exportar as batidas solicitadas via LogWeb / Duo
		/// tratando a possibilidade de existir um período percorrido durante a exportação
		/// </summary>
		private string RetornarConsultaSqlBatidasFonteDeDados(DateTime? dataEncerramento)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT funcionario_id, ");
			sql.Append("data, ");
			sql.Append("fdados_entrada1, ");
			sql.Append("fdados_entrada2, ");
			sql.Append("fdados_entrada3, ");
			sql.Append("fdados_entrada4, ");
			sql.Append("fdados_entrada5, ");
			sql.Append("fdados_saida1, ");
			sql.Append("fdados_saida2, ");
			sql.Append("fdados_saida3, ");
			sql.Append("fdados_saida4, ");
			sql.Append("fdados_saida5 ");

			sql.Append("FROM batidas ");

			// filtra data inicial se o periodo personalizado estiver marcado
			string filtro = ObterFiltroData(dataEncerramento, removerDiaFiltro: true);
			if (!string.IsNullOrEmpty(filtro))
			{
				sql.Append("WHERE " + filtro);
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar as batidas válidas
		/// tratando a possibilidade de existir um período percorrido durante a exportação
		/// </summary>
		private string RetornarConsultaSqlBatidas(DateTime? dataEncerramento, int ultimoIdLido)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT b.id, ");
			sql.Append("b.funcionario_id, ");
			sql.Append("b.data, ");
			sql.Append("b.entrada1, ");
			sql.Append("b.saida1, ");
			sql.Append("b.entrada2, ");
			sql.Append("b.saida2, ");
			sql.Append("b.entrada3, ");
			sql.Append("b.saida3, ");
			sql.Append("b.entrada4, ");
			sql.Append("b.saida4, ");
			sql.Append("b.entrada5, ");
			sql.Append("b.saida5, ");
			sql.Append("b.obs, ");
			sql.Append("b.ajuste, ");
			sql.Append("b.abono2, ");
			sql.Append("b.abono3, ");
			sql.Append("b.abono4, ");
			sql.Append("b.t_extra, ");
			sql.Append("b.t_falta, ");
			sql.Append("b.horario_num, ");
			sql.Append("b.acrescimo, ");
			sql.Append("b.compensado, ");
			sql.Append("b.almoco_livre, ");
			sql.Append("b.neutro, ");
			sql.Append("b.nbanco, ");
			sql.Append("b.folga, ");
			sql.Append("b.reserva_refeicao, ");
			sql.Append("b.somar_t, ");
			sql.Append("b.dsr_especial, ");
			sql.Append("b.mem_entrada1, ");
			sql.Append("b.mem_saida1, ");
			sql.Append("b.mem_entrada2, ");
			sql.Append("b.mem_saida2, ");
			sql.Append("b.mem_entrada3, ");
			sql.Append("b.mem_saida3, ");
			sql.Append("b.mem_entrada4, ");
			sql.Append("b.mem_saida4, ");
			sql.Append("b.mem_entrada5, ");
			sql.Append("b.mem_saida5, ");
			sql.Append("b.bac_entrada1, ");
			sql.Append("b.bac_saida1, ");
			sql.Append("b.bac_entrada2, ");
			sql.Append("b.bac_saida2, ");
			sql.Append("b.bac_entrada3, ");
			sql.Append("b.bac_saida3, ");
			sql.Append("b.bac_entrada4, ");
			sql.Append("b.bac_saida4, ");
			sql.Append("b.bac_entrada5, ");
			sql.Append("b.bac_saida5, ");
			sql.Append("b.equip_entrada1, ");
			sql.Append("b.equip_saida1, ");
			sql.Append("b.equip_entrada2, ");
			sql.Append("b.equip_saida2, ");
			sql.Append("b.equip_entrada3, ");
			sql.Append("b.equip_saida3, ");
			sql.Append("b.equip_entrada4, ");
			sql.Append("b.equip_saida4, ");
			sql.Append("b.equip_entrada5, ");
			sql.Append("b.equip_saida5, ");

			sql.Append("fe1.data AS data_fonte_e1, ");
			sql.Append("fe1.hora AS hora_fonte_e1, ");
			sql.Append("fe1.nsr AS nsr_fonte_e1, ");
			sql.Append("fe1.tipo_registro AS tipo_fonte_e1, ");
			sql.Append("fe1.motivo AS motivo_fonte_e1, ");

			sql.Append("fe2.data AS data_fonte_e2, ");
			sql.Append("fe2.hora AS hora_fonte_e2, ");
			sql.Append("fe2.nsr AS nsr_fonte_e2, ");
			sql.Append("fe2.tipo_registro AS tipo_fonte_e2, ");
			sql.Append("fe2.motivo AS motivo_fonte_e2, ");

			sql.Append("fe3.data AS data_fonte_e3, ");
			sql.Append("fe3.hora AS hora_fonte_e3, ");
			sql.Append("fe3.nsr AS nsr_fonte_e3, ");
			sql.Append("fe3.tipo_registro AS tipo_fonte_e3, ");
			sql.Append("fe3.motivo AS motivo_fonte_e3, ");

			sql.Append("fe4.data AS data_fonte_e4, ");
			sql.Append("fe4.hora AS hora_fonte_e4, ");
			sql.Append("fe4.nsr AS nsr_fonte_e4, ");
			sql.Append("fe4.tipo_registro AS tipo_fonte_e4, ");
			sql.Append("fe4.motivo AS motivo_fonte_e4, ");

			sql.Append("fe5.data AS data_fonte_e5, ");
			sql.Append("fe5.hora AS hora_fonte_e5, ");
			sql.Append("fe5.nsr AS nsr_fonte_e5, ");
			sql.Append("fe5.tipo_registro AS tipo_fonte_e5, ");
			sql.Append("fe5.motivo AS motivo_fonte_e5, ");

			sql.Append("fs1.data AS data_fonte_s1, ");
			sql.Append("fs1.hora AS hora_fonte_s1, ");
			sql.Append("fs1.nsr AS nsr_fonte_s1, ");
			sql.Append("fs1.tipo_registro AS tipo_fonte_s1, ");
			sql.Append("fs1.motivo AS motivo_fonte_s1, ");

			sql.Append("fs2.data AS data_fonte_s2, ");
			sql.Append("fs2.hora AS hora_fonte_s2, ");
			sql.Append("fs2.nsr AS nsr_fonte_s2, ");
			sql.Append("fs2.tipo_registro AS tipo_fonte_s2, ");
			sql.Append("fs2.motivo AS motivo_fonte_s2, ");

			sql.Append("fs3.data AS data_fonte_s3, ");
			sql.Append("fs3.hora AS hora_fonte_s3, ");
			sql.Append("fs3.nsr AS nsr_fonte_s3, ");
			sql.Append("fs3.tipo_registro AS tipo_fonte_s3, ");
			sql.Append("fs3.motivo AS motivo_fonte_s3, ");

			sql.Append("fs4.data AS data_fonte_s4, ");
			sql.Append("fs4.hora AS hora_fonte_s4, ");
			sql.Append("fs4.nsr AS nsr_fonte_s4, ");
			sql.Append("fs4.tipo_registro AS tipo_fonte_s4, ");
			sql.Append("fs4.motivo AS motivo_fonte_s4, ");

			sql.Append("fs5.data AS data_fonte_s5, ");
			sql.Append("fs5.hora AS hora_fonte_s5, ");
			sql.Append("fs5.nsr AS nsr_fonte_s5, ");
			sql.Append("fs5.tipo_registro AS tipo_fonte_s5, ");
			sql.Append("fs5.motivo AS motivo_fonte_s5 ");

			// The ten opening parentheses match the ten LEFT JOINs. Each join is closed in its own
			// pair of parentheses, so the number of parentheses must change whenever a join is
			// added or removed.
			sql.Append("FROM ((((((((((batidas b ");

			// The join also matches funcionario_id, so a source row is used only when it belongs
			// to the same employee as the punch. A punch whose source does not match keeps its own
			// columns, and the fonte columns come back as null.
			sql.Append("LEFT JOIN fonte_dados fe1 ON b.fdados_entrada1 = fe1.id AND b.funcionario_id = fe1.funcionario_id) ");
			sql.Append("LEFT JOIN fonte_dados fe2 ON b.fdados_entrada2 = fe2.id AND b.funcionario_id = fe2.funcionario_id) ");
			sql.Append("LEFT JOIN fonte_dados fe3 ON b.fdados_entrada3 = fe3.id AND b.funcionario_id = fe3.funcionario_id) ");
			sql.Append("LEFT JOIN fonte_dados fe4 ON b.fdados_entrada4 = fe4.id AND b.funcionario_id = fe4.funcionario_id) ");
			sql.Append("LEFT JOIN fonte_dados fe5 ON b.fdados_entrada5 = fe5.id AND b.funcionario_id = fe5.funcionario_id) ");
			sql.Append("LEFT JOIN fonte_dados fs1 ON b.fdados_saida1 = fs1.id AND b.funcionario_id = fs1.funcionario_id) ");
			sql.Append("LEFT JOIN fonte_dados fs2 ON b.fdados_saida2 = fs2.id AND b.funcionario_id = fs2.funcionario_id) ");
			sql.Append("LEFT JOIN fonte_dados fs3 ON b.fdados_saida3 = fs3.id AND b.funcionario_id = fs3.funcionario_id) ");
			sql.Append("LEFT JOIN fonte_dados fs4 ON b.fdados_saida4 = fs4.id AND b.funcionario_id = fs4.funcionario_id) ");
			sql.Append("LEFT JOIN fonte_dados fs5 ON b.fdados_saida5 = fs5.id AND b.funcionario_id = fs5.funcionario_id) ");

			// Resume point for paging. ORDER BY b.id at the end keeps the pages in order.
			sql.Append($"WHERE b.id > {ultimoIdLido} ");

			// filtra data inicial se o periodo personalizado estiver marcado
			string filtro = ObterFiltroData(dataEncerramento, "b.data");
			if (!string.IsNullOrEmpty(filtro))
			{
				sql.Append("AND " + filtro);
			}

			if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
			{
				// A subquery is used here instead of a join to funcionarios, so the column list
				// and the join nesting above stay the same.
				sql.Append(" AND b.funcionario_id IN ");
				sql.Append("(SELECT id FROM funcionarios WHERE demissao IS NULL AND invisivel = ");
				sql.Append(_conexao.BooleanSQL(false) + ")");
			}

			sql.Append(" ORDER BY b.id");

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para ver se existem batidas
		/// tratando a possibilidade de existir um período percorrido durante a exportação
		/// </summary>
		private string RetornarConsultaSqlBatidasCount(DateTime? dataEncerramento)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT COUNT(*) FROM batidas ");

			// filtra data inicial se o periodo personalizado estiver marcado
			string filtro = ObterFiltroData(dataEncerramento);
			if (!string.IsNullOrEmpty(filtro))
			{
				sql.Append("WHERE " + filtro);
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para ver a quantidade de registros de batidas menores que o ultimo baixado,
		/// tratando a possibilidade de existir um período percorrido durante a exportação
		/// </summary>
		private string RetornarConsultaSqlBatidasCount(DateTime? dataEncerramento, int ultimoIdLido)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT COUNT(*) FROM batidas ");
			// Counts the rows before the resume point using a strict "<". The row whose id equals
			// ultimoIdLido is not counted.
			sql.Append($"WHERE id < {ultimoIdLido} ");

			// filtra data inicial se o periodo personalizado estiver marcado
			string filtro = ObterFiltroData(dataEncerramento);
			if (!string.IsNullOrEmpty(filtro))
			{
				sql.Append("AND " + filtro);
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar apenas os campos de toleração dentro do calculo
		/// Esse calculo é usado para preencher as batidas de forma individual, portanto
		/// não é possível usar as toleração do horario ou do outro calculo para preencher os campos
		/// que não contem a tolerância
		/// </summary>
		private string RetornarConsultaSqlExtrasAutorizadas()
		{
			var sql = new StringBuilder();

			sql.Append("SELECT data, funcionario_id, extras_autorizadas ");
			sql.Append("FROM calculos ");
			sql.Append("WHERE extras_autorizadas IS NOT NULL");

			// The dismissal filter is not applied here. Only the start date limits these rows.
			if (ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
			{
				sql.Append(" AND data >= " + _conexao.DataSQL(this.ExportacaoFiltros.DataInicial));
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os equipamentos
		/// </summary>
		private string RetornarConsultaSqlEquipamentos()
		{
			var sql = new StringBuilder();

			// dados principais do equipamento
			sql.Append("SELECT e.*, ");
			sql.Append("       em.cnpj AS cnpj_cpf ");

			sql.Append("FROM ((equipamentos e  ");
			sql.Append("LEFT JOIN empresas em ON em.id = e.empresa_id)) ");

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os dados de equipamentos - empresas (com agrupamento por CNPJ)
		/// </summary>
		private string RetornarConsultaSqlEquipamentoEmpresas(string nomeEquipamento)
		{
			var sql = new StringBuilder();

			// dados principais do equipamento empresa
			sql.Append("SELECT DISTINCT em.CNPJ ");
			sql.Append("FROM ((equips_empresas ee ");
			sql.Append("INNER JOIN empresas em ");
			sql.Append("   on em.id = ee.empresa_id) ");
			sql.Append("INNER JOIN equipamentos eq ");
			sql.Append("   on eq.id = ee.equipamento_id) ");
			// The single quote is doubled so a name such as "Sala D'Ouro" stays one string
			// literal. A null name becomes an empty literal.
			sql.Append("WHERE eq.descricao = '" + (nomeEquipamento ?? string.Empty).Replace("'", "''") + "'");

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os dados de eventos - registros
		/// </summary>
		private string RetornarConsultaSqlEventoRegistro()
		{
			var sql = new StringBuilder();

			// dados principais do evento registro
			sql.Append("SELECT er.id, e.descricao AS EventoDescricao, f.n_pis AS FuncionarioNPis, ");
			sql.Append("       er.data, er.obs, er.quantidade, er.unidade, er.total ");
			sql.Append("FROM (((eventos_registros er ");
			sql.Append("INNER JOIN eventos e on e.id=er.evento_id)");
			sql.Append("INNER JOIN funcionarios f on f.id=er.funcionario_id))");

			bool jaExecutouWhere = false;

			// filtra funcionários demitidos
			if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
			{
				sql.Append("WHERE f.demissao IS NULL AND f.invisivel = " + _conexao.BooleanSQL(false));
				jaExecutouWhere = true;
			}

			// filtra data inicial do batimento se o periodo personalizado estiver marcado
			if (ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
			{
				sql.Append(jaExecutouWhere ? " AND " : "WHERE ");
				sql.Append("er.data >= " + _conexao.DataSQL(this.ExportacaoFiltros.DataInicial));
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os campos de extras especiais
		/// dentro do calculo
		/// </summary>
		private string RetornarConsultaSqlExtrasEspeciais()
		{
			var sql = new StringBuilder();

			sql.Append("SELECT b.data, b.funcionario_id, esp.* ");
			sql.Append("FROM ((batidas b INNER JOIN extras_especiais esp ON b.extra_especial_id = esp.id) ");
			sql.Append("INNER JOIN funcionarios f ON b.funcionario_id = f.id) ");

			bool jaExecutouWhere = false;

			if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
			{
				sql.Append("WHERE f.demissao IS NULL AND f.invisivel = " + _conexao.BooleanSQL(false));
				jaExecutouWhere = true;
			}

			if (ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
			{
				sql.Append(jaExecutouWhere ? " AND " : "WHERE ");
				sql.Append("b.data >= " + _conexao.DataSQL(this.ExportacaoFiltros.DataInicial));
			}

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar as empresas vinculadas
		/// ao feriado informado
		/// </summary>
		private string RetornarConsultaSqlFeriadosEmpresas(int feriadoId)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT fe.empresa_id, e.CNPJ ");
			sql.Append("FROM (feriados_empresas fe ");
			sql.Append("INNER JOIN empresas e ");
			sql.Append("   on e.id = fe.empresa_id) ");
			sql.Append($"WHERE fe.feriado_id = {feriadoId}");

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar os departamentos vinculados
		/// ao feriado informado
		/// </summary>
		private string RetornarConsultaSqlFeriadosDepartamentos(int feriadoId)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT fd.departamento_id, d.descricao ");
			sql.Append("FROM (feriados_departamentos fd ");
			sql.Append("INNER JOIN departamentos d ");
			sql.Append("   on d.id = fd.departamento_id) ");
			sql.Append($"WHERE fd.feriado_id = {feriadoId}");

			return sql.ToString();
		}

		/// <summary>
		/// Retorna a consulta para pegar as cidades vinculadas
		/// ao feriado informado
		/// </summary>
		private string RetornarConsultaSqlFeriadosCidades(int feriadoId)
		{
			var sql = new StringBuilder();

			sql.Append("SELECT fc.cidade_id, c.descricao ");
			sql.Append("FROM (feriados_cidades fc ");
			sql.Append("INNER JOIN cidades c ");
			sql.Append("   on c.id = fc.cidade_id) ");
			sql.Append($"WHERE fc.feriado_id = {feriadoId}");

			return sql.ToString();
		}

		#region Parâmetros

		private string BuscarCnpjEmpresaPrincipal()
		{
			// The trailing 1 is passed to PreparaSelectComando together with the query. Only the
			// first cell of the first row is read. Company 1 is the program's own entry; with no
			// other company there is no main CNPJ.
			_conexao.PreparaSelectComando("SELECT cnpj FROM empresas WHERE id > 1 ORDER BY id", 1);
			var tabela = _conexao.RetornaSelectComando();
			return tabela.Rows.Count > 0 ? tabela.Rows[0][0].ToString() : null;
		}

		/// <summary>
		/// Schedules are read as weekly here. Monthly schedules are found through
		/// RetornarConsultaSqlFuncionariosEmEscalaMensal.
		/// </summary>
		private DTOs.HorarioDTO BuscarDadosHorario(System.Data.DataRow linha)
		{
			return new DTOs.HorarioDTO()
			{
				Numero = linha["numero"].SafeInt(),
				Descricao = linha["nome"].ToString(),
				Tipo = DTOs.HorarioDTO.TipoHorario.Semanal
			};
		}

		/// <summary>
		/// When a horario is passed, the number of the schedule whose options it copies is also
		/// written into that horario. Otherwise only the options object is filled.
		/// </summary>
		private DTOs.HorarioOpcoesDTO BuscarOpcoesHorario(System.Data.DataRow linha, bool usaPreencherFolga, DTOs.HorarioDTO horario = null)
		{
			if (horario != null && linha["copiar_de"] != DBNull.Value)
			{
				horario.HorarioIdCopiaOpcoes = linha["copiar_de"].SafeInt();
			}

			var opcoes = new DTOs.HorarioOpcoesDTO()
			{
				HorarioNumero = linha["numero"].SafeInt(),

				ToleranciaArtigo58 = linha["fixar_tol_extras_faltas"].SafeBool(),
				LimiteMinimoDeFaltasNoDiaMinutos = linha["minimo_faltas"].SafeInt(),
				LimiteMinimoDeExtrasNoDiaMinutos = linha["minimo_extras"].SafeInt(),

				UsaToleranciaEspecifica = linha["tolerancia_especifica"].SafeBool(),
				NaoCalcularNenhumaHoraNoturna = linha["sem_hora_noturna"].SafeBool(),
				ConsiderarFeriadosComoHoraExtra = linha["considerar_feriados"].SafeBool(),
				IncluirIntervaloNoAdicionalNoturno = linha["not_somar_intervalo"].SafeBool(),
				SinalizarEmVermelhoAlmocosCurtos = linha["avisar_almoco_curto"].SafeBool(),
				PreencherFaltasQuandoDiaEstiverEmBranco = linha["preencher_faltas"].SafeBool(),
				SepararHorasNoturnasDeHorasNormais = linha["separar_normais_not"].SafeBool(),
				DesconsiderarNeutroQuandoHouverBatidasNoDia = linha["desconsiderar_neutro"].SafeBool(),
				IgnorarLimiteMinimoCasoBatidaGerarFaltasSuperiorATolerancia = linha["ft_superior_limite"].SafeBool(),
				DescontarToleranciaDasHorasExtras = linha["descontar_t_extra"].SafeBool(),
				CalcularFaltasSomenteParaDiaInteiro = linha["falta_inteira"].SafeBool(),
				CompletarBatidasFaltantes = linha["completar_batidas"].SafeBool(),
				AlocarHorario24Horas = linha["alocar_horario_24"].SafeBool(),
				NaoDescontarFaltasDeNormais = linha["nao_desc_faltas"].SafeBool(),
				CalcularNoturnasIndependenteCompensado = linha["not_sem_comp"].SafeBool(),
				CalcularBatidasIntermediarias = linha["intermediarias"].SafeBool(),
				NaoCalcularHorasFaltaBatidasIntermediarias = linha["intermediarias_nfalta"].SafeBool(),
				CalcularHorasInItinere = linha["initinere"].SafeBool(),
				SomarHorasInItinereNormais = linha["somar_initinere"].SafeBool(),
				CalcularHorasInItinereIninterruptas = linha["itinere_ininterrupta"].SafeBool(),
				ColunasRefeicao = (DTOs.HorarioOpcoesDTO.TipoColunasRefeicao)((byte)linha["grupo_almoco_livre"].SafeInt())
			};

			// These tolerance fields are read only when the article 58 tolerance is off. When it
			// is on, they keep their default values. The exception is ft_superior_limite, which
			// was already set from the row above.
			if (!opcoes.ToleranciaArtigo58)
			{
				opcoes.QualquerMinutoAdiantadoComoExtra = linha["somar_adiantado"].SafeBool();
				opcoes.IgnorarLimiteMinimoCasoBatidaGerarExtrasSuperiorATolerancia = linha["ex_superior_limite"].SafeBool();
				opcoes.QualquerMinutoAtrasadoComoFalta = linha["descontar_atrasado"].SafeBool();
				opcoes.IgnorarLimiteMinimoCasoBatidaGerarFaltasSuperiorATolerancia = linha["ft_superior_limite"].SafeBool();
				opcoes.DescontarToleranciaDasHorasFaltas = linha["descontar_t_falta"].SafeBool();
				opcoes.SubstituirBatidasAbaixoDasTolerancias = linha["substituir_tol"].SafeBool();

				// A null tolerance column means the feature is off. Any value, including 0, turns
				// it on.
				if (linha["tolerancia_almoco"] != DBNull.Value)
				{
					opcoes.UsarToleranciaRefeicoes = true;
					opcoes.ToleranciaRefeicoesMinutos = linha["tolerancia_almoco"].SafeInt();
				}
			}

			if (linha["t_carga_superior"] != DBNull.Value)
			{
				opcoes.UsarTempoMaisMenosCargaSuperior = true;
				// The percentage is parsed from the column's text, so it depends on how the
				// current culture formats the decimal separator.
				opcoes.PercentualCargaUsarTempoMaisMenosMinutos = float.Parse(linha["t_carga_superior"].ToString());
			}

			if (linha["ad_noturno_ini"] != DBNull.Value)
			{
				// The column stores minutes, which are converted to a time of day, so 1320 becomes
				// 22:00.
				opcoes.PeriodoEspecialAdicionalNoturnoInicio = Utils.TransformarMinutosParaHora(linha["ad_noturno_ini"].SafeInt());
			}

			if (linha["ad_noturno_fim"] != DBNull.Value)
			{
				opcoes.PeriodoEspecialAdicionalNoturnoFim = Utils.TransformarMinutosParaHora(linha["ad_noturno_fim"].SafeInt());
			}

			// Only one compensation type is chosen, with daily first, then weekly, then monthly.
			// If all three are null or false, Compensacao keeps its default value.
			if (linha["carga_diaria"] != DBNull.Value && linha["carga_diaria"].SafeBool())
			{
				opcoes.Compensacao = DTOs.HorarioOpcoesDTO.TipoCompensacao.Diaria;
			}
			else if (linha["carga_semanal"] != DBNull.Value && linha["carga_semanal"].SafeBool())
			{
				opcoes.Compensacao = DTOs.HorarioOpcoesDTO.TipoCompensacao.Semanal;
			}
			else if (linha["carga_mensal"] != DBNull.Value && linha["carga_mensal"].SafeBool())
			{
				opcoes.Compensacao = DTOs.HorarioOpcoesDTO.TipoCompensacao.Mensal;
			}

			// Any non-null value turns on automatic days off, and the value is used as the count.
			if (linha["folgas_automaticas"] != DBNull.Value)
			{
				opcoes.PermitirFolgasAutomaticas = true;
				opcoes.QuantidadeFolgasAutomaticas = linha["folgas_automaticas"].SafeInt();
			}

			int cargaEmMinutos = linha["carga"].SafeInt();

			// A load of 0, or a value SafeInt turns into 0, means the load is set automatically.
			// Any other value, such as 480, becomes a time of 08:00.
			if (cargaEmMinutos == 0)
			{
				opcoes.DefinirCargaAutomaticamente = true;
			}
			else
			{
				opcoes.Carga = Utils.TransformarMinutosParaHora(cargaEmMinutos);
			}

			opcoes.ListaHorasSobreAviso = BuscarListaHorasSobreAviso(linha["numero"].SafeInt());
			opcoes.ListaHorasInItinere = BuscarListaHorasInItinere(linha["numero"].SafeInt()).ToList();

			// This runs last so that it overrides preencher_faltas from the row and marks blank
			// days as days off.
			if (usaPreencherFolga)
			{
				opcoes.PreencherFaltasQuandoDiaEstiverEmBranco = true;
				opcoes.TipoPreencherQuandoDiaEstiverEmBranco = DTOs.HorarioOpcoesDTO.TipoPreencherDiaEmBranco.Folga;
			}

			return opcoes;
		}

		#endregion
	}
}
