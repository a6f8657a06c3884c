/*
 * Static helpers used by the command handlers: path and IP checks, mapping the model argument to
 * TipoEquipamento, the web-mode folder rule, bit-flag helpers, an MD5-derived number, character
 * filters, and big-endian conversions between integers and bytes.
 */
using System;
using System.Text;
using System.IO;
using Microsoft.Win32;
using Brarerix.Comunicador373;
using System.Windows.Forms;
using System.Security.Cryptography;
using System.Net.NetworkInformation;
using System.Net;

namespace ComunicadorBrinorix.Classes
{
    static class Util
    {
        /// <summary>
        /// Adds a backslash unless the path already ends in '\' or '/', e.g. 'dados' gives 'dados\'
        /// and '' gives '\'.
        /// </summary>
        public static String PutSlash(String path)
        {
            if (path.EndsWith("\\") || path.EndsWith("/"))
                return path;
            return String.Format("{0}\\", path);
        }
        public static Boolean VerifyFile(String file)
        {
            return File.Exists(file);
        }
        public static Boolean VerifyDirectory(String path)
        {
            return Directory.Exists(path);
        }

        /// <summary>
        /// 'localhost' passes directly; any other text passes when Dns.GetHostEntry resolves it,
        /// and any exception from the lookup gives false.
        /// </summary>
        public static Boolean IsValidIP(String ip)
        {
            IPHostEntry host;

            if (ip == "localhost")
                return true;


            try
            {
                host = Dns.GetHostEntry(ip);
                return true;
            }
            catch { }

            return false;
        }

        /// <summary>
        /// Exact, case-sensitive match: 'REPIII' and 'REP3' both map to BrinorixREP3, and any other
        /// text, including '373' with a trailing space, gives Invalido.
        /// </summary>
        public static TipoEquipamento TipoEquipamento(String param)
        {
            switch (param)
            {
                case "373":
                   return ComunicadorBrinorix.Classes.TipoEquipamento.Brinorix373;
                case "REP":
                    return ComunicadorBrinorix.Classes.TipoEquipamento.BrinorixREP;
                case "REPII":
                    return ComunicadorBrinorix.Classes.TipoEquipamento.BrinorixREPII;
                case "REPIII":
                    return ComunicadorBrinorix.Classes.TipoEquipamento.BrinorixREP3;
				case "REP3":
                    return ComunicadorBrinorix.Classes.TipoEquipamento.BrinorixREP3;

            }

            return ComunicadorBrinorix.Classes.TipoEquipamento.Invalido;
        }

        /// <summary>
        /// Replaces directory with the application base folder when it is exactly '/web' or when a
        /// file named by filename exists in that folder; otherwise leaves it unchanged.
        /// </summary>
        public static void verificaArquivoModoWeb(string filename, ref string directory) {
            if(directory=="/web" || File.Exists(AppDomain.CurrentDomain.BaseDirectory + filename)) {
                directory = AppDomain.CurrentDomain.BaseDirectory;
            }
        }

        /// <summary>
        /// Sets or clears the flag bits in val, e.g. val 5 with flag 2 enabled gives 7, and val 5
        /// with flag 4 disabled gives 1.
        /// </summary>
        internal static void SwitchEnable(ref int val, int flag, bool enable)
        {
            val = enable ? val | flag : val & ~flag;
        }

        internal static bool FlagEnabled(int val, int flag)
        {
            return (val & flag) > 0;
        }

        /// <summary>
        /// Hashes the UTF-16 little-endian bytes of str and writes the MD5 as 32 lowercase hex
        /// digits. It then folds the 17 digits at indices 14 to 30, skipping the last one, into a
        /// number modulo 10,000,000, so the result is 0 to 9,999,999.
        /// </summary>
        internal static long CalcMd5(string str)
        {
            string mdData;
            using (MD5 md5Hash = MD5.Create()) {
                byte[] data = md5Hash.ComputeHash(Encoding.Unicode.GetBytes(str));
                StringBuilder sBuilder = new StringBuilder();
                for (int i = 0; i < data.Length; i++) {
                    sBuilder.Append(data[i].ToString("x2"));
                }
                mdData = sBuilder.ToString();
            }
            long result = 0;
            foreach (char ch in mdData.Substring(mdData.Length - 18, 17))
                result = (result * 16 + Convert.ToInt32(ch.ToString(), 16)) % 10000000;
            return result;
        }

        /// <summary>
        /// Keeps only characters for which char.IsDigit is true, which includes Unicode decimal
        /// digits beyond 0 to 9.
        /// </summary>
        internal static string ApenasDigitos(string str)
        {
            string result = "";
            foreach(char ch in str)
            {
                if (char.IsDigit(ch))
                    result += ch.ToString();
            }
            return result;
        }

        internal static string ApenasLetrasDigitos(string str)
        {
            string result = "";
            foreach (char ch in str)
            {
                if (char.IsDigit(ch) || char.IsLetter(ch))
                    result += ch.ToString();
            }
            return result;
        }

        // From Java: Short.getShort
        // Signed short. The Convert.ToInt16 do not work.
        internal static byte[] ShortToBytes(short val)
        {
            // High byte first, e.g. 0x1234 gives {0x12, 0x34}.
            byte[] result = new byte[2];
            result[0] = (byte)((val >> 8) & 0xFF);
            result[1] = (byte)(val & 0xFF);
            return result;
        }

        // From Java: Short.getShort
        // Signed short. The Convert.ToInt16 do not work.
        internal static short BytesToShort(byte[] buffer, int offset)
        {
            // Rebuilds the value from two big-endian bytes; the unchecked cast keeps the low 16
            // bits, so {0xFF, 0xFE} gives -2.
            int result = ((buffer[offset] << 8) | (buffer[offset + 1] & 0xFF));
            unchecked
            {
                short bytes32Lo = (short)(result & 0xffffffff);
                return bytes32Lo;
            }
        }

        /// <summary>
        /// Big-endian, e.g. 258 gives {0, 0, 1, 2}; BytesToInt32 reverses it.
        /// </summary>
        internal static byte[] Int32ToBytes(int val)
        {
            byte[] result = new byte[4];
            result[0] = (byte)((val >> 24) & 0xFF);
            result[1] = (byte)((val >> 16) & 0xFF);
            result[2] = (byte)((val >> 8) & 0xFF);
            result[3] = (byte)(val & 0xFF);
            return result;
        }

        internal static int BytesToInt32(byte[] buffer, int offset)
        {
            return ((buffer[offset + 0] << 24)
               | ((buffer[offset + 1] & 0xFF) << 16) 
               | ((buffer[offset + 2] & 0xFF) << 8)
               | (buffer[offset + 3] & 0xFF));
        }
    }
}
