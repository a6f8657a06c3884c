/*
 * Holds one page of records and the nullable id of the next page.
 */
using System.Collections.Generic;

namespace ZennoVel.View.Models
{
    public class RetornoRegistros
    {
        public List<Registro> Registros { get; set; }

        public int? IdProximosRegistros { get; set; }
    }
}
