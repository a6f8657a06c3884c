/*
 * Models an access level as a set of per-device rules: each NivelItem pairs a device id with a
 * byte-sized release mode, where Bloqueado is 0.
 */
using System.Collections.Generic;

namespace ZennoVel.View.Models
{
    public class Nivel
    {
        public int Id { get; set; }
        public string Descricao { get; set; }

        public ICollection<NivelItem> Itens { get; set; }
    }

    public class NivelItem
    {

        public int EquipamentoId { get; set; }

        public TipoLiberacao Liberacao { get; set; }

        public enum TipoLiberacao : byte
        {
            Bloqueado,
            Livre, 
            PorHorario
        }
    }
}
