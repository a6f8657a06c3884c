/*
 * Builds the wire bytes for a fingerprint transfer. A header holding the command, the parameter
 * bytes, the document and the flag comes first, then its checksum and an end marker. The Digital
 * template bytes and a second checksum follow.
 */
using System;
using System.Linq;

namespace Galnelia.Comunicacao
{
    public class RWiFrameDigital : RWiFrame
    {
        public byte Comando { get; set; }

        public byte Flag { get; set; }

        public byte[] Digital { get; set; }

        public int NumeroDigital { get; set; }
        public int TotalDigital { get; set; }
        public byte[] Parametro { get; set; }
        public long Documento { get; set; }

        private const byte END = 0x40;

        public bool IsValid(RWiPackage.Comandos comando)
        {
            return (Comando == (byte)comando) && (Flag == (byte)RWiPackage.Flags.DADOS_OK);
        }

        public override byte[] ToByteArray()
        {
            // Documento contributes its low six bytes without reversal, so they are sent low byte
            // first.
            var framws = new byte[] { 0x0A }
                            .Concat(new byte[4].ToArray())
                            .Concat(new byte[] { Comando })
                            .Concat(Parametro)
                            .Concat(new byte[] { 0x00, 0x00, 0x03, 0x23 })
                            .Concat(BitConverter.GetBytes(Documento).Take(6).ToArray())
                            .Concat(new byte[] { Flag });

            framws = framws.Concat(new byte[] { framws.ToArray().CheckSum(), END });
            framws = framws.Concat(Digital);

            var package = framws.ToArray();
            // The second checksum covers every byte from index 21 to the end. Which header bytes
            // that includes depends on the length of Parametro.
            var bccDigitais = package.Skip(21).Take(package.Count() - 1).ToArray().CheckSum();
            package = package.Concat(new byte[] { bccDigitais }).ToArray();

            return package;
        }
    }
}
