// Stand-in for the web gateway's store: users, databases and their data, kept as JSON files in one folder.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace Gateway
{
    /// <summary>
    /// gateway.json holds the version answer, the users, the databases (identifier, name, validity)
    /// and the tokens; bancos/&lt;identifier&gt;.json holds one database's collections (Equipamentos,
    /// Pessoas, Registros …). A first start copies the seed file in. Every change is written at once.
    /// </summary>
    public class Estado
    {
        public readonly object Sync = new object();
        private readonly string _pasta;
        private readonly JObject _geral;
        private readonly Dictionary<string, JObject> _bancos = new Dictionary<string, JObject>(StringComparer.OrdinalIgnoreCase);

        public Estado(string pasta, string semente)
        {
            _pasta = pasta;
            Directory.CreateDirectory(Path.Combine(pasta, "bancos"));
            var arquivo = Path.Combine(pasta, "gateway.json");
            if (File.Exists(arquivo))
            {
                _geral = (JObject)Ler(File.ReadAllText(arquivo));
                foreach (var f in Directory.GetFiles(Path.Combine(pasta, "bancos"), "*.json"))
                    _bancos[Path.GetFileNameWithoutExtension(f)] = (JObject)Ler(File.ReadAllText(f));
                return;
            }
            var seed = (JObject)Ler(File.ReadAllText(semente));
            _geral = new JObject { ["Versao"] = seed["Versao"], ["Usuarios"] = seed["Usuarios"] ?? new JArray(), ["Bancos"] = new JArray(), ["Tokens"] = new JArray() };
            foreach (JObject b in (JArray)seed["Bancos"] ?? new JArray())
            {
                var dados = new JObject();
                foreach (var p in b.Properties().Where(p => p.Value.Type == JTokenType.Array).ToList()) { p.Remove(); dados.Add(p); }
                ((JArray)_geral["Bancos"]).Add(b);
                _bancos[(string)b["Identificador"]] = dados;
                SalvarBanco((string)b["Identificador"]);
            }
            SalvarGeral();
        }

        public JObject Geral => _geral;

        public JArray Colecao(string banco, string nome)
        {
            if (!_bancos.TryGetValue(banco, out var dados)) _bancos[banco] = dados = new JObject();
            if (!(P(dados, nome) is JArray lista)) { lista = new JArray(); dados[nome] = lista; }
            return lista;
        }

        public void SalvarGeral() => File.WriteAllText(Path.Combine(_pasta, "gateway.json"), _geral.ToString(Formatting.Indented));

        public void SalvarBanco(string banco) => File.WriteAllText(Path.Combine(_pasta, "bancos", banco + ".json"), _bancos[banco].ToString(Formatting.Indented));

        public string PastaDownloads => Path.Combine(_pasta, "downloads");

        // ---- JSON helpers: the callers send PascalCase (014, 035, 036) or lower case (033's LowerCaseContractResolver) names.

        public static JToken Ler(string texto)
        {
            using (var leitor = new JsonTextReader(new StringReader(texto)) { DateParseHandling = DateParseHandling.None })
                return JToken.ReadFrom(leitor);
        }

        public static JToken P(JToken o, string nome) => (o as JObject)?.GetValue(nome, StringComparison.OrdinalIgnoreCase);

        public static string S(JToken o, string nome)
        {
            var v = P(o, nome);
            return v == null || v.Type == JTokenType.Null ? null : v.ToString();
        }

        public static long N(JToken o, string nome)
        {
            var v = P(o, nome);
            return v != null && long.TryParse(v.ToString(), out var n) ? n : 0;
        }

        public static bool B(JToken o, string nome)
        {
            var v = P(o, nome);
            return v != null && (v.ToString().Equals("true", StringComparison.OrdinalIgnoreCase) || v.ToString() == "1");
        }

        /// <summary>Copies each property of <paramref name="de"/> onto <paramref name="para"/>, matching names without case.</summary>
        public static void Mesclar(JObject para, JObject de)
        {
            foreach (var p in de.Properties())
            {
                var existente = para.Properties().FirstOrDefault(x => x.Name.Equals(p.Name, StringComparison.OrdinalIgnoreCase));
                if (existente != null) existente.Value = p.Value.DeepClone();
                else para[p.Name] = p.Value.DeepClone();
            }
        }

        public static void Definir(JObject o, string nome, JToken valor)
        {
            var existente = o.Properties().FirstOrDefault(x => x.Name.Equals(nome, StringComparison.OrdinalIgnoreCase));
            if (existente != null) existente.Value = valor;
            else o[nome] = valor;
        }

        public static long ProximoId(JArray lista) => lista.Count == 0 ? 1 : lista.Max(x => N(x, "Id")) + 1;

        public static JObject PorId(JArray lista, long id) => lista.OfType<JObject>().FirstOrDefault(x => N(x, "Id") == id);
    }
}
