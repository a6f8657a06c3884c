// Stand-in for the ZK time clock SDK (COM library zkemkeeper, version 6.2.4.1, namespace zkemkeeper): the calls the
// programs make, with each device kept in a file $ZKEM_DIR/<address>.json (default: folder "zkem" beside this dll).
// The address is "<ip>_<port>" for Connect_Net and "COM<port>_<machine>" for Connect_Com. A device exists when its file
// exists; "{}" is a factory-new device, and the fields missing from the file take their factory values. A person's
// punch at the clock is one more entry in "AttLog" ({"EnrollNumber":"123","Time":"2024-05-02 08:00:00","InOut":0}).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using Newtonsoft.Json;

namespace zkemkeeper
{
    public interface IZKEM
    {
        bool GetSDKVersion(ref string strVersion);
        bool SetCommPassword(int CommKey);
        bool Connect_Com(int ComPort, int MachineNumber, int BaudRate);
        bool Connect_Net(string IPAdd, int Port);
        void Disconnect();
        bool EnableDevice(int dwMachineNumber, bool bFlag);
        bool SetSysOption(int dwMachineNumber, string Option, string Value);
        bool GetSysOption(int dwMachineNumber, string Option, out string Value);
        bool SetDeviceCommPwd(int dwMachineNumber, int CommKey);
        bool RestartDevice(int dwMachineNumber);
        bool SetDeviceTime(int dwMachineNumber);
        int PINWidth { get; }
        bool GetDeviceStatus(int dwMachineNumber, int dwStatus, ref int dwValue);
        bool GetDeviceStrInfo(int dwMachineNumber, int dwInfo, out string Value);
        bool GetSerialNumber(int dwMachineNumber, out string dwSerialNumber);
        bool GetFirmwareVersion(int dwMachineNumber, ref string strVersion);
        bool SetStrCardNumber(string ACardNumber);
        bool SSR_SetUserInfo(int dwMachineNumber, string dwEnrollNumber, string Name, string Password, int Privilege, bool Enabled);
        bool SetUserInfo(int dwMachineNumber, int dwEnrollNumber, string Name, string Password, int Privilege, bool Enabled);
        bool ReadAllUserID(int dwMachineNumber);
        bool SSR_GetAllUserInfo(int dwMachineNumber, out string dwEnrollNumber, out string Name, out string Password, out int Privilege, out bool Enabled);
        bool GetAllUserInfo(int dwMachineNumber, ref int dwEnrollNumber, ref string Name, ref string Password, ref int Privilege, ref bool Enabled);
        bool ReadAllGLogData(int dwMachineNumber);
        bool SSR_GetGeneralLogData(int dwMachineNumber, out string dwEnrollNumber, out int dwVerifyMode, out int dwInOutMode, out int dwYear, out int dwMonth, out int dwDay, out int dwHour, out int dwMinute, out int dwSecond, ref int dwWorkCode);
        bool GetGeneralLogDataStr(int dwMachineNumber, ref int dwEnrollNumber, ref int dwVerifyMode, ref int dwInOutMode, ref string TimeStr);
        bool ClearGLog(int dwMachineNumber);
        bool ReadAllTemplate(int dwMachineNumber);
        bool GetUserTmpExStr(int dwMachineNumber, string dwEnrollNumber, int dwFingerIndex, out int Flag, out string TmpData, out int TmpLength);
        bool SetUserTmpExStr(int dwMachineNumber, string dwEnrollNumber, int dwFingerIndex, int Flag, string TmpData);
        bool SSR_DelUserTmp(int dwMachineNumber, string dwEnrollNumber, int dwFingerIndex);
        bool DelUserTmp(int dwMachineNumber, int dwEnrollNumber, int dwFingerIndex);
        bool ClearData(int dwMachineNumber, int DataFlag);
        bool RefreshData(int dwMachineNumber);
    }

    public interface CZKEM : IZKEM { }

    public class User { public string EnrollNumber, Name = "", Password = "", CardNumber = ""; public int Privilege; public bool Enabled = true; }
    public class Template { public string EnrollNumber, TmpData; public int FingerIndex, Flag; }
    public class AttLog { public string EnrollNumber, Time; public int VerifyMode = 1, InOut, WorkCode; }

    /// <summary>One device: what its file holds.</summary>
    public class Device
    {
        public string SerialNumber, Firmware = "Ver 6.60", ManufactureTime;
        public int CommKey, BaudRate = 9600, PINWidth = 9, UserCapacity = 3000, FingerCapacity = 3000, AttLogCapacity = 100000, FaceCapacity, FaceCount;
        public double ClockOffsetSeconds;
        public bool Enabled = true;
        public int Restarts;
        public Dictionary<string, string> Options = new Dictionary<string, string> {
            { "DSM", "2" }, { "ODD", "10" }, { "DoorSensorTimeout", "0" }, { "ERRTimes", "3" }, { "LockOn", "150" }, { "WorkCode", "0" } };
        public List<User> Users = new List<User>();
        public List<Template> Templates = new List<Template>();
        public List<AttLog> AttLog = new List<AttLog>();
    }

    public class CZKEMClass : CZKEM
    {
        const string Versao = "6.2.4.1";
        int _commKey;
        string _arquivo, _cartao = "";
        Device _d;
        List<User> _usuariosLidos;
        List<AttLog> _registrosLidos;
        int _proximoUsuario, _proximoRegistro;

        static string Pasta => Environment.GetEnvironmentVariable("ZKEM_DIR") ?? Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "zkem");

        bool Abrir(string endereco)
        {
            Disconnect();
            string arquivo = Path.Combine(Pasta, endereco + ".json");
            if (!File.Exists(arquivo)) return false;
            var d = JsonConvert.DeserializeObject<Device>(File.ReadAllText(arquivo)) ?? new Device();
            if (d.CommKey != 0 && d.CommKey != _commKey) return false;
            if (string.IsNullOrEmpty(d.SerialNumber)) d.SerialNumber = "ZK" + new string(endereco.Where(char.IsDigit).ToArray());
            if (string.IsNullOrEmpty(d.ManufactureTime)) d.ManufactureTime = DateTime.Now.ToString("dd-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture);
            _d = d; _arquivo = arquivo;
            Gravar();
            return true;
        }

        void Gravar() => File.WriteAllText(_arquivo, JsonConvert.SerializeObject(_d, Formatting.Indented));

        bool Conectado => _d != null;

        bool Mudar(Action acao)
        {
            if (!Conectado) return false;
            acao();
            Gravar();
            return true;
        }

        public bool GetSDKVersion(ref string strVersion) { strVersion = Versao; return true; }
        public bool SetCommPassword(int CommKey) { _commKey = CommKey; return true; }
        public bool Connect_Com(int ComPort, int MachineNumber, int BaudRate)
        {
            if (!Abrir("COM" + ComPort + "_" + MachineNumber)) return false;
            if (_d.BaudRate == BaudRate) return true;
            _d = null;
            return false;
        }
        public bool Connect_Net(string IPAdd, int Port) => Abrir(IPAdd + "_" + Port);
        public void Disconnect() { _d = null; _usuariosLidos = null; _registrosLidos = null; }
        public bool EnableDevice(int dwMachineNumber, bool bFlag) => Mudar(() => _d.Enabled = bFlag);

        public bool SetSysOption(int dwMachineNumber, string Option, string Value) => Mudar(() => _d.Options[Option] = Value);
        public bool GetSysOption(int dwMachineNumber, string Option, out string Value)
        {
            Value = null;
            return Conectado && _d.Options.TryGetValue(Option, out Value);
        }
        public bool SetDeviceCommPwd(int dwMachineNumber, int CommKey) => Mudar(() => _d.CommKey = CommKey);
        public bool RestartDevice(int dwMachineNumber)
        {
            // The device restarts with what it holds and the link drops.
            if (!Mudar(() => { _d.Restarts++; _d.Enabled = true; })) return false;
            Disconnect();
            return true;
        }
        public bool SetDeviceTime(int dwMachineNumber) => Mudar(() => _d.ClockOffsetSeconds = 0);
        public int PINWidth => Conectado ? _d.PINWidth : 0;

        /// <summary>
        /// Only the counts and capacities of users, templates, punches and faces are answered here,
        /// and every other status code gives false; the zkemkeeper SDK also gives values for codes
        /// such as 1 (administrators), 4 (passwords) and 5 (operation records).
        /// </summary>
        public bool GetDeviceStatus(int dwMachineNumber, int dwStatus, ref int dwValue)
        {
            if (!Conectado) return false;
            switch (dwStatus)
            {
                case 2: dwValue = _d.Users.Count; return true;
                case 3: dwValue = _d.Templates.Count; return true;
                case 6: dwValue = _d.AttLog.Count; return true;
                case 7: dwValue = _d.FingerCapacity; return true;
                case 8: dwValue = _d.UserCapacity; return true;
                case 9: dwValue = _d.AttLogCapacity; return true;
                case 21: dwValue = _d.FaceCount; return true;
                case 22: dwValue = _d.FaceCapacity; return true;
            }
            return false;
        }
        public bool GetDeviceStrInfo(int dwMachineNumber, int dwInfo, out string Value)
        {
            Value = Conectado && dwInfo == 1 ? _d.ManufactureTime : null;
            return Value != null;
        }
        public bool GetSerialNumber(int dwMachineNumber, out string dwSerialNumber)
        {
            dwSerialNumber = Conectado ? _d.SerialNumber : null;
            return Conectado;
        }
        public bool GetFirmwareVersion(int dwMachineNumber, ref string strVersion)
        {
            if (!Conectado) return false;
            strVersion = _d.Firmware;
            return true;
        }

        public bool SetStrCardNumber(string ACardNumber) { _cartao = ACardNumber ?? ""; return true; }

        public bool SSR_SetUserInfo(int dwMachineNumber, string dwEnrollNumber, string Name, string Password, int Privilege, bool Enabled)
        {
            if (!Conectado || string.IsNullOrEmpty(dwEnrollNumber) || dwEnrollNumber.Length > _d.PINWidth) return false;
            var u = _d.Users.Find(x => x.EnrollNumber == dwEnrollNumber);
            if (u == null)
            {
                if (_d.Users.Count >= _d.UserCapacity) return false;
                _d.Users.Add(u = new User { EnrollNumber = dwEnrollNumber });
            }
            u.Name = Name ?? ""; u.Password = Password ?? ""; u.Privilege = Privilege; u.Enabled = Enabled; u.CardNumber = _cartao;
            Gravar();
            return true;
        }
        public bool SetUserInfo(int dwMachineNumber, int dwEnrollNumber, string Name, string Password, int Privilege, bool Enabled) =>
            dwEnrollNumber > 0 && SSR_SetUserInfo(dwMachineNumber, dwEnrollNumber.ToString(CultureInfo.InvariantCulture), Name, Password, Privilege, Enabled);

        public bool ReadAllUserID(int dwMachineNumber)
        {
            if (!Conectado) return false;
            _usuariosLidos = _d.Users.ToList(); _proximoUsuario = 0;
            return true;
        }
        User ProximoUsuario(bool numerico)
        {
            while (Conectado && _usuariosLidos != null && _proximoUsuario < _usuariosLidos.Count)
            {
                var u = _usuariosLidos[_proximoUsuario++];
                if (!numerico || int.TryParse(u.EnrollNumber, out _)) return u;
            }
            return null;
        }
        public bool SSR_GetAllUserInfo(int dwMachineNumber, out string dwEnrollNumber, out string Name, out string Password, out int Privilege, out bool Enabled)
        {
            var u = ProximoUsuario(false);
            dwEnrollNumber = u?.EnrollNumber; Name = u?.Name; Password = u?.Password; Privilege = u?.Privilege ?? 0; Enabled = u?.Enabled ?? false;
            return u != null;
        }
        public bool GetAllUserInfo(int dwMachineNumber, ref int dwEnrollNumber, ref string Name, ref string Password, ref int Privilege, ref bool Enabled)
        {
            var u = ProximoUsuario(true);
            if (u == null) return false;
            dwEnrollNumber = int.Parse(u.EnrollNumber); Name = u.Name; Password = u.Password; Privilege = u.Privilege; Enabled = u.Enabled;
            return true;
        }

        public bool ReadAllGLogData(int dwMachineNumber)
        {
            if (!Conectado) return false;
            _registrosLidos = _d.AttLog.ToList(); _proximoRegistro = 0;
            return _registrosLidos.Count > 0;
        }
        AttLog ProximoRegistro(bool numerico, out DateTime hora)
        {
            hora = default;
            while (Conectado && _registrosLidos != null && _proximoRegistro < _registrosLidos.Count)
            {
                var r = _registrosLidos[_proximoRegistro++];
                if (numerico && !int.TryParse(r.EnrollNumber, out _)) continue;
                hora = DateTime.ParseExact(r.Time, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
                return r;
            }
            return null;
        }
        public bool SSR_GetGeneralLogData(int dwMachineNumber, out string dwEnrollNumber, out int dwVerifyMode, out int dwInOutMode, out int dwYear, out int dwMonth, out int dwDay, out int dwHour, out int dwMinute, out int dwSecond, ref int dwWorkCode)
        {
            var r = ProximoRegistro(false, out DateTime h);
            dwEnrollNumber = r?.EnrollNumber; dwVerifyMode = r?.VerifyMode ?? 0; dwInOutMode = r?.InOut ?? 0;
            dwYear = h.Year; dwMonth = h.Month; dwDay = h.Day; dwHour = h.Hour; dwMinute = h.Minute; dwSecond = h.Second;
            if (r == null) return false;
            dwWorkCode = r.WorkCode;
            return true;
        }
        public bool GetGeneralLogDataStr(int dwMachineNumber, ref int dwEnrollNumber, ref int dwVerifyMode, ref int dwInOutMode, ref string TimeStr)
        {
            var r = ProximoRegistro(true, out DateTime h);
            if (r == null) return false;
            dwEnrollNumber = int.Parse(r.EnrollNumber); dwVerifyMode = r.VerifyMode; dwInOutMode = r.InOut;
            TimeStr = h.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            return true;
        }
        public bool ClearGLog(int dwMachineNumber) => Mudar(() => _d.AttLog.Clear());

        /// <summary>
        /// The SDK reads all templates into the computer's memory here, but this stub only reports
        /// whether it is connected. GetUserTmpExStr reads straight from the device state, so this
        /// call changes nothing.
        /// </summary>
        public bool ReadAllTemplate(int dwMachineNumber) => Conectado;
        public bool GetUserTmpExStr(int dwMachineNumber, string dwEnrollNumber, int dwFingerIndex, out int Flag, out string TmpData, out int TmpLength)
        {
            var t = Conectado ? _d.Templates.Find(x => x.EnrollNumber == dwEnrollNumber && x.FingerIndex == dwFingerIndex) : null;
            Flag = t?.Flag ?? 0; TmpData = t?.TmpData; TmpLength = t?.TmpData.Length ?? 0;
            return t != null;
        }
        public bool SetUserTmpExStr(int dwMachineNumber, string dwEnrollNumber, int dwFingerIndex, int Flag, string TmpData)
        {
            // Templates belong to a user already on the device, fingers 0 to 9.
            if (!Conectado || dwFingerIndex < 0 || dwFingerIndex > 9 || string.IsNullOrEmpty(TmpData) || !_d.Users.Exists(x => x.EnrollNumber == dwEnrollNumber)) return false;
            var t = _d.Templates.Find(x => x.EnrollNumber == dwEnrollNumber && x.FingerIndex == dwFingerIndex);
            if (t == null)
            {
                if (_d.Templates.Count >= _d.FingerCapacity) return false;
                _d.Templates.Add(t = new Template { EnrollNumber = dwEnrollNumber, FingerIndex = dwFingerIndex });
            }
            t.Flag = Flag; t.TmpData = TmpData;
            Gravar();
            return true;
        }
        public bool SSR_DelUserTmp(int dwMachineNumber, string dwEnrollNumber, int dwFingerIndex)
        {
            if (!Conectado || _d.Templates.RemoveAll(x => x.EnrollNumber == dwEnrollNumber && x.FingerIndex == dwFingerIndex) == 0) return false;
            Gravar();
            return true;
        }
        public bool DelUserTmp(int dwMachineNumber, int dwEnrollNumber, int dwFingerIndex) =>
            SSR_DelUserTmp(dwMachineNumber, dwEnrollNumber.ToString(CultureInfo.InvariantCulture), dwFingerIndex);

        /// <summary>DataFlag 1: punch log; 2: templates; 5: users and their templates.</summary>
        public bool ClearData(int dwMachineNumber, int DataFlag)
        {
            // Flags other than 1, 2 and 5 give false in this stub. The SDK also takes flag 4 and
            // clears the operation records with it.
            switch (DataFlag)
            {
                case 1: return ClearGLog(dwMachineNumber);
                case 2: return Mudar(() => _d.Templates.Clear());
                case 5: return Mudar(() => { _d.Users.Clear(); _d.Templates.Clear(); });
            }
            return false;
        }
        /// <summary>
        /// The SDK has the device reload its data after changes, but this stub only reports whether
        /// it is connected. Every change here is already written to the device's file as it is
        /// made.
        /// </summary>
        public bool RefreshData(int dwMachineNumber) => Conectado;
    }
}
