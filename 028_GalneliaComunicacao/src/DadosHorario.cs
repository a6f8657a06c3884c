/*
 * Describes a named schedule as a list of items. Each item gives a start and end time and the
 * weekdays, plus a holiday flag, on which it applies.
 */
using System;
using System.Collections.Generic;

namespace Galnelia.Comunicacao
{
    public class DadosHorario
    {
        public Int32 Id { get; set; }
        public String Descricao { get; set; }
        public Boolean Excluido { get; set; }
        public IList<Galnelia.Comunicacao.DadosHorarioItem> Itens { get; set; }
    }

    public class DadosHorarioItem
    {
        public bool Seg { get; set; }        
        public bool Ter { get; set; }
        public bool Qua { get; set; }
        public bool Qui { get; set; }
        public bool Sex { get; set; }
        public bool Sab { get; set; }
        public bool Dom { get; set; }
        public bool Fer { get; set; }
        /// <summary>
        /// HoraInicio and HoraFim are free text, and nothing here checks their format or their
        /// order.
        /// </summary>
        public string HoraInicio { get; set; }
        public string HoraFim { get; set; }
    }
}
