// Stand-in for the LC USB finger reader's SDK (LCBio). The repo holds no SDK for this reader: these are the calls 028's
// LeitorLC makes, shaped like the other readers' SDKs, on readers kept as folders under $LCBIO_DIR (default ./lcbio), as
// LeitorUsb.cs (linked from stubs/Suprema.UFScanner) says. Templates are 16x16 block means of a 256x360 image; two
// templates match when they are of the same finger.
using System.Linq;
using LeitoresUsb;

namespace LCBio
{
    public enum Resultado
    {
        Ok = 0,
        SemLeitor = 1,
        NaoAberto = 2,
        TempoEsgotado = 3,
        TemplateInvalido = 4
    }

    public class LeitorLCBio
    {
        private const int LARGURA = 256, ALTURA = 360, LADO = 16;
        private string m_serial;

        private static string Pasta => LeitorUsb.Pasta("LCBIO_DIR", "lcbio");

        /// <summary>Opens the first plugged reader.</summary>
        public Resultado Abrir()
        {
            m_serial = LeitorUsb.Plugados(Pasta).FirstOrDefault();
            return m_serial == null ? Resultado.SemLeitor : Resultado.Ok;
        }

        public Resultado Fechar()
        {
            if (m_serial == null) return Resultado.NaoAberto;
            m_serial = null;
            return Resultado.Ok;
        }

        private Resultado Estado() => m_serial == null ? Resultado.NaoAberto : LeitorUsb.Plugado(Pasta, m_serial) ? Resultado.Ok : Resultado.SemLeitor;

        public Resultado LerIdentificacao(out string serial, out string modelo)
        {
            serial = modelo = null;
            var estado = Estado();
            if (estado != Resultado.Ok) return estado;
            serial = m_serial;
            modelo = LeitorUsb.Atributo(Pasta, m_serial, "modelo", "USB");
            return Resultado.Ok;
        }

        /// <summary>Waits for a finger on the sensor and gives its grey image (one byte a pixel), template and quality.</summary>
        public Resultado Capturar(out byte[] imagem, out int largura, out int altura, out byte[] template, out int qualidade)
        {
            imagem = template = null;
            largura = altura = qualidade = 0;
            var estado = Estado();
            if (estado != Resultado.Ok) return estado;
            imagem = LeitorUsb.EsperarDedo(Pasta, m_serial, LARGURA, ALTURA);
            if (imagem == null) return Resultado.TempoEsgotado;
            template = LeitorUsb.Template(imagem, LARGURA, ALTURA, LADO, LADO);
            largura = LARGURA;
            altura = ALTURA;
            qualidade = LeitorUsb.Qualidade(imagem);
            return Resultado.Ok;
        }

        public Resultado Comparar(byte[] template1, byte[] template2, out bool conferem)
        {
            conferem = false;
            if (template1?.Length != LADO * LADO || template2?.Length != LADO * LADO) return Resultado.TemplateInvalido;
            conferem = LeitorUsb.Conferem(template1, template2);
            return Resultado.Ok;
        }
    }
}
