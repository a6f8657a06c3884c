using System;

namespace Galnelia.Comunicacao.Classes.Equipamentos.ZK
{
    /// <summary>
    /// Settings of a ZK push device, kept in DadosEquipamento.Configuracao as backslash-separated fields ending in a backslash:
    /// the serial number (the SN the device sends with each request), the name, firmware, IP, mask and gateway read from the
    /// device, and the index of the last record collected. Missing fields keep their defaults.
    /// </summary>
    public class ZKPushConfiguracao
    {
        public string NumeroSerial { get; set; } = "";
        public string NomeEquipamento { get; set; } = "";
        public string VersaoFirmware { get; set; } = "";
        public string EnderecoIP { get; set; } = "";
        public string MascaraRede { get; set; } = "";
        public string Gateway { get; set; } = "";
        public long UltimoIndiceColetado { get; set; }

        public static ZKPushConfiguracao ConverterConfiguracao(string configuracao)
        {
            var campos = (configuracao ?? "").Split('\\');
            string Campo(int indice) => campos.Length > indice ? campos[indice] : "";

            long.TryParse(Campo(6), out long ultimoIndice);
            return new ZKPushConfiguracao
            {
                NumeroSerial = Campo(0),
                NomeEquipamento = Campo(1),
                VersaoFirmware = Campo(2),
                EnderecoIP = Campo(3),
                MascaraRede = Campo(4),
                Gateway = Campo(5),
                UltimoIndiceColetado = ultimoIndice
            };
        }

        public static string ConverterConfiguracao(ZKPushConfiguracao configuracao)
        {
            return string.Join("\\", configuracao.NumeroSerial, configuracao.NomeEquipamento, configuracao.VersaoFirmware, configuracao.EnderecoIP,
                               configuracao.MascaraRede, configuracao.Gateway, configuracao.UltimoIndiceColetado) + "\\";
        }
    }
}
