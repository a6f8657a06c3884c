/*
 * Describes one time record read from equipment. It holds the Nsr, the date and time with an
 * optional changed value, the person's identifiers, the direction, the access result, the source
 * equipment, the time zone, the CRC and the kind of event.
 */
using System;
using System.ComponentModel;

namespace Galnelia.Comunicacao
{
    public class DadosRegistroOffline
    {
        public Int64 Nsr { get; set; }

        public DateTime DataHora { get; set; }        

        public DateTime? DataHoraAlterada { get; set; }

        public String PIS { get; set; }

        public String CPF { get; set; }

        public String Matricula { get; set; }

        public TipoSentido Sentido { get; set; }

        public TipoAcesso Tipo { get; set; }

        public int EquipamentoId { get; set; }

        public Boolean RegistroPortaria671 { get; set; }

        /// <summary>
        /// FusoHorarioId may be null, while FusoHorarioMinutos always has a value, 0 when unset.
        /// </summary>
        public int? FusoHorarioId { get; set; }

        public int FusoHorarioMinutos { get; set; }

        public String CRC { get; set; }

        /// <summary>
        /// The initializer sets RegistroDePonto, value 3, because the enum default 0 names no
        /// member.
        /// </summary>
        public TipoEventoRegistro TipoEvento { get; set; } = TipoEventoRegistro.RegistroDePonto;
        public int PessoaId { get; set; }

        /// <summary>
        /// The Description attributes hold display text for each member and change nothing unless
        /// read through reflection.
        /// </summary>
        public enum TipoAcesso : byte
        {
            [Description("Liberado")]
            Liberado,
            [Description("Negado")]
            Negado,
            [Description("Negado por bloqueio de pessoa")]
            NegadoPorBloqueioPessoa,
            [Description("Negado por horário")]
            NegadoPorHorario,
            [Description("Automática")]
            Automatica,
            [Description("Biometria")]
            Biometria
        }

        public enum TipoSentido : byte
        {
            [Description("Registro")]
            Registro,
            [Description("Entrada")]
            Entrada,
            [Description("Saída")]
            Saida,
            [Description("Ambos")]
            Ambos
        }

        /// <summary>
        /// This enum is int-backed, unlike the byte enums above. PontoMais shares the value 3 with
        /// RegistroDePonto.
        /// </summary>
        public enum TipoEventoRegistro
        {
            RegistroDePonto = 3,

            AlteracaoDeHorario = 4,

            PontoMais = RegistroDePonto
        }
    }
}
