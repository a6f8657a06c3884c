/*
 * Extension methods to strip or add leading zeros on numeric strings; null or empty input returns
 * an empty string.
 */
namespace Evo
{
    public static class StringExtensions
    {
        /// <summary>
        /// "00120" gives "120", and an all-zero string such as "000" gives an empty string.
        /// </summary>
        public static string TirarZerosAEsquerda(this string value)
        {
            if (string.IsNullOrEmpty(value)) return "";

            for (int i = 0; i < value.Length; i++)
            {
                if (value[i] != '0')
                    return value.Substring(i);
            }

            return "";
        }

        /// <summary>
        /// Pads to 10 characters, so "123" becomes "0000000123"; strings of 10 or more characters
        /// are returned unchanged.
        /// </summary>
        public static string PreencherZerosAEsquerda(this string value)
        {
            if (string.IsNullOrEmpty(value)) return "";

            return (value.PadLeft(10, '0'));
        }
    }
}
