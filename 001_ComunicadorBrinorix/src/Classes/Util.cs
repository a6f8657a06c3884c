/*
 * Static helpers for paths, a config lookup, argument joining and IP checks, used by the parsing
 * and strategy classes. PutSlash builds the folder part of the CKREP1.exe path, and
 * verificaArquivoModoWeb reads a key from ativamodoweb.txt in the current directory. The two
 * joiners rebuild one string from an argument array, optionally inserting the ';' separators that
 * GetParametros later splits on.
 */
using System;
using System.Linq;
using System.Text;
using System.IO;
using System.Collections;

namespace ComunicadorBrinorix.Classes
{
    internal static class Util
    {
        /// <summary>
        /// Appends a backslash only when it is missing: C:\App becomes C:\App\, while null, "" and
        /// C:\App\ come back unchanged.
        /// </summary>
        internal static string PutSlash(string caminhoArquivo)
        {
            if (caminhoArquivo != null && !caminhoArquivo.Equals("") && caminhoArquivo.Substring(caminhoArquivo.Length - 1) != @"\")
                return caminhoArquivo + @"\";
            else
                return caminhoArquivo;
        }

        /// <summary>
        /// Looks in the current working directory, not the executable's folder. Each line splits at
        /// its first colon only, so caminhoModoWeb:C:\web keeps C:\web whole; the key matches
        /// ignoring case, and the first line with a non-empty value wins. Returns false and leaves
        /// saida untouched when the file or the key is missing.
        /// </summary>
        internal static bool verificaArquivoModoWeb(string parametro,ref string saida)
        {
            string arquivoConf = Directory.GetCurrentDirectory() + @"\ativamodoweb.txt";

            if (File.Exists(arquivoConf))
            {
                string[] txtConfig = File.ReadAllLines(arquivoConf);
                foreach (string info in txtConfig)
                {
                    string[] infosplit = info.Split(new Char[] { ':' }, 2);
                    if (infosplit.Length == 2 && infosplit[0].Equals(parametro, StringComparison.InvariantCultureIgnoreCase) && infosplit[1].Length > 0)
                    {
                        saida = infosplit[1];
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// With inserirSeparador, blank items are skipped, ';' goes before each item starting with
        /// '/' and after the first item, and a single leading ';' is stripped; e.g. ["/c", "x"]
        /// builds ";/c; x " and returns "/c; x". Without it, items are simply joined by spaces and
        /// the result is trimmed.
        /// </summary>
        internal static string ConvertStringArrayToString(string[] array, bool inserirSeparador = false)
        {
            StringBuilder builder = new StringBuilder();
            bool controlador = true;
            foreach (string valor in array)
            {
                if(inserirSeparador)
                {
                    string v = valor.Trim();

                    if (v.Equals(""))
                        continue;

                    if (v[0].Equals('/'))
                        builder.Append(';');    
                }
                
                builder.Append(valor);

                if(controlador)
                {
                    if (inserirSeparador)
                    {
                        controlador = false;
                        builder.Append(';');
                    }
                }
                builder.Append(' ');
            }
            string texto = builder.ToString();

            if(texto[0].Equals(';'))
                texto = texto.Substring(1,texto.Length-1);

            if(texto[texto.Length-1].Equals(';'))
                texto = texto.Substring(0, texto.Length - 1);

            return texto.Trim();
        }


        /// <summary>
        /// Joins the same way as ConvertStringArrayToString, except that blank items are not
        /// skipped and the result is not trimmed, so it keeps its trailing space.
        /// </summary>
        internal static string ConvertArrayListToString(ArrayList array,bool inserirSeparador = false)
        {
            StringBuilder builder = new StringBuilder();
            bool controlador = true;
            foreach (string valor in array)
            {
                if (inserirSeparador)
                {
                    string v = valor.Trim();

                    if (v[0].Equals('/'))
                        builder.Append(';');
                }

                builder.Append(valor);

                if (controlador)
                {
                    if (inserirSeparador)
                    {
                        controlador = false;
                        builder.Append(';');
                    }
                }
                builder.Append(' ');
            }
            string texto = builder.ToString();

            if (texto[0].Equals(';'))
                texto = texto.Substring(1, texto.Length - 1);

            if (texto[texto.Length - 1].Equals(';'))
                texto = texto.Substring(0, texto.Length - 1);

            return texto;
        }

        // Verifica se diretório existe
        // Pode passar diretório com arquivo ou apenas o diretório. 
        internal static bool VerificarExisteDiretorio(string caminhoNomeArquivo)
        {
            string diretorio = "";

            // GetDirectoryName returns the parent of the last segment: C:\dados\f.txt and
            // C:\dados\ both give C:\dados. It returns null for a root such as C:\, and the input
            // is then checked as given.
            diretorio = Path.GetDirectoryName(caminhoNomeArquivo);

            if (diretorio == null)
                diretorio = caminhoNomeArquivo;

            try
            {
                // Testa se pode acessar o diretório                
                new DirectoryInfo(diretorio);

                // Pode acessar o diretório, verifica se existe
                if (!Directory.Exists(diretorio))
                    return false;

                return true;
            }
            catch (Exception)
            {
                // Se ocorrer algum erro assumi que o diretório não existe
                return false;
            }
        }

        // Verifica se ip é correto.        
        internal static bool IsValidIP(string addr)
        {
            if (addr == null || addr.Equals(""))
            {
                return false;
            }

            int valorByte;
            string[] comAux = addr.Split('.');
            if (comAux.Length != 4)
            {
                return false;
            }

            for (int i = 0; i < comAux.Length; i++)
            {
                if (!Int32.TryParse(comAux[i], out valorByte))
                {
                    return false;
                }

                // O primeiro numero não pode ser 0 (ex.: 0.23.23.23)
                if (i == 0 && valorByte == 0) 
                {
                    return false;
                }

                if ((valorByte >= 0) && (valorByte <= 255))
                {
                    continue;
                }
                else
                {
                    return false;
                }
            }
            return true;
        }
    }
}
