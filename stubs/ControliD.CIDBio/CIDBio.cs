// Stand-in for the Control iD iDBio SDK (namespace ControliD, class CIDBio): the members 028's LeitoriDBio calls, on
// readers kept as folders under $CIDBIO_DIR (default ./cidbio), as LeitorUsb.cs (linked from stubs/Suprema.UFScanner)
// says. Templates are text (Base64 of 16x16 block means of a 300x400 image); three templates merge into their mean
// only when all three are of the same finger.
using System;
using System.Linq;
using LeitoresUsb;

namespace ControliD
{
    public enum RetCode
    {
        E_OK = 0,
        E_TIMEOUT = 1,
        E_NO_DEVICE = 2,
        E_NOT_INITIALIZED = 3,
        E_MERGE_FAILED = 4,
        E_INVALID_TEMPLATE = 5
    }

    public class CIDBio
    {
        private const int LARGURA = 300, ALTURA = 400, LADO = 16;
        private static readonly object s_trava = new object();
        private static string s_serial;

        private static string Pasta => LeitorUsb.Pasta("CIDBIO_DIR", "cidbio");

        /// <summary>Opens the first plugged reader.</summary>
        public static RetCode Init()
        {
            lock (s_trava) s_serial = LeitorUsb.Plugados(Pasta).FirstOrDefault();
            return s_serial == null ? RetCode.E_NO_DEVICE : RetCode.E_OK;
        }

        public static RetCode Terminate()
        {
            lock (s_trava) s_serial = null;
            return RetCode.E_OK;
        }

        public RetCode CaptureImageAndTemplate(out string template, out byte[] imagem, out uint largura, out uint altura, out int qualidade)
        {
            template = null; imagem = null; largura = altura = 0; qualidade = 0;
            var serial = s_serial;
            if (serial == null) return RetCode.E_NOT_INITIALIZED;
            if (!LeitorUsb.Plugado(Pasta, serial)) return RetCode.E_NO_DEVICE;
            imagem = LeitorUsb.EsperarDedo(Pasta, serial, LARGURA, ALTURA);
            if (imagem == null) return RetCode.E_TIMEOUT;
            template = Convert.ToBase64String(LeitorUsb.Template(imagem, LARGURA, ALTURA, LADO, LADO));
            largura = LARGURA;
            altura = ALTURA;
            qualidade = LeitorUsb.Qualidade(imagem);
            return RetCode.E_OK;
        }

        public RetCode MergeTemplates(string t1, string t2, string t3, out string resultado)
        {
            resultado = null;
            byte[][] templates;
            try { templates = new[] { t1, t2, t3 }.Select(Convert.FromBase64String).ToArray(); }
            catch (Exception ex) when (ex is FormatException || ex is ArgumentNullException) { return RetCode.E_INVALID_TEMPLATE; }
            if (templates.Any(x => x.Length != LADO * LADO)) return RetCode.E_INVALID_TEMPLATE;
            if (!LeitorUsb.Conferem(templates[0], templates[1]) || !LeitorUsb.Conferem(templates[0], templates[2]) || !LeitorUsb.Conferem(templates[1], templates[2]))
                return RetCode.E_MERGE_FAILED;
            resultado = Convert.ToBase64String(Enumerable.Range(0, LADO * LADO).Select(i => (byte)templates.Average(t => t[i])).ToArray());
            return RetCode.E_OK;
        }

        /// <summary>Answers for the first plugged reader, opened or not.</summary>
        public RetCode GetDeviceInfo(out string serial, out string versao, out string modelo)
        {
            serial = LeitorUsb.Plugados(Pasta).FirstOrDefault();
            versao = modelo = null;
            if (serial == null) return RetCode.E_NO_DEVICE;
            versao = LeitorUsb.Atributo(Pasta, serial, "versao", "1.0");
            modelo = LeitorUsb.Atributo(Pasta, serial, "modelo", "iDBio");
            return RetCode.E_OK;
        }
    }
}
