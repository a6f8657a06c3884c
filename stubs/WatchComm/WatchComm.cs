// Stand-in for the clock maker's WatchComm SDK: the WatchComm class, which 021 and 032 open on a TCPComm address. Lists
// (employees, credentials, masters, settings) are staged in memory and written to the clock when sent; reads come in
// messages and pages confirmed one after another, as the SDK hands them out.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;
using org.cesar.dmplight.watchComm.api;
using org.cesar.dmplight.watchComm.business;
using org.cesar.dmplight.watchComm.impl.printpoint;
using org.cesar.dmplight.watchComm.impl.printpoint.business;
using org.cesar.dmplight.watchComm.simulador;

namespace org.cesar.dmplight.watchComm.impl
{
    public class WatchComm
    {
        private const int REGISTROS_POR_MENSAGEM = 20;

        private readonly TCPComm m_tcp;
        private Relogio m_relogio;

        private readonly List<Relogio.Funcionario> m_funcionarios = new List<Relogio.Funcionario>();
        private readonly List<PrintPointCredential> m_credenciais = new List<PrintPointCredential>();
        private readonly List<Relogio.Supervisor> m_supervisores = new List<Relogio.Supervisor>();
        private readonly List<object[]> m_configuracoes = new List<object[]>();
        private readonly List<object[]> m_configuracoesParciais = new List<object[]>();

        private HashSet<char> m_tiposRegistro;
        private int m_inicioPagina, m_fimPagina, m_leituraFuncionarios, m_leituraDigitais;
        private List<PrintPointFingerPrintMessage> m_digitais;

        public WatchProtocol Protocol { get; }
        public Guid Chave { get; }

        public WatchComm(WatchProtocolType protocolo, TCPComm tcp, int endereco, string chave, WatchConnectionType conexao, string versaoFirmware)
        {
            Protocol = new WatchProtocol { Type = protocolo };
            m_tcp = tcp ?? throw new ArgumentNullException(nameof(tcp));
            Chave = Guid.Parse(chave);
        }

        public WatchComm(WatchProtocolType protocolo, TCPComm tcp, int endereco, string chave, WatchConnectionType conexao, string versaoFirmware,
                         string chaveReserva, string expoente, string usuario, string senha)
            : this(protocolo, tcp, endereco, chave, conexao, versaoFirmware)
        {
        }

        private Relogio R => m_relogio ?? throw new InvalidOperationException("Connection is not open");

        private bool EhLi => Protocol.Type == WatchProtocolType.REP_LI;

        #region Conexão, relógio e empregador

        public void OpenConnection()
        {
            m_relogio = Relogio.Abrir(m_tcp.Ip, m_tcp.Port)
                        ?? throw new DeviceConnectionException($"TCPComm has been unable to stablish TCP connection with {m_tcp.Ip}:{m_tcp.Port}");
        }

        public void CloseConnection() => m_relogio = null;

        public void SetDateTime(DateTime dataHora)
        {
            var antes = R.Agora();
            R.DiferencaSegundos = (dataHora - DateTime.Now).TotalSeconds;
            R.Registrar('4', antes.ToString("ddMMyyyyHHmm"));
            R.Salvar();
        }

        public void SetDateTime(DateTime dataHora, string cpf) => SetDateTime(dataHora);

        /// <summary>Sending the employer the clock already holds is refused with "EquipmentAlreadyActivated".</summary>
        public void ChangeEmployer(EmployeerType tipo, string documento, string cei, string nome, string local)
        {
            var empregador = new PrintPointEmployerMessage { EmployerType = tipo, CPF_CNPJ = documento, CEI = (cei ?? "").PadLeft(12, '0'), Name = nome, Address = local };
            if (R.Empregador != null && JsonConvert.SerializeObject(R.Empregador) == JsonConvert.SerializeObject(empregador))
                throw new Exception("EquipmentAlreadyActivated");
            R.Empregador = empregador;
            R.Registrar('2', (int)tipo + documento);
            R.Salvar();
        }

        public void ChangeEmployer(EmployeerType tipo, string documento, string cei, string nome, string local, string cpf) => ChangeEmployer(tipo, documento, cei, nome, local);

        public PrintPointEmployerMessage InquiryEmployeer() => Copia(R.Empregador);

        #endregion

        #region Estado

        public PrintPointStatusMessage GetPrintPointStatus()
        {
            var status = Copia(R.Status);
            status.DataAndTime = R.Agora();
            status.EmployeesOccupation = R.Funcionarios.Count;
            status.CredentialsOccupation = R.Credenciais.Count;
            status.MasterOccupation = R.Supervisores.Count;
            status.FingerPrintOccupation = R.Digitais.Count;
            status.FinallyNSR = (R.Registros.LastOrDefault()?.Nsr ?? 0).ToString("D9");
            status.TotalRecordsPoint = R.Registros.Count(x => x.Tipo == '3').ToString();
            status.RecordsPointToCollect = (R.Registros.Count - R.Ponteiro).ToString();
            status.HasMarkingPoints = R.Registros.Skip(R.Ponteiro).Any(x => x.Tipo == '3');
            status.MRPOccupationInClustersPercentage = R.Registros.Count * 100 / R.CapacidadeRegistros;
            status.MRPState = R.Empregador == null ? MRPStateType.MRPStateTypeWithoutEmployer : MRPStateType.MRPStateTypeNormal;
            status.InMaintenance = status.REPState == REPStateType.REPStateTypeMaintenance;
            status.FirmwareType = status.BiometricSensor == EBiometricSensorType.EBiometricSensorTypeSuprema ? EFirmwareType.EFirmwareTypeMiniREPSuprema : EFirmwareType.EFirmwareTypeMiniREPDigitalPersona;
            return status;
        }

        public PrintPointLiStatusMessage GetPrintPointLiStatus() => new PrintPointLiStatusMessage
        {
            RecordsCapacity = R.CapacidadeRegistros,
            RecordsTotal = R.Registros.Count,
            FingerprintCapacity = R.Status.FingerPrintCapacity,
            FingerprintOccupation = R.Digitais.Count,
            UsersCapacity = R.Status.EmployeesCapacity,
            UserOccupation = R.Funcionarios.Count,
            MasterOccupation = R.Supervisores.Count,
            PasswordOccupation = R.Funcionarios.Count(x => x.Senha != "0"),
            FirmwareVersion = R.Status.FirmwareVersion,
            MRPVersion = R.Status.MRPFirmwareVersion
        };

        #endregion

        #region Registros (MRP)

        /// <summary>First page of the records not yet collected, of the chosen AFD types; null when none is left.</summary>
        public MRPRecord[] InquiryMRPRecords(bool empregador, bool ajusteRelogio, bool marcacoes, bool funcionarios)
        {
            VerificarMRP();
            m_tiposRegistro = new HashSet<char>(new[] { empregador ? '2' : ' ', marcacoes ? '3' : ' ', ajusteRelogio ? '4' : ' ', funcionarios ? '5' : ' ' });
            m_inicioPagina = R.Ponteiro;
            return Pagina();
        }

        /// <summary>The records after the given NSR (marking points only unless todos), in one reply.</summary>
        public MRPRecord[] InquiryMRPRecords(string nsr, bool todos)
        {
            VerificarMRP();
            var ultimo = Convert.ToInt32(nsr);
            return R.Registros.Where(x => x.Nsr > ultimo && (todos || x.Tipo == '3')).Select(Converter).ToArray();
        }

        /// <summary>Marks the page handed out as collected and gives the next one (null at the end).</summary>
        public MRPRecord[] ConfirmationReceiptMRPRecords()
        {
            R.Ponteiro = m_fimPagina;
            R.Salvar();
            m_inicioPagina = m_fimPagina;
            return Pagina();
        }

        public void RepositioningMRPRecordsPointer() => Reposicionar(0);

        public void RepositioningMRPRecordsPointer(string nsr) => Reposicionar(R.Registros.FindIndex(x => x.Nsr >= Convert.ToInt32(nsr)));

        public void RepositioningMRPRecordsPointer(DateTime data) => Reposicionar(R.Registros.FindIndex(x => x.DataHora >= data));

        private void Reposicionar(int indice)
        {
            R.Ponteiro = indice < 0 ? R.Registros.Count : indice;
            R.Salvar();
        }

        private void VerificarMRP()
        {
            if (R.Empregador == null) throw new Exception("PPIII_MRPError");
        }

        private MRPRecord[] Pagina()
        {
            var pagina = new List<MRPRecord>();
            m_fimPagina = m_inicioPagina;
            while (m_fimPagina < R.Registros.Count && pagina.Count < REGISTROS_POR_MENSAGEM)
            {
                var registro = R.Registros[m_fimPagina++];
                if (m_tiposRegistro.Contains(registro.Tipo)) pagina.Add(Converter(registro));
            }
            if (pagina.Count > 0) return pagina.ToArray();
            // What is left holds no record of the types asked for: it counts as read.
            R.Ponteiro = m_fimPagina;
            R.Salvar();
            return null;
        }

        private static MRPRecord Converter(Relogio.Registro registro) => registro.Tipo == '3'
            ? new MRPRecord_RegistrationMarkingPoint { NSR = registro.Nsr.ToString("D9"), DateTimeMarkingPoint = registro.DataHora, Pis = registro.Dados }
            : new MRPRecord { NSR = registro.Nsr.ToString("D9") };

        #endregion

        #region Funcionários

        public void AddEmployee(string pis, string nome, string senha) => m_funcionarios.Add(new Relogio.Funcionario { Pis = pis, Nome = nome, Senha = senha });

        public void AddEmployee(string pis) => m_funcionarios.Add(new Relogio.Funcionario { Pis = pis });

        public void AddEmployee(int id) => m_funcionarios.Add(new Relogio.Funcionario { Id = id });

        public void AddEmployee(int id, string pis, string cpf, string credencial, string nome, string senha, bool master) =>
            m_funcionarios.Add(new Relogio.Funcionario { Id = id, Pis = pis, Credencial = credencial, Nome = nome, Senha = senha, Master = master });

        public void ClearEmployeeList() => m_funcionarios.Clear();

        public void IncludeEmployeesList() => IncludeEmployeesList(true, false);

        public void IncludeEmployeesList(bool alterar, bool limpar, string cpf) => IncludeEmployeesList(alterar, limpar);

        /// <summary>Includes the staged employees (changing the ones the clock has when alterar); limpar empties the clock's list first.</summary>
        public void IncludeEmployeesList(bool alterar, bool limpar)
        {
            if (limpar) R.Funcionarios.Clear();
            if (R.Funcionarios.Count + m_funcionarios.Count(n => !R.Funcionarios.Any(a => Relogio.Igual(a.Pis, n.Pis))) > R.Status.EmployeesCapacity)
                throw new Exception("OutOfMemory");
            foreach (var novo in m_funcionarios)
            {
                novo.Senha = string.IsNullOrWhiteSpace(novo.Senha) ? "0" : novo.Senha;
                var indice = R.Funcionarios.FindIndex(a => Relogio.Igual(a.Pis, novo.Pis));
                if (indice >= 0 && !alterar) continue;
                if (novo.Id == 0) novo.Id = indice >= 0 ? R.Funcionarios[indice].Id : R.Funcionarios.Select(x => x.Id).DefaultIfEmpty(0).Max() + 1;
                if (indice >= 0) R.Funcionarios[indice] = novo; else R.Funcionarios.Add(novo);
                if (novo.Master) R.Supervisores.Add(new Relogio.Supervisor { Pis = novo.Pis, Credencial = novo.Credencial, Senha = novo.Senha });
                R.Registrar('5', (indice >= 0 ? "A" : "I") + novo.Pis);
            }
            m_funcionarios.Clear();
            R.Salvar();
        }

        public void ExcludeEmployeesList(string cpf) => ExcludeEmployeesList();

        public void ExcludeEmployeesList()
        {
            foreach (var staged in m_funcionarios)
            {
                foreach (var funcionario in R.Funcionarios.Where(a => staged.Pis == null ? a.Id == staged.Id : Relogio.Igual(a.Pis, staged.Pis)).ToList())
                {
                    R.Funcionarios.Remove(funcionario);
                    R.Registrar('5', "E" + funcionario.Pis);
                }
            }
            m_funcionarios.Clear();
            R.Salvar();
        }

        /// <summary>A REP LI hands its whole list in one reply; the other models one employee per message, null at the end.</summary>
        public PrintPointEmployee[] InquiryEmployeeList()
        {
            m_leituraFuncionarios = 0;
            return EhLi ? R.Funcionarios.Select(FuncionarioLido).ToArray() : FuncionarioSeguinte();
        }

        public PrintPointEmployee[] ConfirmationReceiptEmployeeList()
        {
            if (EhLi) return null;
            m_leituraFuncionarios++;
            return FuncionarioSeguinte();
        }

        private PrintPointEmployee[] FuncionarioSeguinte() =>
            m_leituraFuncionarios < R.Funcionarios.Count ? new[] { FuncionarioLido(R.Funcionarios[m_leituraFuncionarios]) } : null;

        private static PrintPointEmployee FuncionarioLido(Relogio.Funcionario f) => new PrintPointLiEmployee { EmployeeID = f.Id, Pis = f.Pis, Name = f.Nome, Password = f.Senha };

        #endregion

        #region Credenciais e supervisores

        public void AddCredential(string credencial, string pis, int tipo) => m_credenciais.Add(new PrintPointCredential { Credential = credencial, Pis = pis });

        public void ClearCredencialList() => m_credenciais.Clear();

        public void IncludeCredentialList(bool limpar, string cpf) => IncludeCredentialList(limpar);

        public void IncludeCredentialList(bool limpar)
        {
            if (limpar) R.Credenciais.Clear();
            if (R.Credenciais.Count + m_credenciais.Count(n => !R.Credenciais.Any(a => Relogio.Igual(a.Credential, n.Credential))) > R.Status.CredentialsCapacity)
                throw new Exception("OutOfMemory");
            foreach (var nova in m_credenciais)
            {
                R.Credenciais.RemoveAll(a => Relogio.Igual(a.Credential, nova.Credential));
                R.Credenciais.Add(nova);
            }
            m_credenciais.Clear();
            R.Salvar();
        }

        public void ExcludeCredentialList(string cpf) => ExcludeCredentialList();

        public void ExcludeCredentialList()
        {
            R.Credenciais.RemoveAll(a => m_credenciais.Any(x => Relogio.Igual(a.Credential, x.Credential)));
            m_credenciais.Clear();
            R.Salvar();
        }

        public void ClearClockCredentialsList(string cpf) => ClearClockCredentialsList();

        public void ClearClockCredentialsList()
        {
            R.Credenciais.Clear();
            R.Salvar();
        }

        public List<PrintPointCredential> InquiryCredentialsList(InquiryCredentialListSearchType tipo) => Copia(R.Credenciais);

        public void AddMaster(string pis, string credencial, string senha, bool p1, bool p2, bool p3, bool p4) =>
            m_supervisores.Add(new Relogio.Supervisor { Pis = pis, Credencial = credencial, Senha = senha, Permissoes = new[] { p1, p2, p3, p4 } });

        public void AddMaster(string pis, string credencial, string senha, bool p1, bool p2, bool p3, bool p4, string cpf) => AddMaster(pis, credencial, senha, p1, p2, p3, p4);

        /// <summary>Empties the clock's master list.</summary>
        public void ClearMasterList()
        {
            R.Supervisores.Clear();
            R.Salvar();
        }

        public void SendMasterList()
        {
            if (R.Supervisores.Count + m_supervisores.Count > R.Status.MasterCapacity) throw new Exception("OutOfMemory");
            foreach (var supervisor in m_supervisores)
            {
                R.Supervisores.RemoveAll(a => Relogio.Igual(a.Pis, supervisor.Pis));
                R.Supervisores.Add(supervisor);
            }
            m_supervisores.Clear();
            R.Salvar();
        }

        #endregion

        #region Configurações

        public void AddConfiguration(EConfigurationType tipo, object valor) => m_configuracoes.Add(new[] { tipo, valor, null });
        public void AddConfiguration(EConfigurationType tipo, object valor, string cpf) => AddConfiguration(tipo, valor);
        public void AddConfiguration(EConfigurationType tipo, DateTime inicio, DateTime fim) => m_configuracoes.Add(new object[] { tipo, inicio, fim });
        public void AddConfiguration(EConfigurationType tipo, DateTime inicio, DateTime fim, string cpf) => AddConfiguration(tipo, inicio, fim);

        public void AddParcialConfiguration(ParcialConfigurationType tipo, object valor) => m_configuracoesParciais.Add(new[] { Completa(tipo), valor, null });
        public void AddParcialConfiguration(ParcialConfigurationType tipo, object valor, string cpf) => AddParcialConfiguration(tipo, valor);
        public void AddParcialConfiguration(ParcialConfigurationType tipo, DateTime inicio, DateTime fim) => m_configuracoesParciais.Add(new object[] { Completa(tipo), inicio, fim });
        public void AddParcialConfiguration(ParcialConfigurationType tipo, DateTime inicio, DateTime fim, string cpf) => AddParcialConfiguration(tipo, inicio, fim);

        public void SendSettings() => Aplicar(m_configuracoes);

        public void SendParcialSettings() => Aplicar(m_configuracoesParciais);

        public void SetDST(DateTime inicio, DateTime fim)
        {
            R.Status.DSTStart = inicio;
            R.Status.DSTEnd = fim;
            R.Salvar();
        }

        public void RemoveDST() => SetDST(default(DateTime), default(DateTime));

        private static EConfigurationType Completa(ParcialConfigurationType tipo) =>
            tipo == ParcialConfigurationType.ADV_TimeStartDate ? EConfigurationType.DST_TimeStartDate
            : tipo == ParcialConfigurationType.ADV_AdvanceSize ? EConfigurationType.PRN_AdvanceSize : EConfigurationType.PRN_PaperCut;

        private void Aplicar(List<object[]> configuracoes)
        {
            var s = R.Status;
            foreach (var c in configuracoes)
            {
                var valor = c[1];
                switch ((EConfigurationType)c[0])
                {
                    case EConfigurationType.DST_TimeStartDate: s.DSTStart = (DateTime)valor; s.DSTEnd = (DateTime)c[2]; break;
                    case EConfigurationType.PRN_AdvanceSize: s.PrinterAdvanceSize = (EPrintPointAdvanceSizeType)Convert.ToInt32(valor); break;
                    case EConfigurationType.PRN_PaperCut: s.PrinterCutType = (EPrintPointCutType)Convert.ToInt32(valor); break;
                    case EConfigurationType.AuthEnabled_Keyboard_Cracha_Biometria: s.KeyBoard_Enabled = Convert.ToBoolean(valor); break;
                    case EConfigurationType.Auth_Keyboard_Cracha_Biometria_Access: s.KeyBoard_AccessType = (EPrintPointAccessType)Convert.ToInt32(valor); break;
                    case EConfigurationType.Auth_Keyboard_Cracha_Biometria_Authentication: s.KeyBoard_AuthenticationType = (EPrintPointAuthenticationType)Convert.ToInt32(valor); break;
                    case EConfigurationType.AuthEnabled_Card_Cracha_Biometria: s.Card_Enabled = Convert.ToBoolean(valor); break;
                    case EConfigurationType.Auth_Card_Cracha_Biometria_Access: s.Card_AccessType = (EPrintPointAccessType)Convert.ToInt32(valor); break;
                    case EConfigurationType.Auth_Card_Cracha_Biometria_Authentication: s.Card_AuthenticationType = (EPrintPointAuthenticationType)Convert.ToInt32(valor); break;
                    case EConfigurationType.AUTH_BiometricModule_Type: s.Authentication = (EPrintPointBiometricAuthenticationType)Convert.ToInt32(valor); break;
                    case EConfigurationType.AuthEnabled_Identification_Biometric: s.Identification_Enabled = Convert.ToBoolean(valor); break;
                    case EConfigurationType.AUTH_Identification_Biometric_Set_Authentication_Type: s.Identification_AuthenticationTypeIdentification = (EPrintPointAuthenticationTypeIdentification)Convert.ToInt32(valor); break;
                }
            }
            configuracoes.Clear();
            R.Salvar();
        }

        #endregion

        #region Digitais

        /// <summary>A clock without a biometric module, or with its template memory full, refuses with "OutOfMemory".</summary>
        public void IncludeFingerPrint(string pis, string template, EFingerPrintType dedo1, EFingerPrintType dedo2, EfingerPrintSensor sensor)
        {
            if (R.Digitais.Count >= R.Status.FingerPrintCapacity) throw new Exception("OutOfMemory");
            R.Digitais.Add(new PrintPointFingerPrintMessage { PIS = pis, FingerPrint = template, FingerprintTypeOne = dedo1, FingerprintTypeTwo = dedo2, FingerPrintSensor = sensor });
            R.Salvar();
        }

        public void IncludeFingerPrint(string pis, string template, EFingerPrintType dedo1, EFingerPrintType dedo2, EfingerPrintSensor sensor, string cpf) =>
            IncludeFingerPrint(pis, template, dedo1, dedo2, sensor);

        public void ExcludeFingerPrint(string pis)
        {
            R.Digitais.RemoveAll(x => Relogio.Igual(x.PIS, pis));
            R.Salvar();
        }

        public void ExcludeFingerPrint(string pis, EfingerPrintSensor sensor, string cpf) => ExcludeFingerPrint(pis);

        public void ExcludeFingerPrintList()
        {
            R.Digitais.Clear();
            R.Salvar();
        }

        public void ExcludeFingerPrintList(string cpf) => ExcludeFingerPrintList();

        /// <summary>The first template (one per message), null when the clock has none.</summary>
        public PrintPointFingerPrintMessage InquiryFingerPrint(InquiryFingerPrintType tipo)
        {
            m_digitais = Copia(R.Digitais);
            m_leituraDigitais = 0;
            return m_digitais.FirstOrDefault();
        }

        public PrintPointFingerPrintMessage ConfirmationReceiptFingerPrint() =>
            m_digitais != null && ++m_leituraDigitais < m_digitais.Count ? m_digitais[m_leituraDigitais] : null;

        #endregion

        private static T Copia<T>(T objeto) => objeto == null ? default(T) : JsonConvert.DeserializeObject<T>(JsonConvert.SerializeObject(objeto));
    }
}
