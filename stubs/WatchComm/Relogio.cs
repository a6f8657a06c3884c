// Stand-in for the clock maker's WatchComm SDK: the clock itself, kept as a JSON file per address (<ip>_<port>.json) in
// $WATCHCOMM_DIR (default ~/.watchcomm). A clock is reachable only once its file exists (Instalar, or an empty file);
// what one run sends (clock, employer, settings, employees, credentials, masters, templates) the next run reads back,
// and each change goes to the clock's MRP as an AFD record with its own NSR.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Newtonsoft.Json;
using org.cesar.dmplight.watchComm.business;
using org.cesar.dmplight.watchComm.impl.printpoint;
using org.cesar.dmplight.watchComm.impl.printpoint.business;

namespace org.cesar.dmplight.watchComm.simulador
{
    public class Relogio
    {
        public class Funcionario
        {
            public int Id;
            public string Pis, Nome, Senha, Credencial;
            public bool Master;
        }

        public class Supervisor
        {
            public string Pis, Credencial, Senha;
            public bool[] Permissoes;
        }

        /// <summary>One MRP record: Tipo is the AFD type (2 employer, 3 marking point, 4 clock set, 5 employee).</summary>
        public class Registro
        {
            public int Nsr;
            public char Tipo;
            public DateTime DataHora;
            public string Dados;
        }

        public string Endereco;
        public double DiferencaSegundos;
        public int CapacidadeRegistros = 1000000;
        /// <summary>The clock's fixed part (readers, serials, versions, capacities) and its settings.</summary>
        public PrintPointStatusMessage Status;
        public PrintPointEmployerMessage Empregador;
        public List<Funcionario> Funcionarios = new List<Funcionario>();
        public List<PrintPointCredential> Credenciais = new List<PrintPointCredential>();
        public List<Supervisor> Supervisores = new List<Supervisor>();
        public List<PrintPointFingerPrintMessage> Digitais = new List<PrintPointFingerPrintMessage>();
        public List<Registro> Registros = new List<Registro>();
        /// <summary>Index of the first record not yet collected.</summary>
        public int Ponteiro;

        public static string Pasta => Environment.GetEnvironmentVariable("WATCHCOMM_DIR") is string pasta && pasta != ""
            ? pasta : Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".watchcomm");

        private static string Arquivo(string endereco) => Path.Combine(Pasta, string.Concat(endereco.Split(Path.GetInvalidFileNameChars())) + ".json");

        private static string Endereco_(string ip, int porta) => ip + "_" + porta;

        /// <summary>The clock at this address, or null when there is none. An empty file is a clock as it leaves the factory:
        /// its serial number and MAC come from the address.</summary>
        public static Relogio Abrir(string ip, int porta = 3000)
        {
            var endereco = Endereco_(ip, porta);
            var arquivo = Arquivo(endereco);
            if (!File.Exists(arquivo)) return null;
            var relogio = JsonConvert.DeserializeObject<Relogio>(File.ReadAllText(arquivo)) ?? new Relogio();
            if (relogio.Status == null) relogio.Fabricar(endereco, EBiometricSensorType.EBiometricSensorTypeDigitalPersona);
            return relogio;
        }

        /// <summary>Puts a clock at this address, keeping the one already there.</summary>
        public static Relogio Instalar(string ip, int porta = 3000, EBiometricSensorType sensor = EBiometricSensorType.EBiometricSensorTypeDigitalPersona)
        {
            var relogio = Abrir(ip, porta);
            if (relogio != null) return relogio;
            relogio = new Relogio();
            relogio.Fabricar(Endereco_(ip, porta), sensor);
            relogio.Salvar();
            return relogio;
        }

        private void Fabricar(string endereco, EBiometricSensorType sensor)
        {
            var digitos = new string(endereco.Where(char.IsDigit).ToArray());
            var serial = digitos.Substring(Math.Max(0, digitos.Length - 17)).PadLeft(17, '0');
            var capacidadeDigitais = sensor == EBiometricSensorType.EBiometricSensorTypeNoSensor ? 0 : 3000;
            Endereco = endereco;
            Status = new PrintPointStatusMessage
            {
                SerialNumber = serial, SerialNumberPlate = serial, MRPSerialNumber = serial, MRPSealNumber = serial.Substring(9),
                MACAddress = "02:00:" + string.Join(":", Enumerable.Range(0, 4).Select(i => serial.Substring(9 + 2 * i, 2))),
                FirmwareVersion = "0100000", MRPFirmwareVersion = "0100000",
                EmployeesCapacity = 5000, CredentialsCapacity = 5000, MasterCapacity = 10,
                FingerPrintCapacity = capacidadeDigitais, BiometricModuleCapacity = capacidadeDigitais, BiometricSensor = sensor,
                KeyBoard_Enabled = true, Card_Enabled = true,
                PrinterAdvanceSize = EPrintPointAdvanceSizeType.Short, PrinterCutType = EPrintPointCutType.TotalCut,
                AFDGeneration = AFDGenerationType.AFDGenerationYes, RIMGeneration = RIMGenerationType.RIMGenerationYes
            };
        }

        public void Salvar()
        {
            Directory.CreateDirectory(Pasta);
            File.WriteAllText(Arquivo(Endereco), JsonConvert.SerializeObject(this, Formatting.Indented));
        }

        public DateTime Agora() => DateTime.Now.AddSeconds(DiferencaSegundos);

        public void Registrar(char tipo, string dados)
        {
            var agora = Agora();
            Registros.Add(new Registro { Nsr = (Registros.LastOrDefault()?.Nsr ?? 0) + 1, Tipo = tipo, DataHora = agora.AddTicks(-(agora.Ticks % TimeSpan.TicksPerMinute)), Dados = dados });
        }

        /// <summary>A person presents a credential (or types the PIS) at the clock: a marking point with that employee's PIS.</summary>
        public static void Marcar(string ip, int porta, string credencialOuPis)
        {
            var relogio = Abrir(ip, porta) ?? throw new InvalidOperationException("Não há relógio em " + ip + ":" + porta);
            var pis = relogio.Credenciais.FirstOrDefault(x => Igual(x.Credential, credencialOuPis))?.Pis
                      ?? relogio.Funcionarios.FirstOrDefault(x => Igual(x.Pis, credencialOuPis))?.Pis
                      ?? throw new InvalidOperationException("Credencial ou PIS não cadastrado no relógio: " + credencialOuPis);
            relogio.Registrar('3', pis.TrimStart('0').PadLeft(12, '0'));
            relogio.Salvar();
        }

        /// <summary>Numbers as the clock compares them, without leading zeros.</summary>
        internal static bool Igual(string a, string b) => (a ?? "").Trim().TrimStart('0') == (b ?? "").Trim().TrimStart('0');
    }
}
