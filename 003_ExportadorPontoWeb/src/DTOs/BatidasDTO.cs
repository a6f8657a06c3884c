/*
 * Holds one Data's time records for the person identified by FuncionarioCpf and FuncionarioNPis.
 * The same ten-slot layout, Entrada1 to Saida5, repeats in parallel groups: the plain times, then
 * Memoria, Backup and DescricaoEquip copies, then a five-field source block per slot. Day flags,
 * tolerances and adjustment text sit between the first group and the copies. Times and most
 * amounts are strings, so their format is whatever the producer writes.
 */
using System;

namespace ExportadorPontoWeb.DTOs
{
    public class BatidasDTO
    {
        public string FuncionarioCpf { get; set; }

        public string FuncionarioNPis { get; set; }

        public DateTime Data { get; set; }

        /// <summary>
        /// Slots pair by number, Entrada1 with Saida1 up to Entrada5 with Saida5; each is a string
        /// that stays null when never set.
        /// </summary>
        public string Entrada1 { get; set; }

        public string Saida1 { get; set; }

        public string Entrada2 { get; set; }

        public string Saida2 { get; set; }

        public string Entrada3 { get; set; }

        public string Saida3 { get; set; }

        public string Entrada4 { get; set; }

        public string Saida4 { get; set; }

        public string Entrada5 { get; set; }

        public string Saida5 { get; set; }

        public string Observacoes { get; set; }

        /// <summary>
        /// Ajuste and the Abono fields are plain text here; this class parses none of them.
        /// </summary>
        public string Ajuste { get; set; }

        public string Abono2 { get; set; }

        public string Abono3 { get; set; }

        public string Abono4 { get; set; }

        /// <summary>
        /// These flags are plain bools, so an unset flag reads false and cannot be told apart from
        /// an explicit false.
        /// </summary>
        public bool Compensado { get; set; }

        public bool AlmocoLivre { get; set; }

        public bool Neutro { get; set; }

        public bool NBanco { get; set; }

        public bool Folga { get; set; }

        public bool Refeicao { get; set; }

        /// <summary>
        /// The tolerances are ints that read 0 when unset; this class does not fix their unit.
        /// </summary>
        public int ToleranciaExtra { get; set; }

        public int ToleranciaFalta { get; set; }

        public string Acrescimo { get; set; }

        public bool SomarT { get; set; }

        /// <summary>
        /// Nullable, unlike the tolerances: null means no number was assigned, which is different
        /// from 0.
        /// </summary>
        public int? HoraioNumero { get; set; }

        public bool DSR { get; set; }

        /// <summary>
        /// The Memoria group mirrors the ten slots one to one; a change to the slot count has to be
        /// made in every group.
        /// </summary>
        public string MemoriaEntrada1 { get; set; }

        public string MemoriaSaida1 { get; set; }

        public string MemoriaEntrada2 { get; set; }

        public string MemoriaSaida2 { get; set; }

        public string MemoriaEntrada3 { get; set; }

        public string MemoriaSaida3 { get; set; }

        public string MemoriaEntrada4 { get; set; }

        public string MemoriaSaida4 { get; set; }

        public string MemoriaEntrada5 { get; set; }

        public string MemoriaSaida5 { get; set; }

        /// <summary>
        /// The Backup group mirrors the same ten slots.
        /// </summary>
        public string BackupEntrada1 { get; set; }

        public string BackupSaida1 { get; set; }

        public string BackupEntrada2 { get; set; }

        public string BackupSaida2 { get; set; }

        public string BackupEntrada3 { get; set; }

        public string BackupSaida3 { get; set; }

        public string BackupEntrada4 { get; set; }

        public string BackupSaida4 { get; set; }

        public string BackupEntrada5 { get; set; }

        public string BackupSaida5 { get; set; }

        /// <summary>
        /// The DescricaoEquip group gives one description string per slot, in the same slot order.
        /// </summary>
        public string DescricaoEquipEntrada1 { get; set; }
        
        public string DescricaoEquipSaida1 { get; set; }

        public string DescricaoEquipEntrada2 { get; set; }

        public string DescricaoEquipSaida2 { get; set; }

        public string DescricaoEquipEntrada3 { get; set; }

        public string DescricaoEquipSaida3 { get; set; }

        public string DescricaoEquipEntrada4 { get; set; }

        public string DescricaoEquipSaida4 { get; set; }

        public string DescricaoEquipEntrada5 { get; set; }

        public string DescricaoEquipSaida5 { get; set; }

        /// <summary>
        /// Each slot has five source fields: a nullable DataFonte, HoraFonte and NsrFonte strings,
        /// an int TipoFonte and a Motivo string. They run Entrada1 to Entrada5 and then Saida1 to
        /// Saida5, not in the interleaved order used above, so code that walks them by position
        /// must allow for this.
        /// </summary>
        public DateTime? DataFonteEntrada1 { get; set; }

        public string HoraFonteEntrada1 { get; set; }

        public string NsrFonteEntrada1 { get; set; }

        /// <summary>
        /// Non-nullable, so an unset TipoFonte reads 0, while the matching DataFonte can be null.
        /// </summary>
        public int TipoFonteEntrada1 { get; set; }

        public string MotivoEntrada1 { get; set; }

        public DateTime? DataFonteEntrada2 { get; set; }

        public string HoraFonteEntrada2 { get; set; }

        public string NsrFonteEntrada2 { get; set; }

        public int TipoFonteEntrada2 { get; set; }

        public string MotivoEntrada2 { get; set; }

        public DateTime? DataFonteEntrada3 { get; set; }

        public string HoraFonteEntrada3 { get; set; }

        public string NsrFonteEntrada3 { get; set; }

        public int TipoFonteEntrada3 { get; set; }

        public string MotivoEntrada3 { get; set; }

        public DateTime? DataFonteEntrada4 { get; set; }

        public string HoraFonteEntrada4 { get; set; }

        public string NsrFonteEntrada4 { get; set; }

        public int TipoFonteEntrada4 { get; set; }

        public string MotivoEntrada4 { get; set; }

        public DateTime? DataFonteEntrada5 { get; set; }

        public string HoraFonteEntrada5 { get; set; }

        public string NsrFonteEntrada5 { get; set; }

        public int TipoFonteEntrada5 { get; set; }

        public string MotivoEntrada5 { get; set; }

        public DateTime? DataFonteSaida1 { get; set; }

        public string HoraFonteSaida1 { get; set; }

        public string NsrFonteSaida1 { get; set; }

        public int TipoFonteSaida1 { get; set; }

        public string MotivoSaida1 { get; set; }

        public DateTime? DataFonteSaida2 { get; set; }

        public string HoraFonteSaida2 { get; set; }

        public string NsrFonteSaida2 { get; set; }

        public int TipoFonteSaida2 { get; set; }

        public string MotivoSaida2 { get; set; }

        public DateTime? DataFonteSaida3 { get; set; }

        public string HoraFonteSaida3 { get; set; }

        public string NsrFonteSaida3 { get; set; }

        public int TipoFonteSaida3 { get; set; }

        public string MotivoSaida3 { get; set; }

        public DateTime? DataFonteSaida4 { get; set; }

        public string HoraFonteSaida4 { get; set; }

        public string NsrFonteSaida4 { get; set; }

        public int TipoFonteSaida4 { get; set; }

        public string MotivoSaida4 { get; set; }

        public DateTime? DataFonteSaida5 { get; set; }

        public string HoraFonteSaida5 { get; set; }

        public string NsrFonteSaida5 { get; set; }

        public int TipoFonteSaida5 { get; set; }

        public string MotivoSaida5 { get; set; }

        /// <summary>
        /// Kept as a string, like the other amounts.
        /// </summary>
        public string QuantidadeExtrasAutorizadas { get; set; }
    }
}
