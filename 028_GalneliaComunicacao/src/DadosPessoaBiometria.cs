
/*
 * Holds one biometric sample of a person: its type, its template as bytes and as text, an optional
 * finger, a quality value and an image.
 */
namespace Galnelia.Comunicacao
{
    public class DadosPessoaBiometria
    {
        public int PessoaId { get; set; }
        public TipoBiometria Tipo { get; set; }
        public byte[] Template { get; set; }
        public string TemplateCodigo { get; set; }
        public TipoDedo? Dedo { get; set; }
        public int Qualidade { get; set; }
        public byte[] Imagem { get; set; }
    }
}
