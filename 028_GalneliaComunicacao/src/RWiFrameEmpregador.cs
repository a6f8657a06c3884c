/*
 * Serializes an employer record into the 262 bytes stored in Tamanho: a type byte, a 6-byte
 * identifier, a 5-byte CEI, then name and location as nul-padded ASCII.
 */
using System;
using System.Linq;
using System.Text;

namespace Galnelia.Comunicacao
{
    public class RWiFrameEmpregador : RWiFrame
    {
        public RWiFrameEmpregador()
        {
            Tamanho = 262;
        }

        public byte TipoIdentificador;
        public long Identificador;
        public long Cei;
        public string RazaoSocial;
        public string Local;

        public override byte[] ToByteArray()
        {
            char fillCharacter = '\0';

            // Taking the low bytes and reversing them gives big-endian order on a little-endian
            // host. RazaoSocial may be at most 150 characters and Local at most 100, or the frame
            // grows past 262 bytes.
            var frame = new byte[] { TipoIdentificador }
                        .Concat(BitConverter.GetBytes(Identificador).Take(6).Reverse().ToArray())
                        .Concat(BitConverter.GetBytes(Cei).Take(5).Reverse().ToArray())
                        .Concat(Encoding.ASCII.GetBytes(RazaoSocial.PadRight(150, fillCharacter)))
                        .Concat(Encoding.ASCII.GetBytes(Local.PadRight(100, fillCharacter)));

            return frame.ToArray();
        }
    }
}
