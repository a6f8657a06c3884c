/*
 * Serializes one employee record into a fixed-width byte frame, with a null Nome or Cartao sent as
 * empty nul-padded text.
 */
using System;
using System.Linq;
using System.Text;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Employee record: 52 + 6 + 4 + 20 + 3 + 1 + 3 + 1 + 1 = 91 bytes, matching Tamanho.
    /// </summary>
    public class RWiFrameFuncionario : RWiFrame
    {
        public RWiFrameFuncionario()
        {
            Tamanho = 91;
        }

        public string Nome;
        public long Documento;
        public string Cartao;
        public int Codigo;
        public bool Mestre;
        public int Senha;
        public bool VerificarDigital;
        public TipoOperacao Operacao;

        public enum TipoOperacao : byte
        {
            Inclusao,
            Alteracao,
            Exclusao,
            LimparLista
        }

        public override byte[] ToByteArray()
        {
            char fillCharacter = '\0';

            // Numbers are written as their low bytes in big-endian order on a little-endian host.
            // So Documento must be below 2^48, and Codigo and Senha at most 16777215, or their
            // higher bytes are dropped. Characters outside ASCII become '?'. A Nome longer than 52
            // characters or a Cartao longer than 20 would lengthen the frame.
            var frame = Encoding.ASCII.GetBytes((Nome ?? "").PadRight(52, fillCharacter))
                                        .Concat(BitConverter.GetBytes(Documento).Take(6).Reverse().ToArray())
                                        .Concat(new byte[] { 0xFF, 0xFF, 0xFF, 0xFF })
                                        .Concat(Encoding.ASCII.GetBytes((Cartao ?? "").PadRight(20, fillCharacter)))
                                        .Concat(BitConverter.GetBytes(Codigo).Take(3).Reverse().ToArray())
                                        .Concat(new byte[] { Convert.ToByte(Mestre) })
                                        .Concat(BitConverter.GetBytes(Senha).Take(3).Reverse().ToArray())
                                        .Concat(new byte[] { Convert.ToByte(VerificarDigital) })
                                        .Concat(new byte[] { 0x00 });

            return frame.ToArray();
        }
    }
}
