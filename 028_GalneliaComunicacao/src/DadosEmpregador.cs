/*
 * Holds employer identification for one equipment, with a document type and a flag that switches
 * validation off.
 */
using System;

namespace Galnelia.Comunicacao
{
    public class DadosEmpregador
    {
        public DadosEmpregador()
        {
            // NaoValidar starts as true rather than the bool default false, so callers must clear
            // it explicitly.
            this.NaoValidar = true;
        }
        /// <summary>
        /// CNPJ is 0 and CPF is 1, one below DadosRB1.Empresa.TipoIdentificador, so a plain numeric
        /// cast between the two changes meaning.
        /// </summary>
        public enum TipoDocumento : byte
        {
            CNPJ,
            CPF
        }

        public int EquipamentoId { get; set; }
        public String RazaoSocial { get; set; }
        public String Local { get; set; }
        public DadosEmpregador.TipoDocumento TipoDeDocumento { get; set; }
        public String Documento { get; set; }
        public String Cei { get; set; }
        public Boolean NaoValidar { get; set; }
    }
}
