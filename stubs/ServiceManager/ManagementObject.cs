// Stand-in for System.Management's WMI class Win32_Service (Mono's ManagementObject throws NotImplementedException): State, StartMode, ChangeStartMode, Put.
using System;
using System.Collections.Generic;
using System.Text.RegularExpressions;
using ServiceManager;

namespace System.Management
{
    public class ManagementException : Exception
    {
        public ManagementException(string message) : base(message) { }
    }

    public class PropertyData
    {
        public string Name { get; internal set; }
        public object Value { get; set; }
    }

    public class PropertyDataCollection
    {
        private readonly Dictionary<string, PropertyData> _itens = new Dictionary<string, PropertyData>(StringComparer.OrdinalIgnoreCase);
        internal void Definir(string nome, object valor) => _itens[nome] = new PropertyData { Name = nome, Value = valor };
        public PropertyData this[string propertyName] =>
            _itens.TryGetValue(propertyName, out var p) ? p : throw new ManagementException("Not found");
    }

    /// <summary>Only the path Win32_Service.Name='NAME'; the properties are read from the service manager when first asked for.</summary>
    public class ManagementObject : IDisposable
    {
        private readonly string _nome;
        private PropertyDataCollection _propriedades;

        public ManagementObject(string path)
        {
            // Only a Win32_Service path that names the service in single quotes is accepted, and
            // any other path throws at once. System.Management accepts any WMI object path and
            // binds it later.
            var m = Regex.Match(path ?? "", @"^Win32_Service\.Name\s*=\s*'([^']*)'$", RegexOptions.IgnoreCase);
            if (!m.Success) throw new ManagementException("Invalid object path ");
            _nome = m.Groups[1].Value;
        }

        public PropertyDataCollection Properties
        {
            get
            {
                if (_propriedades == null)
                {
                    var servico = Registro.Ler(_nome) ?? throw new ManagementException("Not found ");
                    // Only these five properties exist, although Win32_Service also has ProcessId,
                    // Status, ServiceType and more. Asking for any other throws
                    // ManagementException.
                    _propriedades = new PropertyDataCollection();
                    _propriedades.Definir("Name", _nome);
                    _propriedades.Definir("DisplayName", servico.TryGetValue("DisplayName", out var d) ? d : _nome);
                    _propriedades.Definir("PathName", servico["Exe"]);
                    _propriedades.Definir("StartMode", servico["StartMode"]);
                    _propriedades.Definir("State", Registro.Estado(_nome));
                }
                return _propriedades;
            }
        }

        /// <summary>ChangeStartMode("Automatic"|"Manual"|"Disabled") answers 0 on success as WMI does.</summary>
        public object InvokeMethod(string methodName, object[] args)
        {
            // Only ChangeStartMode is served. StartService, StopService and the other
            // Win32_Service methods throw here.
            if (!methodName.Equals("ChangeStartMode", StringComparison.OrdinalIgnoreCase)) throw new ManagementException("Method not found ");
            var servico = Registro.Ler(_nome) ?? throw new ManagementException("Not found ");
            var modo = Convert.ToString(args?[0]);
            string valor = modo == "Automatic" ? "Auto" : modo == "Manual" || modo == "Disabled" ? modo : null;
            if (valor == null) return 21u;   // Invalid Parameter
            servico["StartMode"] = valor;
            Registro.Gravar(_nome, servico);
            _propriedades = null;
            return 0u;
        }

        /// <summary>Writes back DisplayName and StartMode when they were changed through Properties.</summary>
        public void Put()
        {
            var servico = Registro.Ler(_nome) ?? throw new ManagementException("Not found ");
            if (_propriedades == null) return;
            servico["DisplayName"] = Convert.ToString(_propriedades["DisplayName"].Value);
            servico["StartMode"] = Convert.ToString(_propriedades["StartMode"].Value);
            Registro.Gravar(_nome, servico);
        }

        public void Dispose() { }
    }
}
