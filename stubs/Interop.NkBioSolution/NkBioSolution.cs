// Stand-in for the fingerprint maker's capture SDK (COM interop Interop.NkBioSolution.dll, namespace NkBioSolution): the
// sensors, the template base and the templates. State lives under $NEOKOROS_SDK_DIR (default folder "neokoros-sdk" beside
// this dll):
//   usb/<serial>/                 a USB sensor that is plugged in;
//   terminais/<ip>/terminal.ini   a network terminal ("serial=<n>"), whose sensor is "NK:<n>";
//   servidores/<host>/base.txt    the template base of the capture server <host>, one template a line:
//                                 id TAB code TAB finger TAB format TAB base64 data.
// The finger on a sensor is an image file in the sensor's folder: dedo1.*, dedo2.*, dedo3.* for the three samples, or
// dedo.* for all of them. A template is made from the image (a 32x32 grey-level bit map, 128 bytes).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

[assembly: InternalsVisibleTo("AxNkBioSolution")]

namespace NkBioSolution
{
    public enum NkFPTemplateFormat { HWT = 0 }

    public enum NkFPOperationMode { Ready = 0, Capture = 1 }

    public interface NeokorosFPTemplate
    {
        string Code { get; set; }
        object Data { get; set; }
        int FingerIndex { get; set; }
        NkFPTemplateFormat Format { get; set; }
    }

    public class NeokorosFPTemplateClass : NeokorosFPTemplate
    {
        public string Code { get; set; }
        public object Data { get; set; }
        public int FingerIndex { get; set; }
        public NkFPTemplateFormat Format { get; set; }
    }

    /// <summary>The folders of the state and the making and matching of templates.</summary>
    static class Estado
    {
        internal static string Pasta =>
            Environment.GetEnvironmentVariable("NEOKOROS_SDK_DIR") is string p && p != ""
                ? p : Path.Combine(Path.GetDirectoryName(typeof(Estado).Assembly.Location), "neokoros-sdk");

        /// <summary>The folder of a sensor: "NK:n" is the sensor of the terminal with serial n, any other serial a USB sensor.</summary>
        internal static string PastaSensor(string serial)
        {
            if (serial.StartsWith("NK:"))
            {
                var terminais = Path.Combine(Pasta, "terminais");
                if (!Directory.Exists(terminais)) return null;
                return Directory.GetDirectories(terminais).FirstOrDefault(d =>
                    File.Exists(Path.Combine(d, "terminal.ini")) &&
                    File.ReadAllLines(Path.Combine(d, "terminal.ini")).Any(l => l.Trim() == "serial=" + serial.Substring(3)));
            }
            var usb = Path.Combine(Pasta, "usb", serial);
            return Directory.Exists(usb) ? usb : null;
        }

        internal static byte[] Template(Bitmap imagem)
        {
            const int N = 32;
            var cinza = new int[N * N];
            for (int y = 0; y < N; y++)
                for (int x = 0; x < N; x++)
                {
                    var c = imagem.GetPixel(x * imagem.Width / N, y * imagem.Height / N);
                    cinza[y * N + x] = (c.R * 30 + c.G * 59 + c.B * 11) / 100;
                }
            var media = cinza.Average();
            var dados = new byte[N * N / 8];
            for (int i = 0; i < cinza.Length; i++)
                if (cinza[i] < media) dados[i / 8] |= (byte)(1 << (i % 8));
            return dados;
        }

        /// <summary>Two templates are of one finger when at most 1 bit in 16 differs.</summary>
        internal static bool Conferem(byte[] a, byte[] b)
        {
            if (a == null || b == null || a.Length != b.Length) return false;
            int diferentes = 0;
            for (int i = 0; i < a.Length; i++)
                for (int v = a[i] ^ b[i]; v != 0; v &= v - 1) diferentes++;
            return diferentes <= a.Length * 8 / 16;
        }
    }

    /// <summary>The template base of the capture server that the owner names.</summary>
    public class NeokorosFPBase
    {
        internal class Registro { internal int Id, Dedo; internal string Codigo; internal NkFPTemplateFormat Formato; internal byte[] Dados; }

        readonly Func<string> servidor;

        internal NeokorosFPBase(Func<string> servidor) { this.servidor = servidor; }

        public bool Active { get; set; }

        string Arquivo
        {
            get
            {
                var host = servidor();
                if (string.IsNullOrEmpty(host)) throw new COMException("No capture server");
                return Path.Combine(Estado.Pasta, "servidores", host, "base.txt");
            }
        }

        internal List<Registro> Ler()
        {
            var arquivo = Arquivo;
            if (!File.Exists(arquivo)) return new List<Registro>();
            return File.ReadAllLines(arquivo).Where(l => l != "").Select(l => l.Split('\t')).Select(c => new Registro
            {
                Id = int.Parse(c[0]), Codigo = c[1], Dedo = int.Parse(c[2]),
                Formato = (NkFPTemplateFormat)Enum.Parse(typeof(NkFPTemplateFormat), c[3]), Dados = Convert.FromBase64String(c[4])
            }).ToList();
        }

        void Gravar(List<Registro> registros)
        {
            var arquivo = Arquivo;
            Directory.CreateDirectory(Path.GetDirectoryName(arquivo));
            File.WriteAllLines(arquivo, registros.Select(r => string.Join("\t", r.Id, r.Codigo, r.Dedo, r.Formato, Convert.ToBase64String(r.Dados))));
        }

        internal int Incluir(string codigo, int dedo, NkFPTemplateFormat formato, byte[] dados)
        {
            var registros = Ler();
            var id = registros.Count == 0 ? 1 : registros.Max(r => r.Id) + 1;
            registros.Add(new Registro { Id = id, Codigo = codigo, Dedo = dedo, Formato = formato, Dados = dados });
            Gravar(registros);
            return id;
        }

        public void DeleteByCode(string code)
        {
            var registros = Ler();
            registros.RemoveAll(r => r.Codigo == code);
            Gravar(registros);
        }

        public void Delete(int id)
        {
            var registros = Ler();
            registros.RemoveAll(r => r.Id == id);
            Gravar(registros);
        }

        public void EnrollTemplate(NeokorosFPTemplate template) =>
            Incluir(template.Code, template.FingerIndex, template.Format, (byte[])template.Data);

        public object GetIdsForCode(string code) => Ler().Where(r => r.Codigo == code).Select(r => r.Id).ToArray();

        /// <summary>Nothing when the base holds no template of that id.</summary>
        public NeokorosFPTemplate GetTemplate(int id, NkFPTemplateFormat format)
        {
            var r = Ler().FirstOrDefault(x => x.Id == id && x.Formato == format);
            if (r == null) return null;
            return new NeokorosFPTemplateClass { Code = r.Codigo, Data = r.Dados, FingerIndex = r.Dedo, Format = r.Formato };
        }
    }

    /// <summary>One sensor: a USB reader or a terminal's reader.</summary>
    public class NeokorosFPCapture
    {
        NkFPOperationMode modo;
        readonly string pasta;

        internal NeokorosFPCapture(string serial, string pasta)
        {
            SensorSerialNumber = serial;
            this.pasta = pasta;
        }

        /// <summary>Called when the sensor is put into capture mode.</summary>
        internal Action<NeokorosFPCapture> IniciarCaptura;
        /// <summary>The template of the last capture whose samples agreed.</summary>
        internal byte[] TemplateCapturado;

        public NeokorosFPBase Base { get; set; }
        public string SensorSerialNumber { get; }
        /// <summary>The image of the last sample read.</summary>
        public object Picture { get; private set; }

        public NkFPOperationMode OperationMode
        {
            get => modo;
            set
            {
                modo = value;
                if (value == NkFPOperationMode.Capture) { TemplateCapturado = null; IniciarCaptura?.Invoke(this); }
            }
        }

        /// <summary>Reads sample n (1 to 3) when a finger lies on the sensor: its template, or null while there is none.</summary>
        internal byte[] LerAmostra(int n)
        {
            var arquivo = new[] { "dedo" + n + ".*", "dedo.*" }
                .Select(m => Directory.GetFiles(pasta, m).OrderBy(f => f, StringComparer.Ordinal).FirstOrDefault())
                .FirstOrDefault(f => f != null);
            if (arquivo == null) return null;
            Bitmap imagem;
            using (var lida = Image.FromFile(arquivo)) imagem = new Bitmap(lida);
            Picture = imagem;
            return Estado.Template(imagem);
        }

        /// <summary>Stores the captured template in the sensor's base; returns its id.</summary>
        public int Enroll(string code, int finger)
        {
            if (Base == null || TemplateCapturado == null) throw new COMException("Nothing captured to enroll");
            return Base.Incluir(code, finger, NkFPTemplateFormat.HWT, TemplateCapturado);
        }
    }
}
