/*
 * Holds one record: an identifier with its date and time.
 */
using System;

namespace Evo
{
    public class DadosRegistro
    {
        public string NumeroIdentificador { get; set; }
        public DateTime DataHora { get; set; }
    }
}
