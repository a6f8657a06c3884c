/*
 * Turns database rows into export DTOs and builds the SQL text used to read employees and banco de
 * horas settings. GerarBatida maps one punch row into a BatidasDTO, resolving ids against
 * in-memory equipment and employee tables and a list of authorised extras.
 * GerarBancoHorasExtrasEspeciais runs two queries through the shared _conexao and returns per-day
 * values followed by Feriado and Folga entries. The three RetornarConsultaSql methods only compose
 * query strings, whose filters depend on ExportacaoFiltros.ExportarFuncionariosDemitidos and on
 * the false value text from _conexao.BooleanSQL. MostrarErrosIgnorados hands ListaErrosIgnorados
 * to ErrosIgnoradosEvent when it has entries.
 */
using Newtonsoft.Json;
using Galnelia.DBA;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Text;
using Galnelia.Autenticacao.Client;
using ExportadorPontoWeb.DTOs;
using ExportadorPontoWeb.Exportacao;
using Galnelia.DBA.Conexao;

namespace ExportadorPontoWeb
{
    public partial class ExportacaoBancoDeDados
    {
        /// <summary>
        /// Builds one BatidasDTO from a single punch row. Employee and equipment descriptions come
        /// from lookups by id in the two tables. The authorised-extras quantity comes from the
        /// first list entry with the same employee id and an exactly equal date. Every other field
        /// comes straight from the row's columns. Optional columns are copied only when not DBNull,
        /// so the DTO keeps its defaults for missing values. The ten punch times and their Memoria
        /// and Backup counterparts are rewritten by CorrigirHora only after all reading is done.
        /// </summary>
        private BatidasDTO GerarBatida(DataRow linhaBatida, DataTable tabelaEquipamentos, DataTable tabelaFuncionarios, List<ExtrasAutorizadasAuxiliar> listaExtrasAutorizadas)
        {
            // Rows.Contains and Rows.Find work only on a table with a primary key, so both tables
            // get one on their id column before any lookup. This changes the caller's tables and
            // is repeated on every call. Setting the key throws if an id column holds duplicate or
            // null values.
            tabelaEquipamentos.PrimaryKey = new DataColumn[] { tabelaEquipamentos.Columns["id"] };
            tabelaFuncionarios.PrimaryKey = new DataColumn[] { tabelaFuncionarios.Columns["id"] };

            BatidasDTO batida = new BatidasDTO();
            // When funcionario_id has no matching employee row, FuncionarioNPis and FuncionarioCpf
            // stay at their defaults instead of failing. Each Find repeats the same key lookup,
            // and both values pass through OnlyNumbers.
            if (tabelaFuncionarios.Rows.Contains(linhaBatida["funcionario_id"]))
            {
                batida.FuncionarioNPis = tabelaFuncionarios.Rows.Find(linhaBatida["funcionario_id"])["n_pis"].ToString().OnlyNumbers();
                batida.FuncionarioCpf = tabelaFuncionarios.Rows.Find(linhaBatida["funcionario_id"])["cpf"].ToString().OnlyNumbers();
            }

            // Each of the ten equipment columns is resolved the same way. Only an id present in
            // tabelaEquipamentos sets the matching description; any other value leaves it unset.
            // Entries and exits 1 to 5 map one-to-one onto the DTO properties.
            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_entrada1"]))
            {
                batida.DescricaoEquipEntrada1 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_entrada1"])["descricao"].ToString();
            }

            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_saida1"]))
            {
                batida.DescricaoEquipSaida1 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_saida1"])["descricao"].ToString();
            }

            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_entrada2"]))
            {
                batida.DescricaoEquipEntrada2 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_entrada2"])["descricao"].ToString();
            }

            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_saida2"]))
            {
                batida.DescricaoEquipSaida2 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_saida2"])["descricao"].ToString();
            }

            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_entrada3"]))
            {
                batida.DescricaoEquipEntrada3 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_entrada3"])["descricao"].ToString();
            }

            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_saida3"]))
            {
                batida.DescricaoEquipSaida3 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_saida3"])["descricao"].ToString();
            }

            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_entrada4"]))
            {
                batida.DescricaoEquipEntrada4 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_entrada4"])["descricao"].ToString();
            }

            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_saida4"]))
            {
                batida.DescricaoEquipSaida4 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_saida4"])["descricao"].ToString();
            }

            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_entrada5"]))
            {
                batida.DescricaoEquipEntrada5 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_entrada5"])["descricao"].ToString();
            }

            if (tabelaEquipamentos.Rows.Contains(linhaBatida["equip_saida5"]))
            {
                batida.DescricaoEquipSaida5 = tabelaEquipamentos.Rows.Find(linhaBatida["equip_saida5"])["descricao"].ToString();
            }

            // data is converted without a DBNull check, so every row must carry a date, because
            // Convert.ToDateTime throws on DBNull. It is set before the extras lookup because that
            // lookup compares against batida.Data.
            batida.Data = Convert.ToDateTime(linhaBatida["data"]);

            // The Count guard only skips the scan when there are no authorised extras.
            if (listaExtrasAutorizadas.Count > 0)
            {
                // A match needs the same employee id and a DataBatida equal to the punch date
                // including its time part, so the same day with a different time does not match.
                // With several matches the first in list order wins. With none,
                // QuantidadeExtrasAutorizadas keeps its default. SafeInt is evaluated again for
                // every list element.
                var autorizadas = listaExtrasAutorizadas.Where(x => x.FuncionarioId == linhaBatida["funcionario_id"].SafeInt() && x.DataBatida == batida.Data).FirstOrDefault();
                if (autorizadas != null)
                {
                    // HorasAutorizadasEspecificas is passed to TransformarMinutosParaHora as a
                    // minute count, with the same false flag used for the banco de horas values
                    // below.
                    batida.QuantidadeExtrasAutorizadas = Utils.TransformarMinutosParaHora(autorizadas.HorasAutorizadasEspecificas, false);
                }
            }

            // Punch times are stored as text passed through SafeSubstring(0, 7), starting at index
            // 0 with length 7. The Memoria and Backup columns further down are copied without that
            // cut. All ten punch values are revisited by CorrigirHora at the end of the method.
            if (linhaBatida["entrada1"] != DBNull.Value)
            {
                batida.Entrada1 = linhaBatida["entrada1"].ToString().SafeSubstring(0, 7);
            }

            if (linhaBatida["saida1"] != DBNull.Value)
            {
                batida.Saida1 = linhaBatida["saida1"].ToString().SafeSubstring(0, 7);
            }

            if (linhaBatida["entrada2"] != DBNull.Value)
            {
                batida.Entrada2 = linhaBatida["entrada2"].ToString().SafeSubstring(0, 7);
            }

            if (linhaBatida["saida2"] != DBNull.Value)
            {
                batida.Saida2 = linhaBatida["saida2"].ToString().SafeSubstring(0, 7);
            }

            if (linhaBatida["entrada3"] != DBNull.Value)
            {
                batida.Entrada3 = linhaBatida["entrada3"].ToString().SafeSubstring(0, 7);
            }

            if (linhaBatida["saida3"] != DBNull.Value)
            {
                batida.Saida3 = linhaBatida["saida3"].ToString().SafeSubstring(0, 7);
            }

            if (linhaBatida["entrada4"] != DBNull.Value)
            {
                batida.Entrada4 = linhaBatida["entrada4"].ToString().SafeSubstring(0, 7);
            }

            if (linhaBatida["saida4"] != DBNull.Value)
            {
                batida.Saida4 = linhaBatida["saida4"].ToString().SafeSubstring(0, 7);
            }

            if (linhaBatida["entrada5"] != DBNull.Value)
            {
                batida.Entrada5 = linhaBatida["entrada5"].ToString().SafeSubstring(0, 7);
            }

            if (linhaBatida["saida5"] != DBNull.Value)
            {
                batida.Saida5 = linhaBatida["saida5"].ToString().SafeSubstring(0, 7);
            }

            // obs, ajuste, the abono columns and acrescimo are copied as plain text, and a DBNull
            // value leaves the property at its default.
            if (linhaBatida["obs"] != DBNull.Value)
            {
                batida.Observacoes = linhaBatida["obs"].ToString();
            }

            if (linhaBatida["ajuste"] != DBNull.Value)
            {
                batida.Ajuste = linhaBatida["ajuste"].ToString();
            }

            if (linhaBatida["abono2"] != DBNull.Value)
            {
                batida.Abono2 = linhaBatida["abono2"].ToString();
            }

            if (linhaBatida["abono3"] != DBNull.Value)
            {
                batida.Abono3 = linhaBatida["abono3"].ToString();
            }

            if (linhaBatida["abono4"] != DBNull.Value)
            {
                batida.Abono4 = linhaBatida["abono4"].ToString();
            }

            // The tolerances and horario_num go through ToString and then Convert.ToInt32(string),
            // which parses integer text. For example, "10" gives 10, while "10.5" or an empty text
            // throws FormatException and aborts the whole row.
            if (linhaBatida["t_extra"] != DBNull.Value)
            {
                batida.ToleranciaExtra = Convert.ToInt32(linhaBatida["t_extra"].ToString());
            }

            if (linhaBatida["t_falta"] != DBNull.Value)
            {
                batida.ToleranciaFalta = Convert.ToInt32(linhaBatida["t_falta"].ToString());
            }

            if (linhaBatida["horario_num"] != DBNull.Value)
            {
                batida.HoraioNumero = Convert.ToInt32(linhaBatida["horario_num"].ToString());
            }

            if (linhaBatida["acrescimo"] != DBNull.Value)
            {
                batida.Acrescimo = linhaBatida["acrescimo"].ToString();
            }

            // The eight flags are read with SafeBool without the DBNull check used for the text
            // fields above, so whatever SafeBool returns for a null value lands in the DTO.
            batida.Compensado = linhaBatida["compensado"].SafeBool();
            batida.AlmocoLivre = linhaBatida["almoco_livre"].SafeBool();
            batida.Neutro = linhaBatida["neutro"].SafeBool();
            batida.NBanco = linhaBatida["nbanco"].SafeBool();
            batida.Folga = linhaBatida["folga"].SafeBool();
            batida.Refeicao = linhaBatida["reserva_refeicao"].SafeBool();
            batida.SomarT = linhaBatida["somar_t"].SafeBool();
            batida.DSR = linhaBatida["dsr_especial"].SafeBool();

            // The Memoria columns are copied as full text. Their times are normalised by
            // CorrigirHora together with the punches at the end.
            if (linhaBatida["mem_entrada1"] != DBNull.Value)
            {
                batida.MemoriaEntrada1 = linhaBatida["mem_entrada1"].ToString();
            }

            if (linhaBatida["mem_saida1"] != DBNull.Value)
            {
                batida.MemoriaSaida1 = linhaBatida["mem_saida1"].ToString();
            }

            if (linhaBatida["mem_entrada2"] != DBNull.Value)
            {
                batida.MemoriaEntrada2 = linhaBatida["mem_entrada2"].ToString();
            }

            if (linhaBatida["mem_saida2"] != DBNull.Value)
            {
                batida.MemoriaSaida2 = linhaBatida["mem_saida2"].ToString();
            }

            if (linhaBatida["mem_entrada3"] != DBNull.Value)
            {
                batida.MemoriaEntrada3 = linhaBatida["mem_entrada3"].ToString();
            }

            if (linhaBatida["mem_saida3"] != DBNull.Value)
            {
                batida.MemoriaSaida3 = linhaBatida["mem_saida3"].ToString();
            }

            if (linhaBatida["mem_entrada4"] != DBNull.Value)
            {
                batida.MemoriaEntrada4 = linhaBatida["mem_entrada4"].ToString();
            }

            if (linhaBatida["mem_saida4"] != DBNull.Value)
            {
                batida.MemoriaSaida4 = linhaBatida["mem_saida4"].ToString();
            }

            if (linhaBatida["mem_entrada5"] != DBNull.Value)
            {
                batida.MemoriaEntrada5 = linhaBatida["mem_entrada5"].ToString();
            }

            if (linhaBatida["mem_saida5"] != DBNull.Value)
            {
                batida.MemoriaSaida5 = linhaBatida["mem_saida5"].ToString();
            }

            // The Backup columns follow the same rule as the Memoria columns: full text now,
            // CorrigirHora later.
            if (linhaBatida["bac_entrada1"] != DBNull.Value)
            {
                batida.BackupEntrada1 = linhaBatida["bac_entrada1"].ToString();
            }

            if (linhaBatida["bac_saida1"] != DBNull.Value)
            {
                batida.BackupSaida1 = linhaBatida["bac_saida1"].ToString();
            }

            if (linhaBatida["bac_entrada2"] != DBNull.Value)
            {
                batida.BackupEntrada2 = linhaBatida["bac_entrada2"].ToString();
            }

            if (linhaBatida["bac_saida2"] != DBNull.Value)
            {
                batida.BackupSaida2 = linhaBatida["bac_saida2"].ToString();
            }

            if (linhaBatida["bac_entrada3"] != DBNull.Value)
            {
                batida.BackupEntrada3 = linhaBatida["bac_entrada3"].ToString();
            }

            if (linhaBatida["bac_saida3"] != DBNull.Value)
            {
                batida.BackupSaida3 = linhaBatida["bac_saida3"].ToString();
            }

            if (linhaBatida["bac_entrada4"] != DBNull.Value)
            {
                batida.BackupEntrada4 = linhaBatida["bac_entrada4"].ToString();
            }

            if (linhaBatida["bac_saida4"] != DBNull.Value)
            {
                batida.BackupSaida4 = linhaBatida["bac_saida4"].ToString();
            }

            if (linhaBatida["bac_entrada5"] != DBNull.Value)
            {
                batida.BackupEntrada5 = linhaBatida["bac_entrada5"].ToString();
            }

            if (linhaBatida["bac_saida5"] != DBNull.Value)
            {
                batida.BackupSaida5 = linhaBatida["bac_saida5"].ToString();
            }

            // Each of the ten punches has a source block of five columns, entries e1 to e5 and
            // exits s1 to s5. Each block holds a date read through Convert.ToDateTime, the hour
            // and NSR as text, the type read through Convert.ToInt32 and the reason as text. These
            // hour texts are not passed to CorrigirHora.
            if (linhaBatida["data_fonte_e1"] != DBNull.Value)
            {
                batida.DataFonteEntrada1 = Convert.ToDateTime(linhaBatida["data_fonte_e1"]);
            }

            if (linhaBatida["hora_fonte_e1"] != DBNull.Value)
            {
                batida.HoraFonteEntrada1 = linhaBatida["hora_fonte_e1"].ToString();
            }

            if (linhaBatida["nsr_fonte_e1"] != DBNull.Value)
            {
                batida.NsrFonteEntrada1 = linhaBatida["nsr_fonte_e1"].ToString();
            }

            if (linhaBatida["tipo_fonte_e1"] != DBNull.Value)
            {
                batida.TipoFonteEntrada1 = Convert.ToInt32(linhaBatida["tipo_fonte_e1"]);
            }

            if (linhaBatida["motivo_fonte_e1"] != DBNull.Value)
            {
                batida.MotivoEntrada1 = linhaBatida["motivo_fonte_e1"].ToString();
            }

            if (linhaBatida["data_fonte_e2"] != DBNull.Value)
            {
                batida.DataFonteEntrada2 = Convert.ToDateTime(linhaBatida["data_fonte_e2"]);
            }

            if (linhaBatida["hora_fonte_e2"] != DBNull.Value)
            {
                batida.HoraFonteEntrada2 = linhaBatida["hora_fonte_e2"].ToString();
            }

            if (linhaBatida["nsr_fonte_e2"] != DBNull.Value)
            {
                batida.NsrFonteEntrada2 = linhaBatida["nsr_fonte_e2"].ToString();
            }

            if (linhaBatida["tipo_fonte_e2"] != DBNull.Value)
            {
                batida.TipoFonteEntrada2 = Convert.ToInt32(linhaBatida["tipo_fonte_e2"]);
            }

            if (linhaBatida["motivo_fonte_e2"] != DBNull.Value)
            {
                batida.MotivoEntrada2 = linhaBatida["motivo_fonte_e2"].ToString();
            }

            if (linhaBatida["data_fonte_e3"] != DBNull.Value)
            {
                batida.DataFonteEntrada3 = Convert.ToDateTime(linhaBatida["data_fonte_e3"]);
            }

            if (linhaBatida["hora_fonte_e3"] != DBNull.Value)
            {
                batida.HoraFonteEntrada3 = linhaBatida["hora_fonte_e3"].ToString();
            }

            if (linhaBatida["nsr_fonte_e3"] != DBNull.Value)
            {
                batida.NsrFonteEntrada3 = linhaBatida["nsr_fonte_e3"].ToString();
            }

            if (linhaBatida["tipo_fonte_e3"] != DBNull.Value)
            {
                batida.TipoFonteEntrada3 = Convert.ToInt32(linhaBatida["tipo_fonte_e3"]);
            }

            if (linhaBatida["motivo_fonte_e3"] != DBNull.Value)
            {
                batida.MotivoEntrada3 = linhaBatida["motivo_fonte_e3"].ToString();
            }

            if (linhaBatida["data_fonte_e4"] != DBNull.Value)
            {
                batida.DataFonteEntrada4 = Convert.ToDateTime(linhaBatida["data_fonte_e4"]);
            }

            if (linhaBatida["hora_fonte_e4"] != DBNull.Value)
            {
                batida.HoraFonteEntrada4 = linhaBatida["hora_fonte_e4"].ToString();
            }

            if (linhaBatida["nsr_fonte_e4"] != DBNull.Value)
            {
                batida.NsrFonteEntrada4 = linhaBatida["nsr_fonte_e4"].ToString();
            }

            if (linhaBatida["tipo_fonte_e4"] != DBNull.Value)
            {
                batida.TipoFonteEntrada4 = Convert.ToInt32(linhaBatida["tipo_fonte_e4"]);
            }

            if (linhaBatida["motivo_fonte_e4"] != DBNull.Value)
            {
                batida.MotivoEntrada4 = linhaBatida["motivo_fonte_e4"].ToString();
            }

            if (linhaBatida["data_fonte_e5"] != DBNull.Value)
            {
                batida.DataFonteEntrada5 = Convert.ToDateTime(linhaBatida["data_fonte_e5"]);
            }

            if (linhaBatida["hora_fonte_e5"] != DBNull.Value)
            {
                batida.HoraFonteEntrada5 = linhaBatida["hora_fonte_e5"].ToString();
            }

            if (linhaBatida["nsr_fonte_e5"] != DBNull.Value)
            {
                batida.NsrFonteEntrada5 = linhaBatida["nsr_fonte_e5"].ToString();
            }

            if (linhaBatida["tipo_fonte_e5"] != DBNull.Value)
            {
                batida.TipoFonteEntrada5 = Convert.ToInt32(linhaBatida["tipo_fonte_e5"]);
            }

            if (linhaBatida["motivo_fonte_e5"] != DBNull.Value)
            {
                batida.MotivoEntrada5 = linhaBatida["motivo_fonte_e5"].ToString();
            }

            // The exit source blocks mirror the entry blocks column for column, with the s prefix
            // mapped to the Saida properties.
            if (linhaBatida["data_fonte_s1"] != DBNull.Value)
            {
                batida.DataFonteSaida1 = Convert.ToDateTime(linhaBatida["data_fonte_s1"]);
            }

            if (linhaBatida["hora_fonte_s1"] != DBNull.Value)
            {
                batida.HoraFonteSaida1 = linhaBatida["hora_fonte_s1"].ToString();
            }

            if (linhaBatida["nsr_fonte_s1"] != DBNull.Value)
            {
                batida.NsrFonteSaida1 = linhaBatida["nsr_fonte_s1"].ToString();
            }

            if (linhaBatida["tipo_fonte_s1"] != DBNull.Value)
            {
                batida.TipoFonteSaida1 = Convert.ToInt32(linhaBatida["tipo_fonte_s1"]);
            }

            if (linhaBatida["motivo_fonte_s1"] != DBNull.Value)
            {
                batida.MotivoSaida1 = linhaBatida["motivo_fonte_s1"].ToString();
            }

            if (linhaBatida["data_fonte_s2"] != DBNull.Value)
            {
                batida.DataFonteSaida2 = Convert.ToDateTime(linhaBatida["data_fonte_s2"]);
            }

            if (linhaBatida["hora_fonte_s2"] != DBNull.Value)
            {
                batida.HoraFonteSaida2 = linhaBatida["hora_fonte_s2"].ToString();
            }

            if (linhaBatida["nsr_fonte_s2"] != DBNull.Value)
            {
                batida.NsrFonteSaida2 = linhaBatida["nsr_fonte_s2"].ToString();
            }

            if (linhaBatida["tipo_fonte_s2"] != DBNull.Value)
            {
                batida.TipoFonteSaida2 = Convert.ToInt32(linhaBatida["tipo_fonte_s2"]);
            }

            if (linhaBatida["motivo_fonte_s2"] != DBNull.Value)
            {
                batida.MotivoSaida2 = linhaBatida["motivo_fonte_s2"].ToString();
            }

            if (linhaBatida["data_fonte_s3"] != DBNull.Value)
            {
                batida.DataFonteSaida3 = Convert.ToDateTime(linhaBatida["data_fonte_s3"]);
            }

            if (linhaBatida["hora_fonte_s3"] != DBNull.Value)
            {
                batida.HoraFonteSaida3 = linhaBatida["hora_fonte_s3"].ToString();
            }

            if (linhaBatida["nsr_fonte_s3"] != DBNull.Value)
            {
                batida.NsrFonteSaida3 = linhaBatida["nsr_fonte_s3"].ToString();
            }

            if (linhaBatida["tipo_fonte_s3"] != DBNull.Value)
            {
                batida.TipoFonteSaida3 = Convert.ToInt32(linhaBatida["tipo_fonte_s3"]);
            }

            if (linhaBatida["motivo_fonte_s3"] != DBNull.Value)
            {
                batida.MotivoSaida3 = linhaBatida["motivo_fonte_s3"].ToString();
            }

            if (linhaBatida["data_fonte_s4"] != DBNull.Value)
            {
                batida.DataFonteSaida4 = Convert.ToDateTime(linhaBatida["data_fonte_s4"]);
            }

            if (linhaBatida["hora_fonte_s4"] != DBNull.Value)
            {
                batida.HoraFonteSaida4 = linhaBatida["hora_fonte_s4"].ToString();
            }

            if (linhaBatida["nsr_fonte_s4"] != DBNull.Value)
            {
                batida.NsrFonteSaida4 = linhaBatida["nsr_fonte_s4"].ToString();
            }

            if (linhaBatida["tipo_fonte_s4"] != DBNull.Value)
            {
                batida.TipoFonteSaida4 = Convert.ToInt32(linhaBatida["tipo_fonte_s4"]);
            }

            if (linhaBatida["motivo_fonte_s4"] != DBNull.Value)
            {
                batida.MotivoSaida4 = linhaBatida["motivo_fonte_s4"].ToString();
            }

            if (linhaBatida["data_fonte_s5"] != DBNull.Value)
            {
                batida.DataFonteSaida5 = Convert.ToDateTime(linhaBatida["data_fonte_s5"]);
            }

            if (linhaBatida["hora_fonte_s5"] != DBNull.Value)
            {
                batida.HoraFonteSaida5 = linhaBatida["hora_fonte_s5"].ToString();
            }

            if (linhaBatida["nsr_fonte_s5"] != DBNull.Value)
            {
                batida.NsrFonteSaida5 = linhaBatida["nsr_fonte_s5"].ToString();
            }

            if (linhaBatida["tipo_fonte_s5"] != DBNull.Value)
            {
                batida.TipoFonteSaida5 = Convert.ToInt32(linhaBatida["tipo_fonte_s5"]);
            }

            if (linhaBatida["motivo_fonte_s5"] != DBNull.Value)
            {
                batida.MotivoSaida5 = linhaBatida["motivo_fonte_s5"].ToString();
            }

            // CorrigirHora runs last over all thirty time strings. This includes those left unset
            // because their column was DBNull, so it receives whatever default the DTO holds for
            // them. The punch values reach it already cut by SafeSubstring.
            batida.Entrada1 = this.CorrigirHora(batida.Entrada1);
            batida.Saida1 = this.CorrigirHora(batida.Saida1);
            batida.Entrada2 = this.CorrigirHora(batida.Entrada2);
            batida.Saida2 = this.CorrigirHora(batida.Saida2);
            batida.Entrada3 = this.CorrigirHora(batida.Entrada3);
            batida.Saida3 = this.CorrigirHora(batida.Saida3);
            batida.Entrada4 = this.CorrigirHora(batida.Entrada4);
            batida.Saida4 = this.CorrigirHora(batida.Saida4);
            batida.Entrada5 = this.CorrigirHora(batida.Entrada5);
            batida.Saida5 = this.CorrigirHora(batida.Saida5);

            batida.MemoriaEntrada1 = this.CorrigirHora(batida.MemoriaEntrada1);
            batida.MemoriaSaida1 = this.CorrigirHora(batida.MemoriaSaida1);
            batida.MemoriaEntrada2 = this.CorrigirHora(batida.MemoriaEntrada2);
            batida.MemoriaSaida2 = this.CorrigirHora(batida.MemoriaSaida2);
            batida.MemoriaEntrada3 = this.CorrigirHora(batida.MemoriaEntrada3);
            batida.MemoriaSaida3 = this.CorrigirHora(batida.MemoriaSaida3);
            batida.MemoriaEntrada4 = this.CorrigirHora(batida.MemoriaEntrada4);
            batida.MemoriaSaida4 = this.CorrigirHora(batida.MemoriaSaida4);
            batida.MemoriaEntrada5 = this.CorrigirHora(batida.MemoriaEntrada5);
            batida.MemoriaSaida5 = this.CorrigirHora(batida.MemoriaSaida5);

            batida.BackupEntrada1 = this.CorrigirHora(batida.BackupEntrada1);
            batida.BackupSaida1 = this.CorrigirHora(batida.BackupSaida1);
            batida.BackupEntrada2 = this.CorrigirHora(batida.BackupEntrada2);
            batida.BackupSaida2 = this.CorrigirHora(batida.BackupSaida2);
            batida.BackupEntrada3 = this.CorrigirHora(batida.BackupEntrada3);
            batida.BackupSaida3 = this.CorrigirHora(batida.BackupSaida3);
            batida.BackupEntrada4 = this.CorrigirHora(batida.BackupEntrada4);
            batida.BackupSaida4 = this.CorrigirHora(batida.BackupSaida4);
            batida.BackupEntrada5 = this.CorrigirHora(batida.BackupEntrada5);
            batida.BackupSaida5 = this.CorrigirHora(batida.BackupSaida5);

            // No lookup miss makes the method fail; the DTO is returned with those fields unset.
            return batida;
        }

        /// <summary>
        /// Returns the banco de horas extra values for one horario: one item per horarios row with
        /// that numero, then a Feriado item and a Folga item from the first valores row. Each value
        /// is either a percentage kept as plain number text, or a minute count turned into hour
        /// text by TransformarMinutosParaHora.
        /// </summary>
        private List<BancoHorasExtraItemDTO> GerarBancoHorasExtrasEspeciais(int numeroHorario)
        {
            List<BancoHorasExtraItemDTO> listaBancoHorasExtraItem = new List<BancoHorasExtraItemDTO>();

            // The weekday items follow the order in which the database returns these rows, since
            // no ORDER BY is given.
            string sqlBancoHorasExtra = $"SELECT dia_semana, bh_valor, bh_percentual FROM horarios WHERE numero = {numeroHorario}";
            // The using block disposes the DataTable once its rows have been turned into DTO
            // items.
            using (DataTable tabelaBancoHorasExtra = _conexao.RetornaTabela(sqlBancoHorasExtra))
            {
                foreach (DataRow rowBancoHorasExtra in tabelaBancoHorasExtra.Rows)
                {
                    // bh_percentual decides how bh_valor is read. With true, a bh_valor of 50 is
                    // kept as the text "50". With false, it is treated as minutes and formatted by
                    // TransformarMinutosParaHora.
                    bool emPercentual = rowBancoHorasExtra["bh_percentual"].SafeBool();
                    int valor = rowBancoHorasExtra["bh_valor"].SafeInt();

                    // dia_semana is shifted down by one before the cast, so 1 becomes enum value 0
                    // and 7 becomes 6. In C#'s default unchecked context, a dia_semana of 0 gives
                    // -1, which the byte cast turns into 255.
                    listaBancoHorasExtraItem.Add(new BancoHorasExtraItemDTO
                    {
                        Dia = (BancoHorasExtraItemDTO.DiaSemana)(byte)(rowBancoHorasExtra["dia_semana"].SafeInt() - 1),
                        Horas = emPercentual ? valor.ToString() : Utils.TransformarMinutosParaHora(valor, false),
                        EmPercentual = emPercentual
                    });
                }
            }

            // valores is read for the same horario number through horario_num, and only its first
            // row is used.
            string sqlValores = "SELECT bh_feriado_valor, bh_feriado_perc, bh_folga_valor, bh_folga_perc " +
                                   $"FROM valores WHERE horario_num = {numeroHorario}";

            using (DataTable valores = _conexao.RetornaTabela(sqlValores))
            {
                // Rows[0] is taken without a count check. A horario with no valores row therefore
                // makes this throw IndexOutOfRangeException after the weekday items were already
                // built.
                var emPercentualFeriado = valores.Rows[0]["bh_feriado_perc"].SafeBool();
                int horasFeriado = valores.Rows[0]["bh_feriado_valor"].SafeInt();
                // Feriado is appended after all weekday items and before Folga, so callers see the
                // weekday rows first, then Feriado, then Folga.
                listaBancoHorasExtraItem.Add(new BancoHorasExtraItemDTO
                {
                    Dia = BancoHorasExtraItemDTO.DiaSemana.Feriado,
                    Horas = emPercentualFeriado ? horasFeriado.ToString() : Utils.TransformarMinutosParaHora(horasFeriado, false),
                    EmPercentual = emPercentualFeriado
                });

                // The Folga value follows the same percentage-or-minutes rule as Feriado, using
                // the bh_folga columns.
                var emPercentualFolga = valores.Rows[0]["bh_folga_perc"].SafeBool();
                int horasFolga = valores.Rows[0]["bh_folga_valor"].SafeInt();

                listaBancoHorasExtraItem.Add(new BancoHorasExtraItemDTO
                {
                    Dia = BancoHorasExtraItemDTO.DiaSemana.Folga,
                    Horas = emPercentualFolga ? horasFolga.ToString() : Utils.TransformarMinutosParaHora(horasFolga, false),
                    EmPercentual = emPercentualFolga
                });
            }

            return listaBancoHorasExtraItem;
        }

        /// <summary>
        /// Raises ErrosIgnoradosEvent with the ListaErrosIgnorados list itself, and only when it
        /// has at least one entry, so a run with no ignored errors produces no notification.
        /// </summary>
        private void MostrarErrosIgnorados()
        {
            if (ListaErrosIgnorados.Count > 0)
            {
                ErrosIgnoradosEvent(ListaErrosIgnorados);
            }
        }

        /// <summary>
        /// Builds the employee query text without executing it. All f columns are returned together
        /// with descriptions from the related tables under aliased names, and empresa cnpj appears
        /// as cnpj_cpf.
        /// </summary>
        private string RetornarConsultaSqlFuncionarios()
        {
            StringBuilder sqlFuncionarios = new StringBuilder();

            // Each appended piece ends with a space so the next piece does not run into it.
            sqlFuncionarios.Append("SELECT DISTINCT f.*, ");
            sqlFuncionarios.Append("       e.cnpj AS cnpj_cpf, ");
            sqlFuncionarios.Append("       d.descricao AS departamento_descricao, ");
            sqlFuncionarios.Append("       fu.descricao AS funcao_descricao, ");
            sqlFuncionarios.Append("       f1.descricao AS filtro1_descricao, ");
            sqlFuncionarios.Append("       f2.descricao AS filtro2_descricao, ");
            sqlFuncionarios.Append("       md.descricao AS motivo_demissao_descricao, ");
            sqlFuncionarios.Append("       h.nome AS horario_descricao ");
            // The seven opening parentheses pair with the seven joins, each closed right after its
            // ON clause, so adding a join needs one more parenthesis at the front. The INNER JOINs
            // drop employees with no matching empresa, departamento, funcao or horario. The LEFT
            // JOINs keep employees with null descriptions when they have no matching
            // motivo_demissao, filtro1 or filtro2 row.
            sqlFuncionarios.Append("FROM (((((((funcionarios f  ");
            sqlFuncionarios.Append("INNER JOIN empresas e ON e.id = f.empresa_id) ");
            sqlFuncionarios.Append("INNER JOIN departamentos d ON d.id = f.departamento_id) ");
            sqlFuncionarios.Append("INNER JOIN funcoes fu ON fu.id = f.funcao_id) ");
            sqlFuncionarios.Append("INNER JOIN horarios h ON h.numero = f.horario_num) ");
            sqlFuncionarios.Append("LEFT JOIN motivos_demissao md ON md.id = f.motivo_demissao_id) ");
            sqlFuncionarios.Append("LEFT JOIN filtro1 f1 ON f1.id = f.filtro1_id) ");
            sqlFuncionarios.Append("LEFT JOIN filtro2 f2 ON f2.id = f.filtro2_id) ");

            // The query gets a WHERE only when demitidos are excluded, and then keeps employees
            // with no demissao and invisivel equal to the false value text from BooleanSQL. When
            // demitidos are exported there is no filter at all, so invisible employees are
            // returned too.
            if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
            {
                sqlFuncionarios.Append("WHERE f.demissao IS NULL ");
                sqlFuncionarios.Append("AND f.invisivel = ");
                sqlFuncionarios.Append(_conexao.BooleanSQL(false));
            }
            return sqlFuncionarios.ToString();
        }

        /// <summary>
        /// Builds the query for employees whose horario has banco de horas enabled. Each employee
        /// row is joined with every valores row sharing its horario_num, and all valores columns
        /// follow n_pis, nome, admissao and bh_inicio.
        /// </summary>
        private string RetornarConsultaSqlFuncionariosBancoHoras()
        {
            StringBuilder sqlFuncionarios = new StringBuilder();

            sqlFuncionarios.Append("SELECT DISTINCT f.n_pis, ");
            sqlFuncionarios.Append("f.nome, ");
            sqlFuncionarios.Append("f.admissao, ");
            sqlFuncionarios.Append("f.bh_inicio, ");
            sqlFuncionarios.Append("v.* ");
            sqlFuncionarios.Append("FROM (funcionarios f INNER JOIN valores v ON v.horario_num = f.horario_num) ");
            // bh_habilitado is compared with <> false, so any value other than that false text
            // passes. Invisible employees are always excluded here, unlike in the general employee
            // query. The appends that follow start with a space because this piece ends without
            // one.
            sqlFuncionarios.Append("WHERE v.bh_habilitado <> ");
            sqlFuncionarios.Append(_conexao.BooleanSQL(false));

            sqlFuncionarios.Append(" AND f.invisivel = ");
            sqlFuncionarios.Append(_conexao.BooleanSQL(false));

            // The demissao filter is the only part of this query that depends on
            // ExportarFuncionariosDemitidos.
            if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
            {
                sqlFuncionarios.Append(" AND f.demissao IS NULL");
            }

            return sqlFuncionarios.ToString();
        }

        /// <summary>
        /// Builds the query listing each dia_semana of one horario with its
        /// ignorar_faixa_banco_horas flag from faixas. DISTINCT removes only repeated pairs, so a
        /// day whose faixas disagree on the flag appears twice, once per value.
        /// </summary>
        private string RetornarConsultaSqlBancoHorasIgnorarDias(int numeroHorario)
        {
            StringBuilder sqlBancoHorasIgnorarDias = new StringBuilder();

            sqlBancoHorasIgnorarDias.Append("SELECT DISTINCT dia_semana, ");
            sqlBancoHorasIgnorarDias.Append("ignorar_faixa_banco_horas ");
            sqlBancoHorasIgnorarDias.Append("FROM faixas ");
            sqlBancoHorasIgnorarDias.Append($"WHERE horario_num = {numeroHorario}");

            return sqlBancoHorasIgnorarDias.ToString();
        }
    }
}
