// Stand-in part shared by the USB finger reader stand-ins (Suprema.UFScanner, ControliD.CIDBio, LCBio), compiled into each:
// a reader is a folder named by its serial under the stand-in's folder (an environment variable names it); the folder
// there is the reader plugged in, the first by name is the one used. A file <serial>/dedo holding "<finger name> [dx dy]"
// is a finger laid on the sensor (moved dx, dy pixels); <serial>/modelo and <serial>/versao, the reader's model and firmware. The image is drawn from the
// finger's name and place, the template (block means) from the image: the same finger gives the same template again,
// another finger another one.
using System;
using System.IO;
using System.Linq;
using System.Threading;

namespace LeitoresUsb
{
    internal static class LeitorUsb
    {
        private const int ESPERA_DEDO_MS = 2000;
        private const double LIMIAR_COMPARACAO = 12;

        internal static string Pasta(string variavel, string padrao) =>
            Environment.GetEnvironmentVariable(variavel) is string pasta && pasta != "" ? pasta : padrao;

        internal static string[] Plugados(string pasta) => !Directory.Exists(pasta) ? new string[0]
            : Directory.GetDirectories(pasta).Select(Path.GetFileName).OrderBy(x => x, StringComparer.Ordinal).ToArray();

        internal static bool Plugado(string pasta, string serial) => serial != null && Directory.Exists(Path.Combine(pasta, serial));

        /// <summary>A reader's own data (modelo, versao): its file in the reader's folder, else what the stand-in's reader is.</summary>
        internal static string Atributo(string pasta, string serial, string nome, string padrao)
        {
            var arquivo = Path.Combine(pasta, serial, nome);
            return File.Exists(arquivo) && File.ReadAllText(arquivo).Trim() is string valor && valor != "" ? valor : padrao;
        }

        /// <summary>Waits up to two seconds for a finger on the sensor and draws it; null when none came.</summary>
        internal static byte[] EsperarDedo(string pasta, string serial, int largura, int altura)
        {
            var arquivo = Path.Combine(pasta, serial, "dedo");
            for (var inicio = DateTime.Now; ; Thread.Sleep(100))
            {
                var partes = File.Exists(arquivo) ? File.ReadAllText(arquivo).Split((char[])null, StringSplitOptions.RemoveEmptyEntries) : new string[0];
                if (partes.Length > 0)
                    return Desenhar(partes[0], partes.Length > 2 ? int.Parse(partes[1]) : 0, partes.Length > 2 ? int.Parse(partes[2]) : 0, largura, altura);
                if ((DateTime.Now - inicio).TotalMilliseconds >= ESPERA_DEDO_MS || !Plugado(pasta, serial)) return null;
            }
        }

        /// <summary>The finger's print: a seeded relief (6x6 control values) under ridges, inside the oval the finger touches; 255 elsewhere.</summary>
        internal static byte[] Desenhar(string nome, int dx, int dy, int largura, int altura)
        {
            uint s = 2166136261;
            foreach (var c in nome) s = (s ^ c) * 16777619;
            if (s == 0) s = 1;
            uint Proximo() { s ^= s << 13; s ^= s >> 17; s ^= s << 5; return s; }
            double angulo = Proximo() % 180 * Math.PI / 180, periodo = 6 + Proximo() % 5;
            var grade = Enumerable.Range(0, 36).Select(i => 40.0 + Proximo() % 160).ToArray();
            var imagem = new byte[largura * altura];
            double cx = largura / 2.0 + dx, cy = altura / 2.0 + dy;
            for (int y = 0; y < altura; y++)
                for (int x = 0; x < largura; x++)
                {
                    double fx = x - cx, fy = y - cy;
                    if (fx * fx / (0.1764 * largura * largura) + fy * fy / (0.1764 * altura * altura) > 1) { imagem[y * largura + x] = 255; continue; }
                    double gx = (fx / largura + 0.5) * 5, gy = (fy / altura + 0.5) * 5;
                    int ix = Math.Min(4, Math.Max(0, (int)gx)), iy = Math.Min(4, Math.Max(0, (int)gy));
                    double tx = Math.Min(1, Math.Max(0, gx - ix)), ty = Math.Min(1, Math.Max(0, gy - iy));
                    double fundo = grade[iy * 6 + ix] * (1 - tx) * (1 - ty) + grade[iy * 6 + ix + 1] * tx * (1 - ty) + grade[(iy + 1) * 6 + ix] * (1 - tx) * ty + grade[(iy + 1) * 6 + ix + 1] * tx * ty;
                    double v = fundo + 30 * Math.Sin((fx * Math.Cos(angulo) + fy * Math.Sin(angulo)) * 2 * Math.PI / periodo);
                    imagem[y * largura + x] = (byte)Math.Min(254, Math.Max(0, v));
                }
            return imagem;
        }

        internal static byte[] Template(byte[] imagem, int largura, int altura, int colunas, int linhas)
        {
            var template = new byte[colunas * linhas];
            for (int by = 0; by < linhas; by++)
                for (int bx = 0; bx < colunas; bx++)
                {
                    long soma = 0, n = 0;
                    for (int y = by * altura / linhas; y < (by + 1) * altura / linhas; y++)
                        for (int x = bx * largura / colunas; x < (bx + 1) * largura / colunas; x++, n++) soma += imagem[y * largura + x];
                    template[by * colunas + bx] = (byte)(soma / n);
                }
            return template;
        }

        /// <summary>Contrast of the print: its standard deviation against the widest possible, 0 to 100.</summary>
        internal static int Qualidade(byte[] imagem)
        {
            var media = imagem.Average(b => (double)b);
            return (int)Math.Min(100, Math.Round(Math.Sqrt(imagem.Average(b => (b - media) * (b - media))) * 100 / 127.5));
        }

        internal static bool Conferem(byte[] a, byte[] b) =>
            a != null && b != null && a.Length == b.Length && a.Length > 0 && a.Zip(b, (x, y) => Math.Abs(x - y)).Average() <= LIMIAR_COMPARACAO;
    }
}
