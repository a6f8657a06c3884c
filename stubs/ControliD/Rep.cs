// Stand-in for the Control iD REP iDClass (and iDClass 671) on top of the Control iD device stand-in: the REP endpoints of its HTTP
// API, added to Servidor.Rotas when the assembly loads. The REP state (employer, users by PIS or CPF, their templates, paper, the AFD
// with one NSR per record) is kept in rep.json in the device's folder; the clock and serial are the device's own (sistema.json).
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using Newtonsoft.Json.Linq;

namespace System.Runtime.CompilerServices
{
    /// <summary>
    /// Internal here and declared without Inherited = false, unlike the public attribute that .NET
    /// ships under this name. The C# compiler matches it by its full name alone, so the
    /// [ModuleInitializer] on Registrar below still makes that method run once when the module
    /// loads.
    /// </summary>
    [AttributeUsage(AttributeTargets.Method)]
    internal sealed class ModuleInitializerAttribute : Attribute { }
}

namespace ControliD
{
    public static class Rep
    {
        [ModuleInitializer]
        internal static void Registrar()
        {
            var acertarRelogio = Servidor.Rotas["set_system_time"];
            Servidor.Rotas["set_system_time"] = (d, c) =>
            {
                var antes = Agora(d);
                var resposta = acertarRelogio(d, c);
                Alterar(d, rep => Registrar(d, rep, "4", Agora(d).ToString("ddMMyyyyHHmm"), antes));
                return resposta;
            };
            Servidor.Rotas["get_info"] = (d, c) =>
            {
                var rep = d.Ler("rep");
                return new JObject { ["serial"] = Serial(d), ["nsr"] = Afd(rep).Count, ["paper"] = (bool?)rep["paper"] ?? true, ["time"] = (long)(d.AgoraUtc - new DateTime(1970, 1, 1)).TotalSeconds };
            };
            Servidor.Rotas["set_company"] = (d, c) =>
            {
                int tipo = (int?)c["document_type"] ?? 0;
                string documento = (string)c["document"] ?? "", nome = (string)c["name"] ?? "", cei = (string)c["cei"] ?? "", local = (string)c["local"] ?? "";
                if ((tipo != 1 && tipo != 2) || documento.Length != (tipo == 1 ? 14 : 11) || !documento.All(char.IsDigit) || nome.Trim() == "" || nome.Length > 150 || cei.Length > 12 || local.Length > 100)
                    throw new ErroDispositivo(400, "Dados do empregador inválidos");
                Alterar(d, rep =>
                {
                    rep["company"] = new JObject { ["document_type"] = tipo, ["document"] = documento, ["cei"] = cei, ["name"] = nome, ["local"] = local };
                    Registrar(d, rep, "2", tipo + documento.PadLeft(14, '0') + cei.PadLeft(12, '0') + nome.PadRight(150) + local.PadRight(100) + Responsavel(c));
                });
                return new JObject();
            };
            Servidor.Rotas["load_company"] = (d, c) => d.Ler("rep")["company"] ?? new JObject();
            Servidor.Rotas["add_users"] = (d, c) =>
            {
                Alterar(d, rep =>
                {
                    var usuarios = Lista(rep, "users");
                    foreach (JObject usuario in c["users"])
                    {
                        string documento = Documento(usuario), nome = (string)usuario["name"] ?? "";
                        long registro = (long?)usuario["registration"] ?? 0, rfid = (long?)usuario["rfid"] ?? 0;
                        if (documento.Length != 11 || !documento.All(char.IsDigit) || nome.Trim() == "" || nome.Length > 52 || registro <= 0)
                            throw new ErroDispositivo(400, "Usuário inválido: " + nome);
                        var antigo = usuarios.FirstOrDefault(u => Documento(u) == documento);
                        if (usuarios.Any(u => u != antigo && ((long)u["registration"] == registro || (rfid != 0 && (long?)u["rfid"] == rfid))))
                            throw new ErroDispositivo(400, "Código já cadastrado: " + nome);
                        Registrar(d, rep, "5", (antigo == null ? "I" : "A") + documento.PadLeft(12, '0') + nome.PadRight(52) + Responsavel(c));
                        antigo?.Remove();
                        usuarios.Add(new JObject { [usuario["cpf"] != null ? "cpf" : "pis"] = documento, ["name"] = nome, ["registration"] = registro, ["rfid"] = rfid, ["password"] = (string)usuario["password"] ?? "" });
                    }
                });
                return new JObject();
            };
            Servidor.Rotas["load_users"] = (d, c) => new JObject { ["users"] = Lista(d.Ler("rep"), "users") };
            Servidor.Rotas["remove_users"] = (d, c) =>
            {
                int apagados = 0;
                Alterar(d, rep =>
                {
                    var usuarios = Lista(rep, "users");
                    foreach (var documento in c["users"].Select(x => (string)x))
                        foreach (var usuario in usuarios.Where(u => Documento(u) == documento).ToList())
                        {
                            Registrar(d, rep, "5", "E" + documento.PadLeft(12, '0') + ((string)usuario["name"]).PadRight(52) + Responsavel(c));
                            (rep["templates"] as JObject)?.Remove(documento);
                            usuario.Remove();
                            apagados++;
                        }
                });
                return new JObject { ["changes"] = apagados };
            };
            Servidor.Rotas["add_templates"] = (d, c) =>
            {
                var documento = Documento(c);
                if (!Lista(d.Ler("rep"), "users").Any(u => Documento(u) == documento))
                    throw new ErroDispositivo(400, "Usuário não cadastrado: " + documento);
                if (!(c["templates"] is JArray templates) || templates.Count == 0 || templates.Count > 10)
                    throw new ErroDispositivo(400, "Digitais inválidas");
                Alterar(d, rep => { var t = rep["templates"] as JObject ?? new JObject(); t[documento] = templates; rep["templates"] = t; });
                return new JObject();
            };
            Servidor.Rotas["load_templates"] = (d, c) => new JObject { ["templates"] = d.Ler("rep")["templates"]?[Documento(c)] ?? new JArray() };
            Servidor.Rotas["remove_templates"] = (d, c) => { Alterar(d, rep => (rep["templates"] as JObject)?.Remove(Documento(c))); return new JObject(); };
            Servidor.Rotas["get_afd"] = (d, c) =>
            {
                int inicial = (int?)c["initial_nsr"] ?? 1;
                if (inicial < 1) throw new ErroDispositivo(400, "initial_nsr inválido");
                return new JValue(string.Concat(Afd(d.Ler("rep")).Skip(inicial - 1).Select(l => (string)l + "\r\n")));
            };
        }

        /// <summary>A person punches at the REP by bar code: a type 3 record with the user's PIS (CPF on the 671 model).</summary>
        public static void Marcar(Dispositivo dispositivo, long registro)
        {
            Alterar(dispositivo, rep =>
            {
                var usuario = Lista(rep, "users").FirstOrDefault(u => (long)u["registration"] == registro)
                              ?? throw new InvalidOperationException("Código não cadastrado no relógio: " + registro);
                Registrar(dispositivo, rep, "3", Documento(usuario).PadLeft(12, '0'));
            });
        }

        /// <summary>The paper roll runs out (false) or is replaced (true).</summary>
        public static void DefinirPapel(Dispositivo dispositivo, bool comPapel)
        {
            Alterar(dispositivo, rep => rep["paper"] = comPapel);
        }

        static DateTime Agora(Dispositivo d) => d.AgoraUtc.ToLocalTime();

        static string Documento(JToken usuario) => (string)(usuario["cpf"] ?? usuario["pis"]) ?? throw new ErroDispositivo(400, "pis ou cpf ausente");

        static string Responsavel(JObject corpo) => (string)corpo["responsible_cpf"] ?? "";

        static JArray Lista(JObject rep, string nome) => rep[nome] as JArray ?? (JArray)(rep[nome] = new JArray());

        static JArray Afd(JObject rep) => Lista(rep, "afd");

        static void Registrar(Dispositivo d, JObject rep, string tipo, string dados, DateTime? quando = null)
        {
            var afd = Afd(rep);
            afd.Add((afd.Count + 1).ToString("D9") + tipo + (quando ?? Agora(d)).ToString("ddMMyyyyHHmm") + dados);
        }

        static void Alterar(Dispositivo d, Action<JObject> alteracao)
        {
            var rep = d.Ler("rep");
            alteracao(rep);
            d.Gravar("rep", rep);
        }

        /// <summary>The device's serial; a REP first reached gets one from its address.</summary>
        static string Serial(Dispositivo d)
        {
            var sistema = d.Ler("sistema");
            if (sistema["serial"] == null)
            {
                var digitos = new string((d.Ip + d.Porta).Where(char.IsDigit).ToArray());
                sistema["serial"] = "00004" + digitos.Substring(Math.Max(0, digitos.Length - 12)).PadLeft(12, '0');
                d.Gravar("sistema", sistema);
            }
            return (string)sistema["serial"];
        }
    }
}
