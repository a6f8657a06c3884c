/*
 * Serializes one punch record into 19 bytes (Tamanho 0x13): position, NSR and document, then the
 * date and time to the minute.
 */
using System;
using System.Linq;

namespace Galnelia.Comunicacao
{
    public class RWiFrameMarcacao : RWiFrame
    {
        public RWiFrameMarcacao()
        {
            Tamanho = 0x13;
        }

        public int Posicao;
        public int Nsr;
        public long Documento;
        public DateTime DataHora;

        public override byte[] ToByteArray()
        {
            // The year is written low byte first, unlike the big-endian numeric fields before it,
            // and seconds are not sent.
            var bytes = BitConverter.GetBytes((short)DataHora.Year);
            var frame = BitConverter.GetBytes(Posicao).Reverse()
                                        .Concat(BitConverter.GetBytes(Nsr).Take(4).Reverse())
                                        .Concat(BitConverter.GetBytes(Documento).Take(5).Reverse())
                                        .Concat(new byte[] { (byte)DataHora.Day, (byte)DataHora.Month, bytes[0], bytes[1], (byte)DataHora.Hour, (byte)DataHora.Minute });

            return frame.ToArray();
        }
    }
}
