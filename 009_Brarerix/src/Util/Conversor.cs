using System;
using System.Text;

namespace Brarerix.Util
{
    /// <summary>
    /// Classe de conversão de valores.
    /// </summary>
    public static class Conversor
    {
        /// <summary>
        /// Converte um valor inteiro para BCD
        /// </summary>
        /// <param name="valor">Valor a ser convertido</param>
        /// <param name="bytes">Número de bytes a serem retornados</param>
        /// <param name="menosSignificativoPrimeiro">Se TRUE, o byte menos significativo fica na posição inicial do array</param>
        /// <returns>Array de valores BCD</returns>
        public static byte[] InttoBcd(Int64 valor, int bytes, bool menosSignificativoPrimeiro)
        {
            // Each byte packs two decimal digits, so the array holds 2*bytes digits; higher digits
            // of valor are silently dropped, e.g. 12345 in 2 bytes gives 0x23 0x45.
            byte[] bcd = new byte[bytes];

            int j = 0;
            if (menosSignificativoPrimeiro)
            {
                for (int i = 0; i < bytes; i++)
                {
                    // Assumes valor is non-negative; a negative remainder would produce a byte
                    // that is not valid BCD.
                    j = (int)(valor % 100);
                    // Tens digit goes to the high nibble, units to the low nibble: 47 becomes
                    // 4*16+7 = 0x47.
                    bcd[i] = (byte)(j / 10 * 16 + j % 10);
                    valor /= 100;
                }
            }
            else
            {
                // Filling from the end puts the least significant pair last, so 1234 in 3 bytes
                // gives 0x00 0x12 0x34.
                for (int i = (bytes - 1); i >= 0; i--)
                {
                    j = (int)(valor % 100);
                    bcd[i] = (byte)(j / 10 * 16 + j % 10);
                    valor /= 100;
                }
            }

            return bcd;
        }

        /// <summary>
        /// Converte um valor inteiro para BCD, com o byte mais significativo na posição inicial.
        /// </summary>
        /// <param name="valor">Valor a ser convertido</param>
        /// <param name="bytes">Número de bytes a serem retornados</param>
        /// <returns>Array de valores BCD</returns>
        public static byte[] InttoBcd(Int64 valor, int bytes)
        {
            return Conversor.InttoBcd(valor, bytes, false);
        }

        /// <summary>
        /// Converte um valor inteiro para BCD dentro de um array buffer de bytes
        /// </summary>
        /// <param name="valor">Valor a ser convertido</param>
        /// <param name="bytes">Número de bytes a serem utilizados</param>
        /// <param name="dest">Array onde o valor convertido será colocado</param>
        /// <param name="destPos">Posição no array onde os dados deverão ser copiados</param>
        public static void InttoBcd(Int64 valor, int bytes, byte[] dest, int destPos)
        {
            byte[] b = Conversor.InttoBcd(valor, bytes);
            // dest must have at least destPos+bytes elements, otherwise Array.Copy throws.
            Array.Copy(b, 0, dest, destPos, bytes);
        }

        /// <summary>
        /// Converte um array de BCD para valor inteiro
        /// </summary>
        /// <param name="bcdValue">Array de valores BCD</param>
        /// <param name="menosSignificativoPrimeiro">Se TRUE, indica que o byte menos significativo está na posição inicial do array</param>
        /// <returns>Valor inteiro</returns>
        public static Int64 BcdToInt(byte[] bcdValue, bool menosSignificativoPrimeiro)
        {
            Int64 retorno = 0;
            int b;

            // Only the first 8 bytes (16 digits) are read, which keeps the result inside Int64;
            // for little-endian input these are the least significant bytes.
            int bcds = bcdValue.Length > 8 ? 8 : bcdValue.Length;

            if (!menosSignificativoPrimeiro)
            {
                for (int i = 0; i < bcds; i++)
                {
                    // Nibbles above 9 are not rejected, so 0x1A decodes as 10+10 = 20 instead of
                    // failing.
                    b = bcdValue[i] / 16 * 10 + (bcdValue[i] & 0x0F);
                    retorno = retorno * 100 + b;
                }
            }
            else
            {
                // Walking backwards makes the last byte the most significant pair: {0x34, 0x12}
                // yields 1234.
                for (int i = (bcds - 1); i >= 0; i--)
                {
                    b = bcdValue[i] / 16 * 10 + (bcdValue[i] & 0x0F);
                    retorno = retorno * 100 + b;
                }
            }

            return retorno;
        }

        /// <summary>
        /// Converte um array de BCD para valor inteiro, com o byte mais significativo na posição inicial do array
        /// </summary>
        /// <param name="bcdValue">Array de valores BCD</param>
        /// <returns>Valor inteiro</returns>
        public static Int64 BcdToInt(byte[] bcdValue)
        {
            return Conversor.BcdToInt(bcdValue, false);
        }

        /// <summary>
        /// Converte um valor BCD para int
        /// </summary>
        /// <param name="bcdValue">Valor BCD</param>
        /// <returns>Valor convertido</returns>
        public static byte BcdToInt(byte bcdValue)
        {
            // Result fits in a byte because the largest input, 0xFF, gives 15*10+15 = 165.
            byte retorno = (byte)(bcdValue / 16 * 10 + (bcdValue & 0x0F));
            return retorno ;
        }

        /// <summary>
        /// Converte um valor inteiro para string hexadecimal
        /// </summary>
        /// <param name="valorInteiro">Valor a ser convertido</param>
        /// <returns>String com o valor em hexadecimal</returns>
        public static string ConvertToHex(int valorInteiro)
        {
            return (valorInteiro.ToString("X"));
        }

        /// <summary>
        /// Converte um array de bytes para string contendo valores hexadecimais
        /// </summary>
        /// <param name="array">Array de bytes.</param>
        /// <returns>String com os valores.</returns>
        public static string ByteArrayToHexStr(byte[] array)
        {
            // Empty input returns early, since the capacity below would be -1 and the last-byte
            // access would fail.
            if (array.Length == 0)
            {
                return "";
            }

            // Two hex characters per byte plus a dot between bytes: 3 bytes give "0A.FF.10", 8
            // characters.
            StringBuilder sb = new StringBuilder(array.Length * 3 - 1);

            for (int i = 0; i < array.Length - 1; i++)
            {
                sb.AppendFormat("{0:X2}.", array[i]);
            }
            sb.AppendFormat("{0:X2}", array[array.Length - 1]);

            return sb.ToString();

        }
    }
}
