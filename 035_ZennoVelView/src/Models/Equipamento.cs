/*
 * Describes a device with its address and communication type; the enum values are implicit from
 * zero in declared order, so reordering them changes their numbers.
 */
namespace ZennoVel.View.Models
{
    public class Equipamento
    {
        public int Id { get; set; }

        public string Descricao { get; set; }

        public string MarcaModelo { get; set; }

        public string Ip { get; set; }

        public TipoComunicacao TipoDeComunicacao { get; set; }

        // Enums
        public enum TipoComunicacao
        {
            Serial,
            TcpIp,
            Modem,
            Usb,
            Nenhum,
            Paralela,
            Gprs,
            IdCloud
        }
    }
}
