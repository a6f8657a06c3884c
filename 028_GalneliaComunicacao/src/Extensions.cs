/*
 * Converts between .NET values and the byte layouts of the RWi device protocol: hex and BCD text,
 * big-endian fields, packed date integers, fixed-offset frames, an XOR check byte and AES block
 * encryption. Frame readers slice fixed offsets with Skip and Take, reverse big-endian integer
 * fields, and hand them to BitConverter or ToInt64, which read the first byte as least significant
 * on a little-endian host. Criptografar pads with 0xFF to whole 16-byte blocks, and
 * Descriptografar strips trailing 0xFF bytes, undoing that padding.
 */
using System;
using System.Linq;
using System.Security.Cryptography;

namespace Galnelia.Comunicacao
{
    internal static class Extensions
    {
        /// <summary>
        /// Spaces are removed and each pair of characters is parsed as one base-16 byte, so "0A 1b"
        /// gives {0x0A, 0x1B}. An odd number of hex digits makes chars[i + 1] read past the end and
        /// throw IndexOutOfRangeException; a non-hex pair throws FormatException.
        /// </summary>
        public static byte[] ToHexByteArray(this string value)
        {
            value = value.ToUpper();
            value = value.Replace(" ", "");
            var chars = value.ToArray();
            System.Collections.Generic.List<byte> bytes = new System.Collections.Generic.List<byte>();
            for (int i = 0; i < chars.Length; i += 2)
            {
                var str = new string(new char[] { chars[i], chars[i + 1] });
                bytes.Add(Convert.ToByte(str, 16));
            }

            return bytes.ToArray();
        }

        /// <summary>
        /// Appends zero bytes until there are 8 and reads them with BitConverter, which uses the
        /// host byte order; on a little-endian host {0x01, 0x02} gives 0x0201 = 513. Only the first
        /// 8 bytes of a longer array are read.
        /// </summary>
        public static long ToInt64(this byte[] bcd)
        {
            var bytes = new System.Collections.Generic.List<byte>(bcd);
            while (bytes.Count < 8)
            {
                bytes.Add(0);
            }

            return BitConverter.ToInt64(bytes.ToArray(), 0);
        }

        /// <summary>
        /// Packs a decimal digit string into BCD bytes and returns those bytes read as a big-endian
        /// number. For example, "123" is padded to "0123", giving bytes 0x01 0x23 and the result 1
        /// * 256 + 35 = 291. With reverseByteOrder the bytes become 0x23 0x01 and the result is
        /// 8961. Null, empty or any non-digit character throws ArgumentException.
        /// </summary>
        public static long ToBcd(this string str, bool reverseByteOrder = false)
        {
            bool isValidNumber = !string.IsNullOrEmpty(str);
            if (isValidNumber && str.Length % 2 != 0)
            {
                str = "0" + str;
            }

            byte[] buff;
            if (isValidNumber && System.Text.RegularExpressions.Regex.IsMatch(str, "^([0-9]{2})+$"))
            {
                var chrs = str.ToCharArray();
                var length = chrs.Length / 2;
                buff = new byte[length];
                for (int i = 0; i < length; i++)
                {
                    byte msb = byte.Parse(chrs[2 * i].ToString());
                    byte lsb = byte.Parse(chrs[(2 * i) + 1].ToString());
                    // The first digit goes in the high nibble and the second in the low nibble, so
                    // '4','7' becomes 0x47.
                    buff[i] = (byte)((msb << 4) | lsb);
                }
            }
            else
            {
                throw new ArgumentException("Valor (" + str + ") inválido.", "str");
            }

            if (reverseByteOrder)
            {
                buff = buff.Reverse().ToArray();
            }

            long sum = 0;
            for (int k = 0; k < buff.Length; k++)
            {
                sum += buff[k] * ((long)Math.Pow(256, buff.Length - 1 - k));
            }

            return sum;
        }

        /// <summary>
        /// Decodes packed BCD with the most significant byte first; each byte adds two decimal
        /// digits. {0x12, 0x34} gives 12, then 12 * 100 + 34 = 1234. An empty array gives 0.
        /// </summary>
        public static long FromBCDToInt64(this byte[] array)
        {
            long num = 0;
            foreach (byte num2 in array)
            {
                num *= 100L;
                num += 10 * (num2 >> 4);
                num += num2 & 15;
            }
            return num;
        }

        /// <summary>
        /// Reads the fixed 23-byte packet header: start byte, 4-byte address, command at 5, 4-byte
        /// parameter, 4-byte size, 6-byte CPF at 14, then flag, check byte and end byte at 20 to
        /// 22. Multi-byte fields are big-endian in the array and are reversed before conversion. A
        /// shorter array throws.
        /// </summary>
        public static RWiPackage ToRwPackage(this byte[] array)
        {
            return new RWiPackage()
            {
                Start = array[0],
                Endereco = BitConverter.ToInt32(array.Skip(1).Take(4).Reverse().ToArray(), 0),
                Comando = array[5],
                Parametro = BitConverter.ToInt32(array.Skip(6).Take(4).Reverse().ToArray(), 0),
                Tamanho = BitConverter.ToInt32(array.Skip(10).Take(4).Reverse().ToArray(), 0),
                Cpf = array.Skip(14).Take(6).Reverse().ToArray().ToInt64(),
                Flag = array[20],
                Bcc = array[21],
                End = array[22]
            };
        }

        /// <summary>
        /// Employer frame: identifier type at 0, 6-byte identifier, 5-byte CEI, then 150 bytes of
        /// company name and 100 bytes of location as ASCII. Zero bytes are dropped wherever they
        /// appear, not only at the end.
        /// </summary>
        public static RWiFrameEmpregador ToRwFrameEmpregador(this byte[] array)
        {
            return new RWiFrameEmpregador()
            {
                TipoIdentificador = array[0],
                Identificador = array.Skip(1).Take(6).Reverse().ToArray().ToInt64(),
                Cei = array.Skip(7).Take(5).Reverse().ToArray().ToInt64(),
                RazaoSocial = System.Text.Encoding.ASCII.GetString(array.Skip(12).Take(150).Where(x => x != 0).ToArray()),
                Local = System.Text.Encoding.ASCII.GetString(array.Skip(162).Take(100).Where(x => x != 0).ToArray())
            };
        }

        /// <summary>
        /// Punch record: 4-byte position, 4-byte NSR, 5-byte document, then day at 13, month at 14,
        /// a 2-byte big-endian year at 15, hour at 17 and minute at 18, with seconds always 0.
        /// Bytes that do not form a valid date make the DateTime constructor throw
        /// ArgumentOutOfRangeException.
        /// </summary>
        public static RWiFrameMarcacao ToRwFrameMarcacao(this byte[] array)
        {
            return new RWiFrameMarcacao()
            {
                Posicao = BitConverter.ToInt32(array.Take(4).Reverse().ToArray(), 0),
                Nsr = BitConverter.ToInt32(array.Skip(4).Take(4).Reverse().ToArray(), 0),
                Documento = array.Skip(8).Take(5).Reverse().ToArray().ToInt64(),
                DataHora = new DateTime(BitConverter.ToInt16(array.Skip(15).Take(2).Reverse().ToArray(), 0), array[14], array[13], array[17], array[18], 0)
            };
        }

        /// <summary>
        /// Employee frame: 52-byte ASCII name, 6-byte BCD document at 52, bytes 58 to 61 skipped,
        /// 20-byte ASCII card at 62, 3-byte big-endian code at 82, master flag at 85, 3-byte BCD
        /// password at 86 and fingerprint flag at 89; any non-zero flag byte is true.
        /// </summary>
        public static RWiFrameFuncionario ToRwFrameFuncionario(this byte[] array)
        {
            return new RWiFrameFuncionario()
            {
                Nome = System.Text.Encoding.ASCII.GetString(array.Take(52).Where(x => x != 0).ToArray()),
                Documento = FromBCDToInt64(array.Skip(52).Take(6).ToArray()),
                Cartao = System.Text.Encoding.ASCII.GetString(array.Skip(62).Take(20).Where(x => x != 0).ToArray()),
                Codigo = (int)array.Skip(82).Take(3).Reverse().ToArray().ToInt64(),
                Mestre = Convert.ToBoolean(array.Skip(85).Take(1).ToArray()[0]),
                Senha = (int)FromBCDToInt64(array.Skip(86).Take(3).ToArray()),
                VerificarDigital = Convert.ToBoolean(array.Skip(89).Take(1).ToArray()[0])
            };
        }

        /// <summary>
        /// Packs the year into the low 12 bits, the month into bits 12 to 15 and the day from bit
        /// 16. For example, day 1, month 2, year 2000 gives 65536 + 8192 + 2000 = 75728.
        /// </summary>
        public static int ToRwDate(this DateTime date)
        {
            var day = Convert.ToInt32(date.ToString("dd"));
            var month = Convert.ToInt32(date.ToString("MM"));
            var year = Convert.ToInt32(date.ToString("yyyy"));
            return ((day << 16) + (month << 12)) + year;
        }

        /// <summary>
        /// Hour in the low byte, minute in the next, second from bit 16: 13:05:30 gives 30 * 65536
        /// + 5 * 256 + 13 = 1967373.
        /// </summary>
        public static int ToRwTime(this DateTime time)
        {
            var hour = Convert.ToInt32(time.ToString("HH"));
            var minute = Convert.ToInt32(time.ToString("mm"));
            var second = Convert.ToInt32(time.ToString("ss"));
            return (second << 16) + (minute << 8) + hour;
        }

        /// <summary>
        /// Same layout as ToRwDate with the hour added in the top byte; minutes and seconds are
        /// dropped. FromRwDateTime reverses it.
        /// </summary>
        public static int ToRwDateTime(this DateTime dateTime)
        {
            var hour = Convert.ToInt32(dateTime.ToString("HH"));
            var day = Convert.ToInt32(dateTime.ToString("dd"));
            var month = Convert.ToInt32(dateTime.ToString("MM"));
            var year = Convert.ToInt32(dateTime.ToString("yyyy"));

            return (hour << 24) + (day << 16) + (month << 12) + year;
        }

        /// <summary>
        /// Unpacks the ToRwDateTime layout with the masks 4095, 15, 255 and 255; subtraction binds
        /// tighter than &amp;, so each mask is 2^n - 1. For example, 75728 gives year 2000, month
        /// 2, day 1 and hour 0.
        /// </summary>
        public static DateTime FromRwDateTime(this int data)
        {
            var year = data & (int)Math.Pow(2, 12) - 1;
            var month = (data >> 12) & (int)Math.Pow(2, 4) - 1;
            var day = (data >> 16) & (int)Math.Pow(2, 8) - 1;
            var hour = (data >> 24) & (int)Math.Pow(2, 8) - 1;

            // A year of 4095, with all 12 bits set, returns DateTime.MinValue; other invalid parts
            // make the DateTime constructor throw.
            if (year >= 4095)
            {
                return DateTime.MinValue;
            }

            return new DateTime(year, month, day, hour, 0, 0);
        }

        /// <summary>
        /// Uses full-packet offsets (command at 5, flag at 20) and takes the 803 template bytes
        /// after the 23-byte header. For the two-byte counts at 6 and 8, reversing and taking [0]
        /// keeps only bytes 7 and 9, the low bytes of big-endian values.
        /// </summary>
        public static RWiFrameDigital ToRwFrameDigitais(this byte[] array)
        {
            return new RWiFrameDigital()
            {
                Comando = array[5],
                Flag = array[20],
                TotalDigital = Convert.ToInt32(array.Skip(6).Take(2).Reverse().ToArray()[0]),
                NumeroDigital = Convert.ToInt32(array.Skip(8).Take(2).Reverse().ToArray()[0]),
                Digital = array.Skip(23).Take(803).ToArray()
            };
        }

        /// <summary>
        /// XOR of all bytes: {0x01, 0x02, 0x03} gives 0x00, and an empty array gives 0.
        /// </summary>
        public static byte CheckSum(this byte[] bytes)
        {
            var result = 0;
            for (int i = 0; i <= bytes.Length - 1; i++)
            {
                result = result ^ bytes[i];
            }
            return Convert.ToByte(result);
        }

        /// <summary>
        /// Rounds the length up to a multiple of 16 and fills the added bytes with 255, then
        /// encrypts with AES in ECB mode without further padding. For example, 20 bytes become 32,
        /// with 12 bytes of 255; an exact multiple such as 32 bytes gets none. The hex key must
        /// decode to 16, 24 or 32 bytes, or setting Key throws.
        /// </summary>
        public static byte[] Criptografar(this byte[] dados, string chave)
        {
            var qtdBlocosInteiros = dados.Length / 16;
            var qtdBytesExtras = (dados.Length % 16) > 0 ? 16 : 0;

            var dadosPad = new byte[(qtdBlocosInteiros * 16) + qtdBytesExtras];
            Array.Copy(dados, dadosPad, dados.Length);
            for (int i = dados.Length; i < dadosPad.Length; i++)
            {
                dadosPad[i] = 255;
            };

            using (Aes aes = Aes.Create())
            {
                aes.Key = chave.ToHexByteArray();
                aes.Mode = CipherMode.ECB;
                aes.Padding = PaddingMode.None;

                using (var encryptor = aes.CreateEncryptor())
                {
                    using (var m = new System.IO.MemoryStream())
                    {
                        using (var cs = new CryptoStream(m, encryptor, CryptoStreamMode.Write))
                        {
                            cs.Write(dadosPad, 0, dadosPad.Length);
                            // FlushFinalBlock pushes the last block into the memory stream before
                            // its contents are taken.
                            cs.FlushFinalBlock();
                            return m.ToArray();
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Decrypts AES-ECB with no padding using the same hex key, then removes trailing bytes
        /// equal to 255. Any 255 bytes at the end of the original data are removed too, because
        /// they cannot be told apart from padding.
        /// </summary>
        public static byte[] Descriptografar(this byte[] dados, string chave)
        {
            using (Aes aes = Aes.Create())
            {
                aes.Key = chave.ToHexByteArray();
                aes.Mode = CipherMode.ECB;
                aes.Padding = PaddingMode.None;

                using (var decryptor = aes.CreateDecryptor())
                {
                    using (var m = new System.IO.MemoryStream(dados))
                    {
                        using (var cs = new CryptoStream(m, decryptor, CryptoStreamMode.Read))
                        {
                            var dadosDescriptografados = new byte[dados.Length];
                            var lidos = 0;
                            int n;
                            // Read can return fewer bytes than asked for, so the loop keeps
                            // reading until the buffer is full or the stream ends.
                            while (lidos < dadosDescriptografados.Length && (n = cs.Read(dadosDescriptografados, lidos, dadosDescriptografados.Length - lidos)) > 0)
                            {
                                lidos += n;
                            }
                            var qtdPadding = 0;
                            for (int i = dadosDescriptografados.Length - 1; i >= 0; i--)
                            {
                                if (dadosDescriptografados[i] == 255)
                                {
                                    qtdPadding++;
                                }
                                else
                                {
                                    break;
                                }
                            }

                            if (qtdPadding > 0)
                            {
                                // GetUpperBound(0) + 1 is the length, so the new size is the
                                // length minus the padding count: 32 bytes with 12 trailing 255s
                                // become 20.
                                Array.Resize(ref dadosDescriptografados, dadosDescriptografados.GetUpperBound(0) - qtdPadding + 1);
                            }

                            return dadosDescriptografados;
                        }
                    }
                }
            }
        }
    }
}
