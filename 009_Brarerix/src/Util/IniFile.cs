/*
 * Reads and writes INI values at the path given when the object is built, through the Windows
 * profile-string API. The bool and int overloads convert to and from text, storing booleans as
 * "SIM" or "NAO".
 */
using System;
using System.Text;
using System.Runtime.InteropServices;

namespace Brarerix.Util
{
    public class IniFile
    {
        internal string path;

        [DllImport("kernel32", EntryPoint = "WritePrivateProfileString")]
        static extern long WritePrivateProfileString(string section, string key, string val, string filePath);

        [DllImport("kernel32", EntryPoint = "GetPrivateProfileString")]
        static extern Int32 GetPrivateProfileString(string section, string key, string def, StringBuilder retVal, int size, string filePath);

        public IniFile(string iniPath)
        {
            path = iniPath;
        }

        public void IniWriteValue(string section, string key, string value)
        {
            WritePrivateProfileString(section, key, value, path);
        }

        public void IniWriteValue(string section, string key, bool value)
        {
            IniWriteValue(section, key, (value == true ? "SIM" : "NAO"));
        }
        
        public void IniWriteValue(string section, string key, int value)
        {
            IniWriteValue(section, key, value.ToString());
        }

        /// <summary>
        /// The 255-character buffer holds at most 254 characters plus the terminator, so longer
        /// values come back cut short. defaultValue is returned when the key or section is missing.
        /// </summary>
        public string IniReadValue(string section, string key, string defaultValue)
        {
            StringBuilder retVal = new StringBuilder(255);
            GetPrivateProfileString(section, key, defaultValue, retVal, 255, path);
            return retVal.ToString();
        }

        public bool IniReadValue(string section, string key, bool defaultValue)
        {
            string retVal = IniReadValue(section, key, (defaultValue == true ? "SIM" : "NAO"));
            // The comparison ignores case. Any other text, such as "TRUE" or "1", reads as false.
            return (retVal.ToUpper() == "SIM");
        }

        public int IniReadValue(string section, string key, int defaultValue)
        {
            int retInt = 0;
            string retStr = IniReadValue(section, key, defaultValue.ToString());
            // When the stored text does not parse, TryParse leaves 0. So a value like "abc"
            // returns 0, not defaultValue; the default only applies when the key is missing.
            int.TryParse(retStr, out retInt);
            return retInt;
        }
    }
}
