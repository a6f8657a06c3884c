// Stand-in for the Nitgen NBioBSP .NET SDK (namespace NITGEN.SDK.NBioBSP): USB readers kept as JSON files per reader serial
// in $NBIOBSP_DIR (default ~/.nbiobsp). A reader is plugged in or not, and holds the finger placed on it (a raw grey image);
// a capture reads that finger, its FIM01_HV template is made from the image (16x16 block means), and VerifyMatch compares
// two templates by their mean difference.
using System;
using System.IO;
using System.Linq;
using Newtonsoft.Json;

namespace NITGEN.SDK.NBioBSP
{
    public class NBioAPI
    {
        private const int LADO = 16;
        private const int LIMIAR_COMPARACAO = 12;
        private static readonly byte[] CABECALHO_FDX = { (byte)'F', (byte)'I', (byte)'M', 1 };

        private Leitor m_aberto;

        public class Error
        {
            public const uint NONE = 0;
            public const uint INVALID_HANDLE = 0x0001;
            public const uint DEVICE_OPEN_FAIL = 0x0101;
            public const uint DEVICE_NOT_OPENED = 0x0105;
            public const uint CAPTURE_TIMEOUT = 0x0204;
            public const uint INVALID_FDX_DATA = 0x0303;

            public static string GetErrorDescription(uint codigo)
            {
                switch (codigo)
                {
                    case NONE: return "No error";
                    case INVALID_HANDLE: return "Invalid handle";
                    case DEVICE_OPEN_FAIL: return "Device open fail";
                    case DEVICE_NOT_OPENED: return "Device not opened";
                    case CAPTURE_TIMEOUT: return "Capture timeout";
                    case INVALID_FDX_DATA: return "Invalid FDx data";
                    default: return "Unknown error (" + codigo + ")";
                }
            }
        }

        public class Type
        {
            public enum DEVICE_ID : short { AUTO = 0x00FF }
            public enum FIR_PURPOSE : byte { VERIFY = 1 }
            public enum WINDOW_STYLE : uint { POPUP = 0, INVISIBLE = 1 }
            public enum MINCONV_DATA_TYPE : int { MINCONV_TYPE_FIM01_HV = 7 }

            public class WINDOW_OPTION_2 { }

            public class WINDOW_OPTION
            {
                public WINDOW_STYLE WindowStyle;
                public WINDOW_OPTION_2 Option2;
            }

            public class FIR_HEADER
            {
                public ushort Quality;
                public FIR_PURPOSE Purpose;
            }

            public class FIR_PAYLOAD { }

            /// <summary>A handle to a captured or imported fingerprint: its template and, for audit data, the image.</summary>
            public class HFIR
            {
                internal byte[] Template;
                internal byte[] Imagem;
                internal uint Largura, Altura;
                internal ushort Qualidade;
                internal FIR_PURPOSE Proposito;
            }
        }

        /// <summary>
        /// The device ID is not looked at: any value opens the first plugged reader in file-name
        /// order, whereas the Nitgen SDK opens the device it names and only picks one itself for
        /// AUTO.
        /// </summary>
        public uint OpenDevice(Type.DEVICE_ID dispositivo)
        {
            m_aberto = Leitor.Conectados().FirstOrDefault();
            return m_aberto == null ? Error.DEVICE_OPEN_FAIL : Error.NONE;
        }

        public uint CloseDevice(Type.DEVICE_ID dispositivo)
        {
            if (m_aberto == null) return Error.DEVICE_NOT_OPENED;
            m_aberto = null;
            return Error.NONE;
        }

        /// <summary>Reads the finger on the opened reader; with no finger there, the capture times out.</summary>
        public uint Capture(Type.FIR_PURPOSE proposito, out Type.HFIR capturado, int tempoLimite, Type.HFIR auditoria, Type.WINDOW_OPTION opcoes)
        {
            capturado = null;
            if (m_aberto == null) return Error.DEVICE_NOT_OPENED;
            // The time limit and window options are ignored. No capture window is shown, and with
            // no finger on the reader the call returns CAPTURE_TIMEOUT at once rather than waiting
            // up to tempoLimite milliseconds as the SDK does.
            var leitor = Leitor.Abrir(m_aberto.Serial);
            if (leitor.Imagem == null) return Error.CAPTURE_TIMEOUT;

            var imagem = Convert.FromBase64String(leitor.Imagem);
            capturado = new Type.HFIR { Template = GerarTemplate(imagem, leitor.Largura, leitor.Altura), Qualidade = Qualidade(imagem), Proposito = proposito };
            if (auditoria != null)
            {
                auditoria.Imagem = imagem;
                auditoria.Largura = leitor.Largura;
                auditoria.Altura = leitor.Altura;
            }
            return Error.NONE;
        }

        public uint VerifyMatch(Type.HFIR capturado, Type.HFIR armazenado, out bool resultado, Type.FIR_PAYLOAD payload)
        {
            resultado = false;
            if (capturado?.Template == null || armazenado?.Template == null) return Error.INVALID_HANDLE;
            // Matching here is the stub's own rule. It takes the mean absolute difference of the
            // 256 block means after the 4-byte header and accepts it when that is at most 12. For
            // example, blocks that differ by 10 on average match, and blocks that differ by 13 do
            // not.
            var diferenca = Enumerable.Range(CABECALHO_FDX.Length, LADO * LADO).Average(i => Math.Abs(capturado.Template[i] - armazenado.Template[i]));
            resultado = diferenca <= LIMIAR_COMPARACAO;
            return Error.NONE;
        }

        public uint GetHeaderFromHandle(Type.HFIR fir, out Type.FIR_HEADER cabecalho)
        {
            cabecalho = null;
            if (fir?.Template == null) return Error.INVALID_HANDLE;
            cabecalho = new Type.FIR_HEADER { Quality = fir.Qualidade, Purpose = fir.Proposito };
            return Error.NONE;
        }

        /// <summary>Means of a 16x16 grid over the image, behind the FIM01 header.</summary>
        private static byte[] GerarTemplate(byte[] imagem, uint largura, uint altura)
        {
            var template = new byte[CABECALHO_FDX.Length + LADO * LADO];
            CABECALHO_FDX.CopyTo(template, 0);
            for (int by = 0; by < LADO; by++)
                for (int bx = 0; bx < LADO; bx++)
                {
                    long soma = 0, n = 0;
                    for (long y = by * altura / LADO; y < (by + 1) * altura / LADO; y++)
                        for (long x = bx * largura / LADO; x < (bx + 1) * largura / LADO; x++, n++)
                            soma += imagem[y * largura + x];
                    template[CABECALHO_FDX.Length + by * LADO + bx] = (byte)(n == 0 ? 0 : soma / n);
                }
            return template;
        }

        /// <summary>Contrast of the image: its standard deviation against the widest possible, 0 to 100.</summary>
        private static ushort Qualidade(byte[] imagem)
        {
            var media = imagem.Average(b => (double)b);
            var desvio = Math.Sqrt(imagem.Average(b => (b - media) * (b - media)));
            return (ushort)Math.Min(100, Math.Round(desvio * 100 / 127.5));
        }

        public class Export
        {
            private readonly NBioAPI m_api;

            public Export(NBioAPI api)
            {
                m_api = api;
            }

            public class EXPORT_DATA { public FINGER_DATA[] FingerData; }
            public class FINGER_DATA { public TEMPLATE_DATA[] Template; }
            public class TEMPLATE_DATA { public byte[] Data; }

            public class EXPORT_AUDIT_DATA { public uint ImageWidth, ImageHeight; public AUDIT_DATA[] AuditData; }
            public class AUDIT_DATA { public IMAGE_DATA[] Image; }
            public class IMAGE_DATA { public byte[] Data; }

            public uint NBioBSPToFDx(Type.HFIR fir, out EXPORT_DATA dados, Type.MINCONV_DATA_TYPE tipo)
            {
                dados = null;
                if (fir?.Template == null) return Error.INVALID_HANDLE;
                dados = new EXPORT_DATA { FingerData = new[] { new FINGER_DATA { Template = new[] { new TEMPLATE_DATA { Data = (byte[])fir.Template.Clone() } } } } };
                return Error.NONE;
            }

            public uint FDxToNBioBSP(byte[] template, Type.MINCONV_DATA_TYPE tipo, Type.FIR_PURPOSE proposito, out Type.HFIR fir)
            {
                fir = null;
                // Only the layout this stub produces is accepted: the 4-byte header followed by
                // 256 block means, 260 bytes in all. Any other length or header gives
                // INVALID_FDX_DATA.
                if (template == null || template.Length != CABECALHO_FDX.Length + LADO * LADO || !template.Take(CABECALHO_FDX.Length).SequenceEqual(CABECALHO_FDX))
                    return Error.INVALID_FDX_DATA;
                fir = new Type.HFIR { Template = (byte[])template.Clone(), Proposito = proposito };
                return Error.NONE;
            }

            public uint NBioBSPToImage(Type.HFIR auditoria, out EXPORT_AUDIT_DATA dados)
            {
                dados = null;
                if (auditoria?.Imagem == null) return Error.INVALID_HANDLE;
                dados = new EXPORT_AUDIT_DATA
                {
                    ImageWidth = auditoria.Largura,
                    ImageHeight = auditoria.Altura,
                    AuditData = new[] { new AUDIT_DATA { Image = new[] { new IMAGE_DATA { Data = auditoria.Imagem } } } }
                };
                return Error.NONE;
            }
        }
    }

    /// <summary>
    /// A reader as the SDK sees it: its state in the reader folder. <see cref="Conectar"/> (plug in or out) and
    /// <see cref="ColocarDedo"/> (a finger placed on the sensor, or lifted with null) are what happens at the reader.
    /// </summary>
    public class Leitor
    {
        public string Serial;
        public bool Conectado;
        public string Imagem;
        public uint Largura, Altura;

        public static string Pasta => Environment.GetEnvironmentVariable("NBIOBSP_DIR") is string pasta && pasta != ""
            ? pasta : Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".nbiobsp");

        private static string Arquivo(string serial) => Path.Combine(Pasta, string.Concat(serial.Split(Path.GetInvalidFileNameChars())) + ".json");

        public static Leitor Abrir(string serial) => File.Exists(Arquivo(serial))
            ? JsonConvert.DeserializeObject<Leitor>(File.ReadAllText(Arquivo(serial))) : new Leitor { Serial = serial };

        /// <summary>The plugged-in readers, by serial; AUTO opens the first.</summary>
        internal static Leitor[] Conectados() => !Directory.Exists(Pasta) ? new Leitor[0]
            : Directory.GetFiles(Pasta, "*.json").OrderBy(x => x, StringComparer.Ordinal)
                       .Select(x => JsonConvert.DeserializeObject<Leitor>(File.ReadAllText(x))).Where(x => x.Conectado).ToArray();

        private void Salvar()
        {
            Directory.CreateDirectory(Pasta);
            File.WriteAllText(Arquivo(Serial), JsonConvert.SerializeObject(this));
        }

        public static void Conectar(string serial, bool conectado)
        {
            var leitor = Abrir(serial);
            leitor.Conectado = conectado;
            leitor.Salvar();
        }

        public static void ColocarDedo(string serial, byte[] imagem, uint largura, uint altura)
        {
            if (imagem != null && imagem.Length != largura * altura) throw new ArgumentException("A imagem deve ter largura x altura bytes.");
            var leitor = Abrir(serial);
            leitor.Imagem = imagem == null ? null : Convert.ToBase64String(imagem);
            leitor.Largura = largura;
            leitor.Altura = altura;
            leitor.Salvar();
        }
    }
}
