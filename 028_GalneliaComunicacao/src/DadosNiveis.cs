/*
 * Describes an access level as entries, one for each equipment, each giving a release type and an
 * optional schedule id.
 */
using System;
using System.Collections.Generic;

namespace Galnelia.Comunicacao
{
    public class DadosNiveis
    {
        public Int32 Id { get; set; }
        public String Descricao { get; set; }
        public ICollection<Galnelia.Comunicacao.DadosNivelItem> Itens { get; set; }
    }

    public class DadosNivelItem
    {
        public int EquipamentoId { get; set; }
        public Galnelia.Comunicacao.TipoLiberacao Liberacao { get; set; }
        /// <summary>
        /// This is null when the entry has no schedule tied to it.
        /// </summary>
        public int? HorarioId { get; set; }
    }
}
