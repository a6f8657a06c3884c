/*
 * Static helpers shared across the library: text cleanup (accents, special characters, leading
 * zeros, digit extraction), mod-11 check-digit validation of PIS and CPF numbers, conversions
 * between clock text, seconds and minutes, nullable number parsing, ping retries, Windows-1252
 * code conversions, and appending error and diagnostic entries to text files in the application
 * folder. Several helpers build on each other: ValidarPis runs RetornarSomenteNumeros then
 * TirarZerosEsquerda, ValidarCpf and PreencherMascaraCpf reduce input to digits first, and Left
 * and Right pass text through TirarAcentos and then RemoverCaracteresEspeciais. The log writers
 * and PipeManager resolve paths from CaminhoApp.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Text;
using System.Threading;

namespace Galnelia.Comunicacao
{
    public static class ModuloGeral
    {
        /// <summary>
        /// Date and time patterns; GravarErro and GravarLogDiversos write the same pattern as
        /// FORMATO_DATAHORA_COMPLETA_MILESIMOS as a literal.
        /// </summary>
        public const string FORMATO_DATA = "dd/MM/yyyy";
        public const string FORMATO_DATAHORA_COMPLETA = "dd/MM/yyyy HH:mm:ss";
        public const string FORMATO_DATAHORA_COMPLETA_MILESIMOS = "dd/MM/yyyy HH:mm:ss ffff";
        public const int ID_FUSO_HORARIO_BRASILIA = 35;

        /// <summary>
        /// Base directory of the running application; the log files and the executable launched by
        /// PipeManager are resolved from here.
        /// </summary>
        public static string CaminhoApp { get { return AppDomain.CurrentDomain.BaseDirectory; } }
        /// <summary>
        /// Builds the code page 1252 encoding on each access; Asc and Chr use it for characters
        /// outside 0 to 127.
        /// </summary>
        public static Encoding ENCODING_WINDOWS_1252 { get { return Encoding.GetEncoding(1252); } }

        /// <summary>
        /// Retorna o texto passado removendo todos os caracteres especiais como * ' / = etc.
        /// </summary>
        /// <param name="texto"> Texto</param>
        public static string RemoverCaracteresEspeciais(string texto)
        {
            // Characters to remove; letters, digits, spaces, '-', '.' and ',' are not in the list
            // and stay.
            char[] lista = {
                               '\'', '!', '@', '#', '$', '%', '¨', '&', '*', '?', '_', '[', ']', '+', '/', '\\',
                               '|', '=', '£', '¬', '§', ';', ':', 'º', 'ª', '°', '(', ')', '{', '}', '"'
                           };

            // Each listed character is removed everywhere it occurs, so "a/b*c" becomes "abc"; the
            // IndexOf test only skips a Replace that would change nothing.
            for (int i = 0; i < lista.Length; i++)
                if (texto.IndexOf(lista[i]) != -1)
                    texto = texto.Replace(lista[i].ToString(), "");

            return texto;
        }

        /// <summary>
        /// Retorna somente oo texto a partir do numero que não são zeros.
        /// </summary>
        /// <param name="texto"> Texto</param>
        public static string TirarZerosEsquerda(this string texto)
        {
            // Stays empty when every character is '0', so "000" returns an empty string rather
            // than "0".
            string resultado = "";

            if (String.IsNullOrWhiteSpace(texto))
                return String.Empty;

            // Trimming first means spaces don't stop the scan: " 0042 " becomes "42".
            texto = texto.Trim();

            for (int f = 0; f < texto.Length; f++)
                if (texto[f] != '0')
                {
                    // Returns everything from the first non-zero character on, inner zeros
                    // included: "00102" gives "102".
                    resultado = texto.Substring(f);
                    break;
                }

            return resultado;
        }

        /// <summary>
        /// Retorna somente os números contidos no texto. Caso não haja nenhum, retorna "0".
        /// </summary>
        /// <param name="campo"> Texto</param>
        public static string RetornarSomenteNumeros(object campo)
        {
            // Accepts any object and works on its ToString text; null and blank text yield "0".
            string texto = campo == null ? null : campo.ToString();

            if (string.IsNullOrWhiteSpace(texto))
                return "0";

            StringBuilder sb = new StringBuilder();

            // char.IsNumber also accepts Unicode numeric characters beyond 0-9, and those are
            // copied too.
            for (int i = 0; i < texto.Length; i++)
                if (char.IsNumber(texto[i]))
                    sb.Append(texto[i]);

            // Guarantees a non-empty result, so "abc" returns "0", which ValidarPis then reduces
            // further.
            if (sb.Length == 0)
                sb.Append("0");

            return sb.ToString();
        }

        /// <summary>
        /// Retorna o texto passado sem acentos
        /// </summary>
        /// <param name="palavra"> Texto</param>
        public static string TirarAcentos(this string palavra)
        {
            // Each character here is replaced by the character at the same index in charsEmLugar,
            // so both arrays must keep the same length and order; for example 'Ã' maps to 'A' and
            // '´' to a space.
            char[] charsAComparar = {
                'à', 'À', 'º', 'Ã', 'Â', 'Á', 'Ä', 'Ç', 'É',
                'Í', 'Ñ', 'Ì', 'Ó', 'Ô', 'Õ', 'Ö', 'Ú', 'Ü',
                'á', 'â', 'ñ', 'ä', 'ç', 'é', 'ê', 'ë', 'í', 'ó', 'ô',
                'õ', 'ö', 'ú', 'ã', 'ª', '´', '°', 'º', 'Ë', 'ü', 'ï',
                'Ï', 'Ê'
            };

            char[] charsEmLugar = {
                'a', 'A', 'o', 'A','A','A','A','C','E',
                'I','N','I','O','O','O','O','U','U',
                'a','a','n','a','c','e','e','e','i','o','o',
                'o','o','u','a','a',' ','o','o','E','u','i',
                'I','E'
            };

            // Null passes through unchanged instead of throwing.
            if (palavra == null)
                return null;

            // Pairs are applied one at a time over the whole string; "Ação" becomes "Acao". Every
            // replacement is one character for one, so the length never changes.
            for (int i = 0; i <= charsAComparar.Length - 1; i++)
                if (palavra.IndexOf(charsAComparar[i]) != -1)
                    palavra = palavra.Replace(charsAComparar[i], charsEmLugar[i]);

            return palavra;
        }

        /// <summary>
        /// Valida o PIS passado.
        /// </summary>
        /// <param name="pis"> PIS do usuário.</param>
        public static bool ValidarPis(this string pis)
        {
            // Checks the last digit of a 12-digit string against a mod-11 check digit computed
            // from the first 11.
            int multp = 0;
            int resto = 0;
            int resultado = 0;
            string textoPis = null;

            if (string.IsNullOrWhiteSpace(pis))
                return false;

            // Reduces input to digits and drops leading zeros, so punctuation and zero padding
            // don't affect the length checks.
            textoPis = TirarZerosEsquerda(RetornarSomenteNumeros(pis));

            if (textoPis.Length < 12)
            {
                // Short numbers are padded back to 12 digits; if only zeros remain, as with input
                // "000" or "abc" (which becomes "0"), the PIS is rejected.
                textoPis = textoPis.PadLeft(12, '0');

                if (String.IsNullOrEmpty(TirarZerosEsquerda(textoPis)))
                    return false;
            }
            else if (textoPis.Length > 12)
                return false;

            // The twelfth digit is the one being checked.
            resultado = Convert.ToInt32(textoPis.Substring(textoPis.Length - 1, 1));
            // Weights 4,3,2,9,8,7,6,5,4,3,2 apply to digits one to eleven.
            multp = (Convert.ToInt32(textoPis.Substring(0, 1)) * 4) +
                    (Convert.ToInt32(textoPis.Substring(1, 1)) * 3) +
                    (Convert.ToInt32(textoPis.Substring(2, 1)) * 2) +
                    (Convert.ToInt32(textoPis.Substring(3, 1)) * 9) +
                    (Convert.ToInt32(textoPis.Substring(4, 1)) * 8) +
                    (Convert.ToInt32(textoPis.Substring(5, 1)) * 7) +
                    (Convert.ToInt32(textoPis.Substring(6, 1)) * 6) +
                    (Convert.ToInt32(textoPis.Substring(7, 1)) * 5) +
                    (Convert.ToInt32(textoPis.Substring(8, 1)) * 4) +
                    (Convert.ToInt32(textoPis.Substring(9, 1)) * 3) +
                    (Convert.ToInt32(textoPis.Substring(10, 1)) * 2);
            resto = 11 - (multp % 11);

            // A remainder of 0 or 1 gives 11 or 10 here, and both count as check digit 0; multp =
            // 100 gives 100 % 11 = 1, resto = 10, so the last digit must be 0.
            if (resto >= 10)
                resto = 0;

            return (resto == resultado);
        }

        /// <summary>
        /// Valida o CPF passado.
        /// </summary>
        /// <param name="cpf"> CPF do colaborador.</param>
        public static bool ValidarCpf(string cpf)
        {
            if (String.IsNullOrWhiteSpace(cpf))
                return false;

            // Punctuation is stripped, so masked and unmasked input validate alike.
            cpf = RetornarSomenteNumeros(cpf);

            if (cpf.Length != 11)
                return false;

            // Numbers made of one repeated digit, such as 11111111111, would pass the check-digit
            // arithmetic, so they are rejected here.
            if (cpf.All(x => x == cpf[0]))
                return false;

            // Calcula o digito verificador
            String CalcularDigitoVerificador(String valor)
            {
                // Weights run from valor.Length + 1 down to 2: 10..2 for the nine base digits,
                // 11..2 once the first check digit is appended.
                int[] multiplicadores = Enumerable.Range(2, valor.Length).Reverse().ToArray();
                int digito = 0;

                for (int i = 0; i < valor.Length; i++)
                    digito += int.Parse(valor[i].ToString()) * multiplicadores[i];

                int resto = (digito % 11);

                // Remainders 0 and 1 give digit 0, otherwise 11 minus the remainder; a weighted
                // sum of 162 gives 162 % 11 = 8 and digit 3.
                return (resto < 2 ? 0 : 11 - resto).ToString();
            }

            // Rebuilds the full number from the first nine digits and compares it with the input,
            // which checks both check digits at once.
            string tempCpf = cpf.Substring(0, 9);
            // Primeiro digito
            tempCpf += CalcularDigitoVerificador(tempCpf);
            // Segundo digito
            tempCpf += CalcularDigitoVerificador(tempCpf);

            return cpf == tempCpf;
        }

        /// <summary>
        /// Formata o Cpf informado no formato 000.000.000-00.
        /// </summary>
        /// <param name="cpf"> Cpf informado</param>
        public static string PreencherMascaraCpf(string cpf)
        {
            // Only null or empty returns ""; other text is reduced to digits and cut at positions
            // 3, 6 and 9, so "12345678901" becomes "123.456.789-01".
            if (string.IsNullOrEmpty(cpf))
                return "";

            cpf = ModuloGeral.RetornarSomenteNumeros(cpf);

            return cpf.Substring(0, 3) + "."
                 + cpf.Substring(3, 3) + "."
                 + cpf.Substring(6, 3) + "-"
                 + cpf.Substring(9);
        }

        /// <summary>
        /// Converte a string numérica em long. Caso o valor não seja numérico retornará Null
        /// </summary>
        /// <param name="s">String a ser convertida em long</param>
        public static long? ToNullableLong(this string s)
        {
            long i;
            // Null, empty, non-numeric or out-of-range text gives null instead of throwing.
            if (!long.TryParse(s, out i))
                return null;
            return i;
        }

        /// <summary>
        /// Converte a string numérica em uint. Caso o valor não seja numérico retornará Null
        /// </summary>
        /// <param name="s">String a ser convertida em uint</param>
        public static uint? ToNullableUInt(this string s)
        {
            uint i;
            // Negative numbers fall outside uint and also give null.
            if (!uint.TryParse(s, out i))
                return null;
            return i;
        }

        /// <summary>
        /// Converte a string numérica em int. Caso o valor não seja numérico retornará Null
        /// </summary>
        /// <param name="s">String a ser convertida em int</param>
        public static int? ToNullableInt(this string s)
        {
            int i;
            if (!int.TryParse(s, out i))
                return null;
            return i;
        }

        /// <summary>
        /// Retorna os segundos com base no parametro texto passado. Exemplo: texto: "02:30" retorna: 9000
        /// </summary>
        /// <param name="hora"> Hora.</param>
        public static int Segundos(string hora)
        {
            int segundos = 0;
            string subHora = null;
            string subSegundos = null;

            if (string.IsNullOrEmpty(hora))
            {
                return 0;
            }

            // Positions of the first colon and, if present, the second split the text into hours,
            // minutes and seconds.
            int primeiroSeparador = hora.IndexOf(':');
            int proximoSeparador = hora.IndexOf(':', primeiroSeparador + 1);

            int horaValor = 0;
            // Only the first character is tested; text that doesn't start with a digit returns 0.
            if (int.TryParse(hora.Substring(0, 1), out horaValor))
            {
                segundos = Convert.ToInt32(hora.Substring(0, primeiroSeparador)) * 3600;

                // With one colon the rest is minutes and seconds are 0: "02:30" gives 7200 + 1800
                // = 9000.
                if (proximoSeparador == -1)
                {
                    subHora = hora.Substring(primeiroSeparador + 1);
                    subSegundos = "0";
                }
                else
                {
                    // ja possui segundos na string
                    subHora = hora.Substring(primeiroSeparador + 1, proximoSeparador - (primeiroSeparador + 1));
                    // With two colons: "01:02:03" gives 3600 + 120 + 3 = 3723.
                    subSegundos = hora.Substring(proximoSeparador + 1);
                }

                segundos += Convert.ToInt32(subHora) * 60;
                segundos += Convert.ToInt32(subSegundos);
            }

            return segundos;
        }

        /// <summary>
        /// Retorna uma hora no formatado HH:mm para o vlue passado nos segundos sem os segundos. Exemplo: Valor 4050, resultara em 01:07.
        /// </summary>
        /// <param name="segundos">Segundos</param>
        public static string HoraSegundos(int segundos)
        {
            int horas = 0;
            int minutos = 0;
            StringBuilder sb = new StringBuilder();

            // Whole hours first, then whole minutes from the remainder; leftover seconds are
            // dropped: 4050 gives 1 hour, 450 left, 7 minutes, "01:07".
            horas = (segundos / 3600);
            segundos -= (horas * 3600);

            minutos = segundos / 60;

            // "00" pads to at least two digits without capping, so 360000 seconds gives "100:00".
            sb.Append(horas.ToString("00"));
            sb.Append(":");
            sb.Append(minutos.ToString("00"));

            return sb.ToString();
        }

        /// <summary>
        /// Retorna uma hora no formatado HH:mm com base no valor passado para essa propriedade.
        /// </summary>
        /// <param name="minutos">Minutos</param>
        public static string HoraMinutos(int minutos)
        {
            int horas = 0;
            StringBuilder sb = new StringBuilder();

            // 135 minutes gives 2 hours, then horas is reused for the 15 leftover minutes:
            // "02:15".
            horas = minutos / 60;
            sb.Append(horas.ToString("00"));
            sb.Append(":");
            horas = minutos - (horas * 60);
            sb.Append(horas.ToString("00"));

            return sb.ToString();
        }

        /// <summary>
        /// Splits a sequence into consecutive chunks of quantidade items, the last one holding the
        /// rest: five items by 2 give [a,b], [c,d], [e]. Grouping by index / quantidade keeps the
        /// original order; quantidade 0 throws DivideByZeroException.
        /// </summary>
        public static List<List<T>> DividirLista<T>(this IEnumerable<T> lista, int quantidade)
        {
            return lista.Select((value, index) => new { Indice = index, Valor = value })
                        .GroupBy(x => x.Indice / quantidade)
                        .Select(x => x.Select(v => v.Valor).ToList())
                        .ToList();
        }

        public static bool Pingar(string ip)
        {
            try
            {
                // Up to three pings of one second each; the first success returns true.
                for (int i = 1; i <= 3; i++)
                {
                    var ping = new Ping();

                    if (ping.Send(ip, 1000).Status == IPStatus.Success)
                        return true;
                }

                return false;
            }
            catch (Exception)
            {
                // Any exception, such as an unknown host, ends all attempts and reports false.
                return false;
            }
        }

        /// <summary>
        /// Tries up to retryCount pings of timeoutMs each. An exception waits 100 ms and moves to
        /// the next attempt, while an unsuccessful reply stops early when exitRetry is true; the
        /// method only reads exitRetry.
        /// </summary>
        public static bool Pingar(string ip, ref bool exitRetry, int retryCount = 5, int timeoutMs = 2000)
        {
            for (int i = 1; i <= retryCount; i++)
                try
                {
                    var ping = new Ping();

                    if (ping.Send(ip, timeoutMs).Status == IPStatus.Success)
                        return true;

                    if (exitRetry)
                        return false;
                }
                catch
                {
                    Thread.Sleep(100);
                }

            return false;
        }

        /// <summary>
        /// Retorna a description de um enum.
        /// </summary> 
        public static string RetornarDescricaoValorEnum(Enum valorEnum)
        {
            // Looks up the enum field named by the value and returns its DescriptionAttribute
            // text, or an empty string when the field has none.
            DescriptionAttribute[] attributes =
                    (DescriptionAttribute[])valorEnum
                    .GetType()
                    .GetField(valorEnum.ToString())
                    .GetCustomAttributes(typeof(DescriptionAttribute), false);

            if (attributes.Length > 0)
            {
                return attributes[0].Description;
            }

            return string.Empty;
        }

        /// <summary>
        /// Retorna TRUE se o Inteiro passado for entre os valores parametrizados.
        /// </summary>
        /// <param name="numero">Número inteiro</param>
        /// <param name="valorInicial">Valor a inicial</param>
        /// <param name="valorFinal">Valor a final</param>
        public static bool IsBetween(this int numero, int valorInicial, int valorFinal)
        {
            // Inclusive at both ends: 1.IsBetween(1, 5) and 5.IsBetween(1, 5) are true,
            // 6.IsBetween(1, 5) is false.
            return (numero >= valorInicial) && !(numero > valorFinal);
        }

        /// <summary>
        /// Converte um valor de booleano para inteiro
        /// </summary>
        /// <param name="boolValue">Valor bool</param>
        public static int ToInt(this bool boolValue)
        {
            return boolValue ? 1 : 0;
        }

        /// <summary>
        /// Retorna o texto passado inicializando a palavra pelo lado esquerdo do texto.
        /// </summary>
        /// <param name="palavra"> Texto</param>
        /// <param name="tamanho"> Tamanho do texto.</param>
        public static string Left(this string palavra, int tamanho)
        {
            // Accents are replaced before cutting and special characters removed after, so the
            // result can be shorter than tamanho: "Ação!".Left(5) gives "Acao".
            return RemoverCaracteresEspeciais(TirarAcentos(palavra).Substring(0, Math.Min(palavra.Length, tamanho)));
        }

        /// <summary>
        /// Retorna o texto passado inicializando a palavra pelo lado direito do texto.
        /// </summary>
        /// <param name="palavra"> Texto</param>
        /// <param name="tamanho"> Tamanho do texto.</param>
        public static string Right(this string palavra, int tamanho)
        {
            // Takes the last tamanho characters; palavra.Length can index the converted text
            // because TirarAcentos keeps the length.
            return RemoverCaracteresEspeciais(TirarAcentos(palavra).Substring(palavra.Length - Math.Min(palavra.Length, tamanho)));
        }

        /// <summary>
        /// Returns the Windows-1252 code of a character: below 128 it is the UTF-16 value itself,
        /// so 'A' gives 65, and above it the encoded byte is used, so '€' gives 128.
        /// </summary>
        public static int Asc(char c)
        {
            int charCode = c;
            if (charCode >= 128)
            {
                byte[] bytes = new byte[2];
                if (ENCODING_WINDOWS_1252.GetBytes(new char[] { c }, 0, 1, bytes, 0) == 1)
                    charCode = bytes[0];
                else
                    charCode = (bytes[0] << 16) | bytes[1];
            }
            return charCode;
        }

        /// <summary>
        /// Reverse of Asc: 0 to 127 convert directly, 128 to 255 decode as one Windows-1252 byte,
        /// and other values are split into high and low bytes and decoded as two, keeping only the
        /// first character produced.
        /// </summary>
        public static char Chr(int charCode)
        {
            if (charCode >= 0 && charCode <= 127)
                return Convert.ToChar(charCode);
            else
            {
                char[] chars = new char[2];
                byte[] bytes = new byte[2];

                Decoder decoder = ENCODING_WINDOWS_1252.GetDecoder();

                if (charCode >= 0 && charCode <= 255)
                {
                    bytes[0] = (byte)(charCode & 0xff);
                    decoder.GetChars(bytes, 0, 1, chars, 0);
                }
                else
                {
                    bytes[0] = (byte)((charCode & 0xff00) >> 8);
                    bytes[1] = (byte)(charCode & 0xff);
                    decoder.GetChars(bytes, 0, 2, chars, 0);
                }

                return chars[0];
            }
        }

        /// <summary>
        /// Serializes the image to a byte array through ImageConverter.
        /// </summary>
        public static byte[] ImagemParaBytes(Image imagem)
        {
            ImageConverter converter = new ImageConverter();
            return (byte[])converter.ConvertTo(imagem, typeof(byte[]));
        }

        /// <summary>
        /// For "123|abc" returns "123"; without '|' the whole key is returned.
        /// </summary>
        public static string RetornarPisChaveAnterior(string chaveAnterior)
        {
            return chaveAnterior.Contains("|") ? chaveAnterior.Split('|')[0] : chaveAnterior;
        }

        /// <summary>
        /// For "123|abc" returns "abc", the text after the first '|' up to any second one; without
        /// '|' returns an empty string.
        /// </summary>
        public static string RetornarIdentificadorChaveAnterior(string chaveAnterior)
        {
            return chaveAnterior.Contains("|") ? chaveAnterior.Split('|')[1] : string.Empty;
        }

        /// <summary>
        /// Cuts to at most count characters; shorter text is returned whole.
        /// </summary>
        public static string TruncateString(this string palavra, int count)
        {
            return palavra.Substring(0, Math.Min(count, palavra.Length));
        }

        /// <summary>
        /// Gravar o erro passado em um arquivo de texto no caminho do executavel.
        /// </summary>
        /// <param name="ex">Exceção</param>
        /// <param name="infoAdicional">Informações adicionais sobre a Exceção.</param>
        public static void GravarErro(Exception ex, string infoAdicional = null)
        {
            // Builds one block per error: a 30-dash separator, timestamp, message, optional extra
            // info, inner exception, source and stack trace.
            StringBuilder sb = new StringBuilder();

            sb.AppendLine(new string('-', 30));
            sb.AppendLine(DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss ffff"));
            sb.AppendLine(ex.Message);

            if (infoAdicional != null)
                sb.AppendLine(infoAdicional);

            sb.AppendLine(ex.InnerException == null ? "" : ex.InnerException.ToString());
            sb.AppendLine(ex.Source);
            sb.AppendLine(ex.StackTrace);

            // Up to ten attempts 500 ms apart, for when the file is briefly held by another
            // writer; after the tenth failure the entry is dropped without an exception.
            for (int i = 1; i <= 10; i++)
            {
                try
                {
                    // Append mode, so entries accumulate; WriteLine adds a blank line after the
                    // block, which already ends with a line break.
                    using (var str = new StreamWriter(CaminhoApp + "Log-Erros.txt", true))
                        str.WriteLine(sb);
                }
                catch (Exception)
                {
                    Thread.Sleep(500);
                    continue;
                }

                break;
            }
        }

        /// <summary>
        /// Appends one timestamped line to Log-Diversos.txt, with the same ten-attempt retry as
        /// GravarErro.
        /// </summary>
        public static void GravarLogDiversos(string info)
        {
            StringBuilder sb = new StringBuilder();
            sb.Append(DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss ffff"));
            sb.Append(": ");
            sb.AppendLine(info);

            for (int i = 1; i <= 10; i++)
            {
                try
                {
                    using (var str = new StreamWriter(CaminhoApp + "Log-Diversos.txt", true))
                        str.WriteLine(sb);
                }
                catch (Exception)
                {
                    Thread.Sleep(500);
                    continue;
                }

                break;
            }
        }

        /// <summary>
        /// Joins the two parts with a space and parses them exactly as ddMMyyyy HHmm with invariant
        /// culture, so hora "1430" is 14:30; any other shape throws FormatException.
        /// </summary>
        public static DateTime TentarFormatarDataHora(string data, string hora)
        {
            return DateTime.ParseExact(data + " " + hora, "ddMMyyyy HHmm", CultureInfo.InvariantCulture, DateTimeStyles.None);
        }
    }

    /// <summary>
    /// Pairs the name of a property with a message about it.
    /// </summary>
    public class Erro
    {
        public string Propriedade { get; set; }
        public string Mensagem { get; set; }

        public Erro(string propriedade, string mensagem)
        {
            this.Propriedade = propriedade;
            this.Mensagem = mensagem;
        }
    }
}
