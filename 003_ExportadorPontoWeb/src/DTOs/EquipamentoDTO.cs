/*
 * One device record: its Descricao, an int Tipo, the communication channel, and its IP address. It
 * also names its company and related companies by CNPJ/CPF strings, plus a centre of costs.
 */
using System.Collections.Generic;

namespace ExportadorPontoWeb.DTOs
{
    internal class EquipamentoDTO
    {
        /// <summary>
        /// Values are explicit, so each stored byte keeps its meaning even though Nenhum sits
        /// between Usb and Paralela.
        /// </summary>
        public enum TipoComunicacao : byte
        {
            Serial = 0,
            TcpIp = 1,
            Modem = 2,
            Usb = 3,
            Nenhum = 4,
            Paralela = 5,
            Gprs = 6
        }

        public string Descricao { get; set; }

        /// <summary>
        /// A plain int, separate from the Comunicacao enum.
        /// </summary>
        public int Tipo { get; set; }

        public TipoComunicacao Comunicacao { get; set; }

        public string EnderecoIP { get; set; }

        public string EmpresaCnpjCpf { get; set; }

        public List<string> EmpresasRelacionadasCnpjCpf { get; set; }

        public string CentroDeCustos { get; set; }

        public bool EnviarSomenteCentroDeCustos { get; set; }
    }
}
