/*
 * Reads a schedule's stored configuration from several database tables through _conexao and turns
 * each result row into the matching DTO. Each lookup filters on a schedule number, taken either
 * from a passed row's "numero" column or from an argument. Null columns leave DTO properties at
 * their defaults. Stored day codes are remapped to the exported numbering, and a missing
 * configuration row is replaced by a default object rather than null. The extra-hours and rest
 * lookups can also write "copia_horario_num" back onto a caller's HorarioDTO. The band lookup
 * relies on the two day-mapping helpers and on CorrigirFaixasExtras, which adds a default entry
 * for every day type with no row.
 */
using ExportadorPontoWeb.DTOs;
using Galnelia.DBA;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;

namespace ExportadorPontoWeb
{
    public partial class ExportacaoBancoDeDados
    {
        /// <summary>
        /// Returns one DTO per calculos_dias row for the schedule in linha["numero"], in the order
        /// the table returns them. An empty result gives an empty list, not null.
        /// </summary>
        private ICollection<HorarioColunasDiasDTO> BuscarListaColunasEmDia(DataRow linha)
        {
            var lista = new List<HorarioColunasDiasDTO>();
            // The number is read from the passed schedule row and interpolated as an integer into
            // the SQL filter.
            var numero = linha["numero"].SafeInt();

            using (var tabela = _conexao.RetornaTabela($"select * from calculos_dias where horario_num = {numero}", 0))
            {
                foreach (DataRow r in tabela.Rows)
                {
                    var item = new HorarioColunasDiasDTO
                    {
                        NomeColunaCalculos = r["coluna"].ToString(),
                        NomeColunaEmDia = r["nome"].ToString(),
                        CasasDecimais = r["casas"].SafeInt(),
                        TipoArredondamento = (HorarioColunasDiasDTO.TipoArredondamentoEnum)r["arredondamento"].SafeInt(),
                    };

                    // The ratio fields are assigned only when the column is non-null, so a null
                    // ratio keeps the DTO's default value.
                    if (r["razao_minimo"] != System.DBNull.Value)
                        item.RelacaoHoraMinutos = r["razao_minimo"].SafeInt();

                    if (r["razao_tolerancia"] != System.DBNull.Value)
                        item.RelacaoHoraMinutosTolerancia = r["razao_tolerancia"].SafeInt();

                    lista.Add(item);
                }
            }

            return lista;
        }

        /// <summary>
        /// This is an iterator. The query runs only when the caller starts enumerating, and it runs
        /// again on every enumeration. The table is disposed when enumeration ends or the
        /// enumerator is disposed.
        /// </summary>
        private IEnumerable<HorarioHorasInItinereDTO> BuscarListaHorasInItinere(int horarioNumero)
        {
            // The rows are ordered by "ordem", so items come out in ascending Ordem regardless of
            // storage order.
            using (var tabelaHorasInItinere = _conexao.RetornaTabela($"select ordem, normais, initinere from horarios_initinere where horario_num = {horarioNumero} order by ordem", 0))
            {
                foreach (DataRow r in tabelaHorasInItinere.Rows)
                {
                    yield return new HorarioHorasInItinereDTO
                    {
                        Ordem = r["ordem"].SafeInt(),
                        HorasDia = r["normais"].SafeInt().MinutesToHour(),
                        HorasInItinere = r["initinere"].SafeInt().MinutesToHour()
                    };
                }
            }
        }

        /// <summary>
        /// Builds one on-call entry per horarios_sobre_aviso row for the given schedule. The start
        /// and end times are copied as text without any conversion.
        /// </summary>
        private List<HorarioHorasSobreAvisoDTO> BuscarListaHorasSobreAviso(int horarioNumero)
        {
            var lista = new List<HorarioHorasSobreAvisoDTO>();
            using (var tabelaDiasSobreAviso = _conexao.RetornaTabela($"select * from horarios_sobre_aviso where horario_num = {horarioNumero}", 0))
            {
                foreach (DataRow r in tabelaDiasSobreAviso.Rows)
                {
                    var diaSemana = r["dia_semana"].SafeInt();
                    // The stored day uses 7 for Sunday, but DayOfWeek uses 0. So 7 becomes 0
                    // (Sunday), and 1 through 6 are cast directly, for example 3 to Tuesday.
                    if(diaSemana == 7)
                        diaSemana = 0;

                    lista.Add(new HorarioHorasSobreAvisoDTO
                    {
                        DiaSemana = (DayOfWeek)diaSemana,
                        HoraInicio = r["inicio"].ToString(),
                        HoraFim = r["fim"].ToString()
                    });
                }
            }

            return lista;
        }

        /// <summary>
        /// Reads only the first "valores" row of the schedule. When there is none, it returns an
        /// object carrying just HorarioNumero and leaves the optional horario untouched.
        /// </summary>
        private HorarioExtrasDTO BuscarExtrasHorario(DataRow linha, HorarioDTO horario = null)
        {
            var numero = linha["numero"].SafeInt();
            var extras = new HorarioExtrasDTO();

            using (var tabela = _conexao.RetornaTabela($"select * from valores where horario_num = {numero}", 0))
            {
                if (tabela.Rows.Count == 0)
                    return new HorarioExtrasDTO() { HorarioNumero = numero };

                var r = tabela.Rows[0];

                // When the caller passes a HorarioDTO and the row names a copy source, that number
                // is written onto the caller's object as a side effect.
                if (horario != null && r["copia_horario_num"] != System.DBNull.Value)
                    horario.HorarioIdCopiaExtras = r["copia_horario_num"].SafeInt();

                extras.HorarioNumero = numero;
                extras.Acumulo = (HorarioExtrasDTO.TipoAcumulo)r["acumulo"].SafeInt();
                extras.AgruparExtras = r["agrupar_extras"].SafeBool();
                extras.SomenteGrupoExtras = r["grupo_extra"].SafeBool();
                extras.MultiplicarExtrasPeloPercentual = r["multiplicar_percentual"].SafeBool();
                extras.HabilitarMultiplicadorFaixaBancoHoras = r["bh_usar_multiplicador"].SafeBool();
                extras.MultiplicarSomenteSaldoPositivo = r["bh_usar_multi_somen_saldo_posi"].SafeBool();
                extras.SepararSomatoriaAposMeiaNoite = r["dividir_extras_noite"].SafeBool();
                extras.NaoDividirExtrasEmDomingos = r["nao_dividir_domingo"].SafeBool();
                extras.NaoDividirExtrasEmFeriados = r["nao_dividir_feriado"].SafeBool();
                extras.DividirJornadaQuandoHouverFolga = r["dividir_jornada_extra"].SafeBool();
                extras.NaoDividirJornadaEmFeriados = r["d_jornada_nao_feriado"].SafeBool();
                extras.NaoDividirJornadaEmFolgas = r["d_jornada_nao_folga"].SafeBool();

                // Authorized extras are converted from minutes to hour text. The control flag
                // becomes true whenever the column is non-null, and both stay at their defaults
                // otherwise.
                if (r["extras_autorizadas"] != System.DBNull.Value)
                {
                    extras.QuantidadeExtrasAutorizadas = Utils.TransformarMinutosParaHora(r["extras_autorizadas"].SafeInt());
                    extras.ControleHorasExtrasAutorizadas = r["extras_autorizadas"] != System.DBNull.Value;
                }


                // When the column is null, DescontarFaltasExtras keeps its unset state, which the
                // HasValue check further down relies on.
                if (r["desc_faltas_extras"] != System.DBNull.Value)
                    extras.DescontarFaltasExtras = (HorarioExtrasDTO.TipoDescontoFaltaExtras)r["desc_faltas_extras"].SafeInt();

                // A non-null "interjornada" turns the feature on. The banked-hours separation flag
                // then mirrors the plain separation flag instead of having a column of its own.
                if (r["interjornada"] != System.DBNull.Value)
                {
                    extras.UsarInterjornada = true;
                    extras.Interjornada = Utils.TransformarMinutosParaHora(r["interjornada"].SafeInt());
                    extras.InterjornadaSeparada = r["interjornada_separada"].SafeBool();
                    extras.InterjornadaSeparadaBancoHoras = extras.InterjornadaSeparada;
                }

                // Campos Extras não separadas noturnas e não separadas dos intervalos.
                extras.SepararExtrasNoturnasDeExtrasNormais = r["separar_ex_noturnas"].SafeBool();
                extras.SepararExtrasIntervalosDeExtrasNormais = r["separar_ex_intervalo"].SafeBool();

                // This check must run after both source fields are filled. Night-absence
                // discounting is set only when a discount type exists and night extras are
                // separated; otherwise the property keeps its default.
                if (extras.DescontarFaltasExtras.HasValue && extras.SepararExtrasNoturnasDeExtrasNormais)
                    extras.DescontarFaltasExtrasNoturnas = true;

                return extras;
            }
        }

        /// <summary>
        /// Reads the first "descansos" row for the schedule into a rest DTO. The optional horario
        /// receives the copy source number, and usaEspecialBradaNexNormetra is copied into
        /// ExibirColunasDSRNoturno.
        /// </summary>
        private HorarioDescansoDTO BuscarDescansoHorario(DataRow linha, HorarioDTO horario = null, bool usaEspecialBradaNexNormetra = false)
        {
            var numero = linha["numero"].SafeInt();

            using (var tabela = _conexao.RetornaTabela($"select * from descansos where horario_num = {numero}", 0))
            {
                var descanso = new HorarioDescansoDTO
                {
                    Faixas = new List<HorarioDescansoFaixaDTO>()
                };

                // With no configuration row, a Variavel rest is returned with zeroed "00:00" limit
                // and value and an empty band list, so callers never receive null.
                if (tabela.Rows.Count == 0)
                {
                    return new HorarioDescansoDTO
                    {
                        Tipo = HorarioDescansoDTO.TipoDescanso.Variavel,
                        HorarioNumero = numero,
                        LimiteHorasFaltas = "00:00",
                        ValorDescanso = "00:00",
                        Faixas = new List<HorarioDescansoFaixaDTO>(),
                    };
                }

                var r = tabela.Rows[0];

                if (horario != null && r["copia_horario_num"] != System.DBNull.Value)
                    horario.HorarioIdCopiaDescanso = r["copia_horario_num"].SafeInt();

                descanso.HorarioNumero = numero;
                // LimiteHorasFaltas is copied as text here, but the Variavel branch below
                // overwrites it.
                descanso.LimiteHorasFaltas = r["limite_faltas"].ToString();
                descanso.DescontarFeriadosCasoFaltas = r["descontar_feriados"].SafeBool();
                descanso.DescontarAtrasosEFaltasDSR = r["incluir_atrasos_desconto"].SafeBool();
                descanso.NaoDescontarAntesAdmissao = r["nao_descontar_admissao"].SafeBool();
                // valor_dsr is stored in minutes and converted to hour text.
                descanso.ValorDescanso = Utils.TransformarMinutosParaHora(r["valor_dsr"].SafeInt());
                descanso.NaoDescontarDuranteAfastamento = r["nao_descontar_afastamento"].SafeBool();
                descanso.FeriadoDomingoApenasUmDescanso = r["nao_descontar_feriado_domingo"].SafeBool();
                descanso.IndicarDescansoCalculos = r["dsr_especial"].SafeBool();
                descanso.ExibirColunasDSRNoturno = usaEspecialBradaNexNormetra;

                // Only the text "0" selects Variavel, and any other value, including a null
                // column, selects Automatico.
                if (r["tipo"].ToString() == "0")
                {
                    descanso.Tipo = HorarioDescansoDTO.TipoDescanso.Variavel;
                    descanso.LimiteHorasFaltas = "00:00"; //Isso era para ser teoricamente Nulo, mas tem um bug no Ponto Web onde deve ser 00:00
                }
                else
                {
                    descanso.Tipo = HorarioDescansoDTO.TipoDescanso.Automatico;
                }

                // Código para pegar a descrição e os valores para as faixas
                int cDesconto = 0;
                int oAtual = 1;

                // Example: the first accepted iteration (i = 1) reads f00 and d00 as Ordem 1, and
                // the next reads f01 and d01 as Ordem 2.
                for (int i = 0; i < EQUIPAMENTO_HENRYPRIMME_ACESSO_ARGOS; i++)
                {
                    if (i >= 1 && i <= EQUIPAMENTO_HENRYPRISMA_SF)
                    {
                        // A band is added only when its limit column is non-null. The counters
                        // still advance on a skipped band, so a missing f01 leaves Ordem 2 unused
                        // and the next band keeps Ordem 3.
                        if (r["f" + cDesconto.ToString("D2")] != System.DBNull.Value)
                            descanso.Faixas.Add(new HorarioDescansoFaixaDTO
                            {
                                Ordem = oAtual,
                                Limite = r["f" + cDesconto.ToString("D2")].ToString(),
                                Desconto = r["d" + cDesconto.ToString("D2")].ToString(),
                            });

                        oAtual++;
                        cDesconto++;
                    }
                }

                if (r["config_feriado"] != null)
                {
                    // "0" to "3" map to Sempre, Dominical, DominicalSemanal and Nunca. Any other
                    // text leaves IncluirFeriado at its default.
                    switch (r["config_feriado"].ToString())
                    {
                        case "0":
                            descanso.IncluirFeriado = HorarioDescansoDTO.TipoInclusaoFeriado.Sempre;
                            break;
                        case "1":
                            descanso.IncluirFeriado = HorarioDescansoDTO.TipoInclusaoFeriado.Dominical;
                            break;
                        case "2":
                            descanso.IncluirFeriado = HorarioDescansoDTO.TipoInclusaoFeriado.DominicalSemanal;
                            break;
                        case "3":
                            descanso.IncluirFeriado = HorarioDescansoDTO.TipoInclusaoFeriado.Nunca;
                            break;
                        default:
                            break;
                    }
                }

                return descanso;
            }
        }

        /// <summary>
        /// Builds one band group per "faixas" row for the schedule. It then calls
        /// CorrigirFaixasExtras so every day type appears at least once in the returned list.
        /// </summary>
        private List<HorarioFaixasDTO> BuscarFaixasExtrasHorario(DataRow linha)
        {
            var faixasPorDia = new List<HorarioFaixasDTO>();
            var numero = linha["numero"].SafeInt();

            using (var tabela = _conexao.RetornaTabela($"select * from faixas where horario_num = {numero}", 0))
            {
                foreach (DataRow r in tabela.Rows)
                {
                    var diaSemana = r["dia_semana"].SafeInt();
                    if (diaSemana == 11)
                        // Código para pegar os valores de faixas dias trabalhados que foi alterado quando foi implementado o Dia de Compensação,
                        // para evitar os problemas de seguir com o dia de compensação enquanto day of week, já que a implementação no desktop foi na mesma tabela do dia de trabalho
                        continue;

                    var horarioFaixaDTO = new HorarioFaixasDTO
                    {
                        Faixas = new List<HorarioFaixasItemDTO>()
                    };

                    horarioFaixaDTO.HorarioNumero = numero;
                    // The stored code goes through RetornarTipoDiaSemanaPontoWeb. Since code 11
                    // never reaches this line, codes above 11 are shifted down by one there.
                    horarioFaixaDTO.DiaSemana = RetornarTipoDiaSemanaPontoWeb(diaSemana);
                    horarioFaixaDTO.IgnorarMultiplicacaoExtrasDesteGrupo = r["ignorar_mult"].SafeBool();
                    // The control mode is cast directly from the stored integer.
                    horarioFaixaDTO.Controle = (HorarioFaixasDTO.TipoControle)r["controle"].SafeInt();

                    // The special weekday is mapped only when present, using the 2-to-8 coding of
                    // RetornarDiaEspecialPontoWeb.
                    if (r["dia_especial"] != System.DBNull.Value)
                        horarioFaixaDTO.DiaEspecial = RetornarDiaEspecialPontoWeb(r["dia_especial"].SafeInt());

                    int coluna = 0;
                    int ordemAtual = 1;

                    // The body runs only for i from 5 through 14. That is ten passes, which read
                    // columns v0 through v9 and give them Ordem 1 through 10.
                    for (int i = 0; i < 15; i++)
                    {
                        if (i >= 5 && i <= 15)
                        {
                            // A band is added only when its hours column vN is non-null. Its
                            // percentage ("perN") and bank ("bcoN") columns are optional and set
                            // only when non-null.
                            if (r["v" + coluna.ToString()] != System.DBNull.Value)
                            {
                                var faixa = new HorarioFaixasItemDTO
                                {
                                    Ordem = ordemAtual,
                                    Horas = float.Parse(r["v" + coluna.ToString()].ToString()),
                                };

                                if (r["per" + coluna.ToString()] != System.DBNull.Value)
                                    faixa.Coluna = float.Parse(r["per" + coluna.ToString()].ToString());

                                if (r["bco" + coluna.ToString()] != System.DBNull.Value)
                                    faixa.ColunaBancoHoras = float.Parse(r["bco" + coluna.ToString()].ToString());

                                horarioFaixaDTO.Faixas.Add(faixa);

                            }

                            // Order and column advance even when vN is null, so each band keeps
                            // the Ordem of its column position. For example, a null v1 leaves v2
                            // as Ordem 3.
                            ordemAtual++;
                            coluna++;
                        }
                    }

                    faixasPorDia.Add(horarioFaixaDTO);
                }

                // This runs after all rows are read, so the defaults are added only for day types
                // that no real row covered.
                CorrigirFaixasExtras(faixasPorDia, numero);
            }

            return faixasPorDia;
        }

        /// <summary>
        /// Maps each given row to one day item in the same order. The shared opcoes control
        /// tolerance overrides and load (Carga) handling.
        /// </summary>
        private List<HorarioItemDTO> BuscarDiasHorario(List<DataRow> horarioFaixas, HorarioOpcoesDTO opcoes)
        {
            var itens = new List<HorarioItemDTO>();

            foreach (DataRow r in horarioFaixas)
                itens.Add(PreencheDadosDiaHorario(opcoes, r));

            return itens;
        }

        /// <summary>
        /// Builds one day of the schedule from a row. Start and end times are taken only on normal
        /// days, and "24:00" is rewritten as "00:00".
        /// </summary>
        private static HorarioItemDTO PreencheDadosDiaHorario(HorarioOpcoesDTO opcoes, DataRow linhaHorario)
        {
            var itensHorarioDto = new HorarioItemDTO
            {
                Neutro = linhaHorario["neutro"].SafeBool(),
                SomarT = linhaHorario["somar_t"].SafeBool(),
                HorarioNumero = linhaHorario["numero"].SafeInt(),
                Fechamento = linhaHorario["fechamento"].SafeInt(),
                Compensado = linhaHorario["compensado"].SafeBool(),
                ToleranciaExtra = linhaHorario["t_extra"].SafeInt(),
                ToleranciaFalta = linhaHorario["t_falta"].SafeInt(),
                AlmocoLivre = linhaHorario["almoco_livre"].SafeBool()
            };

            // When the Article 58 tolerance option is on, the row's own extra and absence
            // tolerances are replaced with 5 on every day.
            if (opcoes.ToleranciaArtigo58)
            {
                itensHorarioDto.ToleranciaExtra = 5;
                itensHorarioDto.ToleranciaFalta = 5;
            }

            // The stored day is shifted down by one, so 1 becomes 0 and 7 becomes 6.
            itensHorarioDto.DiaSemana = linhaHorario["dia_semana"].SafeInt() - 1;

            // "extra" is checked first, so a row marked as both extra and folga becomes Extra. A
            // row with neither flag keeps the default TipoDia.
            if (linhaHorario["extra"].SafeBool())
                itensHorarioDto.TipoDia = HorarioItemDTO.TipoDiaSemana.Extra;
            else if (linhaHorario["folga"].SafeBool())
                itensHorarioDto.TipoDia = HorarioItemDTO.TipoDiaSemana.Folga;

            // On extra or day-off days, every entry and exit time below is skipped and Carga is
            // never set, even when the columns hold values.
            bool folgaOuExtra = linhaHorario["extra"].SafeBool() || linhaHorario["folga"].SafeBool();

            if (linhaHorario["grupo_extras"] != System.DBNull.Value)
                itensHorarioDto.GrupoDeExtra = Convert.ToInt32(linhaHorario["grupo_extras"]);

            if (linhaHorario["acrescimo"] != System.DBNull.Value)
                itensHorarioDto.Acrescimo = linhaHorario["acrescimo"].ToString();

            if (linhaHorario["saida1"] != System.DBNull.Value && !folgaOuExtra)
            {
                var saida1 = linhaHorario["saida1"].ToString();
                // The same pattern repeats for every slot: a null column leaves the slot unset,
                // and "24:00" is stored as "00:00".
                itensHorarioDto.Saida1 = saida1 == "24:00" ? "00:00" : saida1;
            }

            if (linhaHorario["saida2"] != System.DBNull.Value && !folgaOuExtra)
            {
                var saida2 = linhaHorario["saida2"].ToString();
                itensHorarioDto.Saida2 = saida2 == "24:00" ? "00:00" : saida2;
            }

            if (linhaHorario["saida3"] != System.DBNull.Value && !folgaOuExtra)
            {
                var saida3 = linhaHorario["saida3"].ToString();
                itensHorarioDto.Saida3 = saida3 == "24:00" ? "00:00" : saida3;
            }

            if (linhaHorario["saida4"] != System.DBNull.Value && !folgaOuExtra)
            {
                var saida4 = linhaHorario["saida4"].ToString();
                itensHorarioDto.Saida4 = saida4 == "24:00" ? "00:00" : saida4;
            }

            if (linhaHorario["saida5"] != System.DBNull.Value && !folgaOuExtra)
            {
                var saida5 = linhaHorario["saida5"].ToString();
                itensHorarioDto.Saida5 = saida5 == "24:00" ? "00:00" : saida5;
            }

            if (linhaHorario["entrada1"] != System.DBNull.Value && !folgaOuExtra)
            {
                var entrada1 = linhaHorario["entrada1"].ToString();
                itensHorarioDto.Entrada1 = entrada1 == "24:00" ? "00:00" : entrada1;
            }

            if (linhaHorario["entrada2"] != System.DBNull.Value && !folgaOuExtra)
            {
                var entrada2 = linhaHorario["entrada2"].ToString();
                itensHorarioDto.Entrada2 = entrada2 == "24:00" ? "00:00" : entrada2;
            }

            if (linhaHorario["entrada3"] != System.DBNull.Value && !folgaOuExtra)
            {
                var entrada3 = linhaHorario["entrada3"].ToString();
                itensHorarioDto.Entrada3 = entrada3 == "24:00" ? "00:00" : entrada3;
            }

            if (linhaHorario["entrada4"] != System.DBNull.Value && !folgaOuExtra)
            {
                var entrada4 = linhaHorario["entrada4"].ToString();
                itensHorarioDto.Entrada4 = entrada4 == "24:00" ? "00:00" : entrada4;
            }

            if (linhaHorario["entrada5"] != System.DBNull.Value && !folgaOuExtra)
            {
                var entrada5 = linhaHorario["entrada5"].ToString();
                itensHorarioDto.Entrada5 = entrada5 == "24:00" ? "00:00" : entrada5;
            }

            // Only the text "2" marks a punch as PreAssinalado. Any other value, null included,
            // leaves the punch type at its default.
            if (linhaHorario["tipo_saida1"].ToString() == "2")
                itensHorarioDto.TipoSaida1 = HorarioItemDTO.TipoBatida.PreAssinalado;

            if (linhaHorario["tipo_saida2"].ToString() == "2")
                itensHorarioDto.TipoSaida2 = HorarioItemDTO.TipoBatida.PreAssinalado;

            if (linhaHorario["tipo_saida3"].ToString() == "2")
                itensHorarioDto.TipoSaida3 = HorarioItemDTO.TipoBatida.PreAssinalado;

            if (linhaHorario["tipo_saida4"].ToString() == "2")
                itensHorarioDto.TipoSaida4 = HorarioItemDTO.TipoBatida.PreAssinalado;

            if (linhaHorario["tipo_saida5"].ToString() == "2")
                itensHorarioDto.TipoSaida5 = HorarioItemDTO.TipoBatida.PreAssinalado;

            if (linhaHorario["tipo_entrada1"].ToString() == "2")
                itensHorarioDto.TipoEntrada1 = HorarioItemDTO.TipoBatida.PreAssinalado;

            if (linhaHorario["tipo_entrada2"].ToString() == "2")
                itensHorarioDto.TipoEntrada2 = HorarioItemDTO.TipoBatida.PreAssinalado;

            if (linhaHorario["tipo_entrada3"].ToString() == "2")
                itensHorarioDto.TipoEntrada3 = HorarioItemDTO.TipoBatida.PreAssinalado;

            if (linhaHorario["tipo_entrada4"].ToString() == "2")
                itensHorarioDto.TipoEntrada4 = HorarioItemDTO.TipoBatida.PreAssinalado;

            if (linhaHorario["tipo_entrada5"].ToString() == "2")
                itensHorarioDto.TipoEntrada5 = HorarioItemDTO.TipoBatida.PreAssinalado;

            // Carga is copied only when compensation is configured, the day is normal, and carga,
            // entrada1 and saida1 are all non-null. For example, a row with carga but no saida1
            // gets no Carga.
            if (opcoes.Compensacao.HasValue && linhaHorario["carga"] != System.DBNull.Value && linhaHorario["entrada1"] != System.DBNull.Value && linhaHorario["saida1"] != System.DBNull.Value && !folgaOuExtra)
                itensHorarioDto.Carga = Convert.ToInt32(linhaHorario["carga"]);

            return itensHorarioDto;
        }

        /// <summary>
        /// Turns each company row into an anonymous object whose "id" holds the raw CNPJ value. An
        /// empty table gives an empty list.
        /// </summary>
        private static List<object> PreencherEmpresasFeriado(DataTable tabelaEmpresasFeriado)
        {
            var listaEmpresasFeriado = new List<object>();

            for (var i = 0; i <= tabelaEmpresasFeriado.Rows.Count - 1; i++)
            {
                var empresa = tabelaEmpresasFeriado.Rows[i];
                listaEmpresasFeriado.Add(new
                {
                    id = empresa["CNPJ"]
                });
            }


            return listaEmpresasFeriado;
        }

        /// <summary>
        /// Each department row becomes an anonymous object whose "texto" holds the raw "descricao"
        /// value, in table order.
        /// </summary>
        private static List<object> PreencherDepartamentosFeriado(DataTable tabelaDepartamentosFeriado)
        {
            var listaDepartamentosFeriado = new List<object>();

            for (var i = 0; i <= tabelaDepartamentosFeriado.Rows.Count - 1; i++)
            {
                var departamento = tabelaDepartamentosFeriado.Rows[i];
                listaDepartamentosFeriado.Add(new
                {
                    texto = departamento["descricao"]
                });
            }


            return listaDepartamentosFeriado;
        }

        /// <summary>
        /// Each city row becomes an anonymous object with "texto" set from "descricao", in the same
        /// way as the department helper.
        /// </summary>
        private static List<object> PreencherCidadesFeriado(DataTable tabelaDepartamentosCidade)
        {
            var listaCidadesFeriado = new List<object>();

            for (var i = 0; i <= tabelaDepartamentosCidade.Rows.Count - 1; i++)
            {
                var cidade = tabelaDepartamentosCidade.Rows[i];
                listaCidadesFeriado.Add(new
                {
                    texto = cidade["descricao"]
                });
            }


            return listaCidadesFeriado;
        }

        /// <summary>
        /// Builds the specific-tolerance set from an already loaded table. UsaToleranciaEspecifica
        /// is set to true even when the table has no rows.
        /// </summary>
        private HorarioToleranciaEspecificaDTO BuscarToleranciasEspecificaHorario(DataTable tabelaToleranciasEspecificas)
        {
            var toleranciasEspecificas = new HorarioToleranciaEspecificaDTO
            {
                Tolerancias = new List<HorarioToleranciaEspecificaItemDTO>(),
                UsaToleranciaEspecifica = true
            };

            foreach (DataRow r in tabelaToleranciasEspecificas.Rows)
            {
                var tolerancia = new HorarioToleranciaEspecificaItemDTO();
                // Stored days go through a shift: minus one, 0 replaced by 7, then minus one
                // again. Traced, 2 gives 0 and 7 gives 5. Both 1 and 8 give 6, since 1 becomes 0,
                // then 7, then 6.
                var diaSemana = r["dia_semana"].SafeInt() - 1;

                if (diaSemana == 0)
                    diaSemana = 7;

                tolerancia.DiaSemana = diaSemana - 1;
                // Each de/ate bound is copied as text only when non-null, so an unset bound keeps
                // the DTO's default.
                if (r["e1_de"] != System.DBNull.Value) tolerancia.Entrada1De = r["e1_de"].ToString();
                if (r["e1_ate"] != System.DBNull.Value) tolerancia.Entrada1Ate = r["e1_ate"].ToString();
                if (r["e2_de"] != System.DBNull.Value) tolerancia.Entrada2De = r["e2_de"].ToString();
                if (r["e2_ate"] != System.DBNull.Value) tolerancia.Entrada2Ate = r["e2_ate"].ToString();
                if (r["e3_de"] != System.DBNull.Value) tolerancia.Entrada3De = r["e3_de"].ToString();
                if (r["e3_ate"] != System.DBNull.Value) tolerancia.Entrada3Ate = r["e3_ate"].ToString();
                if (r["e4_de"] != System.DBNull.Value) tolerancia.Entrada4De = r["e4_de"].ToString();
                if (r["e4_ate"] != System.DBNull.Value) tolerancia.Entrada4Ate = r["e4_ate"].ToString();
                if (r["e5_de"] != System.DBNull.Value) tolerancia.Entrada5De = r["e5_de"].ToString();
                if (r["e5_ate"] != System.DBNull.Value) tolerancia.Entrada5Ate = r["e5_ate"].ToString();
                if (r["s1_de"] != System.DBNull.Value) tolerancia.Saida1De = r["s1_de"].ToString();
                if (r["s1_ate"] != System.DBNull.Value) tolerancia.Saida1Ate = r["s1_ate"].ToString();
                if (r["s2_de"] != System.DBNull.Value) tolerancia.Saida2De = r["s2_de"].ToString();
                if (r["s2_ate"] != System.DBNull.Value) tolerancia.Saida2Ate = r["s2_ate"].ToString();
                if (r["s3_de"] != System.DBNull.Value) tolerancia.Saida3De = r["s3_de"].ToString();
                if (r["s3_ate"] != System.DBNull.Value) tolerancia.Saida3Ate = r["s3_ate"].ToString();
                if (r["s4_de"] != System.DBNull.Value) tolerancia.Saida4De = r["s4_de"].ToString();
                if (r["s4_ate"] != System.DBNull.Value) tolerancia.Saida4Ate = r["s4_ate"].ToString();
                if (r["s5_de"] != System.DBNull.Value) tolerancia.Saida5De = r["s5_de"].ToString();
                if (r["s5_ate"] != System.DBNull.Value) tolerancia.Saida5Ate = r["s5_ate"].ToString();

                toleranciasEspecificas.Tolerancias.Add(tolerancia);
            }

            return toleranciasEspecificas;
        }

        /// <summary>
        /// Maps a stored band-day code to the enum. 5 becomes Folgas and 4 becomes Especial. Any
        /// other code is cast directly, except that codes above 11 are first reduced by one, so 12
        /// becomes the enum value 11.
        /// </summary>
        private HorarioFaixasDTO.TipoDiaSemana RetornarTipoDiaSemanaPontoWeb(int dia)
        {
            if (dia == 5)
                return HorarioFaixasDTO.TipoDiaSemana.Folgas;
            else if (dia == 4)
                return HorarioFaixasDTO.TipoDiaSemana.Especial;
            else
            {
                if (dia > 11)
                    dia--;

                return (HorarioFaixasDTO.TipoDiaSemana)dia;
            }

        }

        /// <summary>
        /// Maps stored codes 2 through 8 to Monday through Sunday. Any other code falls back to
        /// Monday.
        /// </summary>
        private DayOfWeek RetornarDiaEspecialPontoWeb(int dia)
        {
            switch (dia)
            {
                case 2: return DayOfWeek.Monday;
                case 3: return DayOfWeek.Tuesday;
                case 4: return DayOfWeek.Wednesday;
                case 5: return DayOfWeek.Thursday;
                case 6: return DayOfWeek.Friday;
                case 7: return DayOfWeek.Saturday;
                case 8: return DayOfWeek.Sunday;
                default: return DayOfWeek.Monday;
            }
        }

        /// <summary>
        /// Appends a default group for each TipoDiaSemana value missing from the list. The default
        /// holds a single band with Ordem 1, zero hours and column 0. Groups that already exist are
        /// left unchanged.
        /// </summary>
        private void CorrigirFaixasExtras(List<HorarioFaixasDTO> lista, int horarioNumero)
        {
            foreach (HorarioFaixasDTO.TipoDiaSemana tipoDia in Enum.GetValues(typeof(HorarioFaixasDTO.TipoDiaSemana))) //Iterar todos os TipoDiaSemana
            {
                // existe is true when no group in the list has this day type, and in that case a
                // default is added.
                var existe = lista.All(x => x.DiaSemana != tipoDia);
                if (existe) //Caso a lista faixas principal não existe DiaSemana inserir valores default
                    lista.Add(new HorarioFaixasDTO
                    {
                        Faixas = new List<HorarioFaixasItemDTO>
                        {
                            new HorarioFaixasItemDTO
                            {
                                Ordem = 1,
                                Horas = 0,
                                Coluna = 0
                            }
                        },
                        HorarioNumero = horarioNumero,
                        DiaSemana = tipoDia
                    });
            }
        }
    }
}
