/*
 * Represents a punch record and formats it as one fixed-layout text line.
 */
using System;
using System.Text;

namespace ZennoVel.View.Models
{
    public class Registro
    {

        public int Id { get; set; }

        public string Nsr { get; set; }

        public DateTime DataHora { get; set; }

        public string Matricula { get; set; }

        public string PIS { get; set; }

        public string Cpf { get; set; }

        /// <summary>
        /// Builds the line as NSR, the literal record type 3, the date, the time and an 11-digit
        /// document, each part zero-padded on the left.
        /// </summary>
        public override string ToString()
        {
            var temp = new StringBuilder();

            // Nsr "42" becomes "000000042"; PadLeft never truncates, so a longer value makes the
            // line wider.
            temp.Append(Nsr.PadLeft(9, '0'));

            // Tipo do registro
            temp.Append(3);

            // The date is written as ddMMyyyy and the time as HHmm, so seconds are dropped.
            temp.Append(DataHora.Day.ToString().PadLeft(2, '0'));
            temp.Append(DataHora.Month.ToString().PadLeft(2, '0'));
            temp.Append(DataHora.Year.ToString().PadLeft(4, '0'));

            temp.Append(DataHora.Hour.ToString().PadLeft(2, '0'));
            temp.Append(DataHora.Minute.ToString().PadLeft(2, '0'));

            string documento = GetDocumento();

            // When each part fits its width, the line is 33 characters long: 9 + 1 + 8 + 4 + 11.
            temp.Append(documento.PadLeft(11, '0'));

            return temp.ToString();
        }

        /// <summary>
        /// Uses PIS first, then CPF, and otherwise returns Matricula whatever its value.
        /// </summary>
        private string GetDocumento()
        {
            if (!string.IsNullOrEmpty(PIS)) return PIS;

            if (!string.IsNullOrEmpty(Cpf)) return Cpf;

            return Matricula;
        }
    }
}
