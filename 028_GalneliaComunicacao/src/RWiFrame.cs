/*
 * Base for device frames: a byte length plus serialization.
 */
namespace Galnelia.Comunicacao
{
    public abstract class RWiFrame
    {
        public int Tamanho;

        public abstract byte[] ToByteArray();
    }
}
