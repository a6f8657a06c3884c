/*
 * Implements the device operations as text commands that go through EnviarComando, which blocks
 * until the device fetches and completes them through ProcessarPedido's HTTP handlers. Bulk
 * operations split their input into batches and send one round trip per batch. They check for
 * cancellation before each batch and raise Mensagem with progress counts. Replies in DadosResposta
 * are parsed with the comma, tab and '&' splitters. New offline records gather in
 * m_registrosOffline, and the highest collected index is written back into the configuration
 * string. A background thread started by IniciarComunicacao watches the time of the last HTTP
 * request and raises EstadoConexao whenever the connected state changes.
 */
using Galnelia.Comunicacao.Classes;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;

namespace Galnelia.Comunicacao.Classes.Equipamentos.ZK
{
    public partial class ZKPushComunicacao : IEquipamentoAcesso, IEquipamento, IEquipamentoBiometrico
    {
        /// <summary>
        /// Sets the device clock to the current UTC time in the packed seconds format.
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            EnviarComando($"C:1:SET OPTIONS DateTime={RetornarDataHoraEmSegundos()}");
        }

        /// <summary>
        /// Packs UTC time into seconds counted from the year 2000, treating every month as 31 days
        /// and every year as 12 such months. For example, month 2, day 1 of year 2000 at 00:00:10
        /// gives (0*372 + 1*31 + 0)*86400 + 10 = 2678410.
        /// </summary>
        private Int32 RetornarDataHoraEmSegundos()
        {
            DateTime agora = DateTime.UtcNow;
            return (((agora.Year - 2000) * 12 * 31 + ((agora.Month - 1) * 31) + agora.Day - 1) * 86400 + (agora.Hour * 60 + agora.Minute) * 60 + agora.Second);
        }

        /// <summary>
        /// Reverses RetornarDataHoraEmSegundos by peeling off seconds, minutes, hours, 31-day days
        /// and 12-month months in turn. For example, 2678410 gives second 10, minute 0, hour 0, day
        /// 1 and month 2, with year 2000.
        /// </summary>
        private DateTime RetornarDataHoraDeSegundos(Int32 segs)
        {
            int second = segs % 60;
            segs /= 60; int minute = segs % 60;
            segs /= 60; int hour = segs % 24;
            // Day and month are stored from 0, so +1 gives the 1-based values that DateTime
            // expects.
            segs /= 24; int day = (segs % 31) + 1;
            segs /= 31; int month = (segs % 12) + 1;
            segs /= 12;
            return new DateTime(segs + 2000, month, day, hour, minute, second);
        }

        /// <summary>
        /// Sends the local machine's UTC offset as sign and hours plus minutes, each padded to two
        /// digits. An offset of -3 h gives "-03" + "00" = "-0300".
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var offSet = DateTimeOffset.Now.Offset.Hours.ToString("00") + DateTimeOffset.Now.Offset.Minutes.ToString("00");
            EnviarComando("C:1:SET OPTIONS DateFmtFunOn=0,MachineTZFunOn=1,FVInterval=9,MachineTZ=" + offSet);
        }

        /// <summary>
        /// Reads the device identity and network settings and stores them in the equipment's
        /// serialized configuration. The indexers throw KeyNotFoundException if the reply lacks any
        /// of the five keys.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var cfg = ZKPushConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);

            // The reply comes back in DadosResposta as comma-separated Key=Value pairs.
            EnviarComando("C:1:GET OPTIONS ~DeviceName,FirmVer,IPAddress,NetMask,GATEIPAddress");
            var dicionario = TratarConfiguracoes(PedidoComunicacao.DadosResposta);
            cfg.NomeEquipamento = dicionario["DeviceName"];
            cfg.VersaoFirmware = dicionario["FirmVer"];
            cfg.EnderecoIP = dicionario["IPAddress"];
            cfg.MascaraRede = dicionario["NetMask"];
            cfg.Gateway = dicionario["GATEIPAddress"];

            // The changed settings object is serialized back into the string stored on
            // dadosEquipamento.
            dadosEquipamento.Configuracao = ZKPushConfiguracao.ConverterConfiguracao(cfg);
        }

        /// <summary>
        /// Operacao 0 returns the device status. Any other value returns an empty list without
        /// talking to the device.
        /// </summary>
        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            if (dados.Operacao == 0)
                return ReceberStatus();

            return new List<KeyValuePair<string, string>>();
        }

        /// <summary>
        /// Asks for five device counters and relabels each known key with a Portuguese caption.
        /// Keys outside the switch are left out, and the list follows the dictionary's enumeration
        /// order.
        /// </summary>
        public List<KeyValuePair<string, string>> ReceberStatus()
        {
            var lista = new List<KeyValuePair<string, string>>();
            EnviarComando("C:1:GET OPTIONS ~SerialNumber,LockCount,ReaderCount,AuxInCount,AuxOutCount");

            var dicionario = TratarConfiguracoes(PedidoComunicacao.DadosResposta);

            foreach (var item in dicionario)
            {
                switch (item.Key)
                {
                    case "SerialNumber":
                        lista.Add(new KeyValuePair<string, string>("Número Serial", item.Value));
                        break;
                    case "LockCount":
                        lista.Add(new KeyValuePair<string, string>("Número de Portas", item.Value));
                        break;
                    case "ReaderCount":
                        lista.Add(new KeyValuePair<string, string>("Número de Leitoras", item.Value));
                        break;
                    case "AuxInCount":
                        lista.Add(new KeyValuePair<string, string>("Número de Entradas Digitais", item.Value));
                        break;
                    case "AuxOutCount":
                        lista.Add(new KeyValuePair<string, string>("Número de Saídas Digitais", item.Value));
                        break;
                }
            }
            return lista;
        }

        /// <summary>
        /// Parses an option reply such as "~DeviceName=X,FirmVer=Y" into {DeviceName:"X",
        /// FirmVer:"Y"}. Every '~' is removed so keys match the plain names used in lookups, and
        /// empty comma segments are skipped.
        /// </summary>
        private Dictionary<string, string> TratarConfiguracoes(string texto)
        {
            var listaDados = texto.Replace("~", "").Split(new[] { "," }, StringSplitOptions.RemoveEmptyEntries);
            var dicionario = TratarListaChaveValor(listaDados);
            return dicionario;
        }

        /// <summary>
        /// Syncs people to the device. It first deletes people who should not be there, then writes
        /// the rest in batches of PACOTE_PESSOAS, each person becoming four commands in one
        /// EnviarListaComandos call. An empty input list returns before anything is sent.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            if (dadosEnvio.listaPessoas.Count == 0)
                return;

            // Selects people to delete: those marked deleted, inactive, or with a blank
            // identifier. Outside maintenance mode it also selects people whose access level
            // exists but has no item for this equipment. A person whose level is not found is
            // kept.
            var listaRemover = dadosEnvio.listaPessoas.Where(pessoa =>
            {
                if (pessoa.Excluido || pessoa.Estado == DadosPessoa.EstadoPessoa.Inativo || string.IsNullOrWhiteSpace(pessoa.NumeroIdentificador))
                    return true;

                // In maintenance mode the access-level check is skipped, so every active person
                // with an identifier is sent.
                if (dadosEnvio.ehManutencaoPessoas)
                    return false;

                var nivel = dadosEnvio.listaNiveis.FirstOrDefault(x => x.Id == pessoa.NivelId);

                if (nivel == null)
                    return false;

                if (nivel.Itens.FirstOrDefault(x => x.EquipamentoId == dadosEnvio.dadosEquipamento.Id) == null)
                    return true;

                return false;
            }).ToList();

            // Blank identifiers in this list are filtered out again by ApagarPessoas.
            var idRemover = listaRemover.Select(x => x.NumeroIdentificador).ToList();

            // Builds the tab-separated field list for the user table. The identifier is used as
            // both Pin and CardNo, and every field, the last one included, ends with a tab.
            string CriarEstruturaPessoa(DadosPessoa pessoa)
            {
                var dados = new StringBuilder();
                dados.AppendFormat("Pin={0}{1}", pessoa.NumeroIdentificador, '\t');
                dados.AppendFormat("CardNo={0}{1}", pessoa.NumeroIdentificador, '\t');
                dados.AppendFormat("Password={0}{1}", pessoa.Senha, '\t');
                dados.AppendFormat("Name={0}{1}", pessoa.Nome.TirarAcentos(), '\t');
                dados.AppendFormat("Group={0}{1}", "1", '\t');
                // Master people get SuperAdministrator (14) and everyone else gets CommonUser (0).
                // ListarPessoas reads "14" back as Master.
                dados.AppendFormat("Privilege={0}{1}", (int)(pessoa.Master ? TPrivilegio.SuperAdministrator : TPrivilegio.CommonUser), '\t');
                return dados.ToString();
            }

            // Fields for the extuser table: the Pin and the name with accents removed.
            string CriarEstruturaPessoaExtendido(DadosPessoa pessoa)
            {
                var dados = new StringBuilder();
                dados.AppendFormat("Pin={0}{1}", pessoa.NumeroIdentificador, '\t');
                dados.AppendFormat("FirstName={0}{1}", pessoa.Nome.TirarAcentos(), '\t');
                return dados.ToString();
            }

            // Fields for one userauthorize row linking the Pin to the given time-zone id. Callers
            // pass 1.
            string CriarEstruturaAutorizacao(DadosPessoa pessoa, int timezoneId)
            {
                var dados = new StringBuilder();
                dados.AppendFormat("Pin={0}{1}", pessoa.NumeroIdentificador, '\t');
                dados.AppendFormat("AuthorizeTimezoneId={0}{1}", timezoneId, '\t');
                dados.AppendFormat("AuthorizeDoorId={0}{1}", "15", '\t');
                return dados.ToString();
            }

            //APAGAR RESTANTES
            ApagarPessoas(dadosEnvio.dadosEquipamento, idRemover, dadosEnvio.tarefa);

            //DIVIDE LISTA ENCONTRADOS
            var pessoas = dadosEnvio.listaPessoas.Except(listaRemover).ToList();

            // Returns when every person was removed, so no progress message is raised for an empty
            // send.
            if (pessoas.Count == 0)
                return;

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} pessoa(s)...", dadosEnvio.tarefa), pessoas.Count);
            int qtdJaEnviados = 0;

            //ENVIA EM PACOTES DE 50
            foreach (var parte in pessoas.DividirLista(Constantes.PACOTE_PESSOAS))
            {
                // Checked before each batch, so a cancel request stops work between round trips
                // and never in the middle of a batch.
                VerificarCancelamento();

                var comandos = new List<string>();
                foreach (var pessoa in parte)
                {
                    var infoPessoa = CriarEstruturaPessoa(pessoa);
                    var infoPessoaExtendido = CriarEstruturaPessoaExtendido(pessoa);
                    var infoAutorizacao = CriarEstruturaAutorizacao(pessoa, 1);

                    // Existing authorization rows for the Pin are deleted before the new one is
                    // added, so the person ends up with only this row.
                    comandos.AddRange(new[] {
                        $"DATA UPDATE user {infoPessoa}",
                        $"DATA UPDATE extuser {infoPessoaExtendido}",
                        $"DATA DELETE userauthorize Pin={pessoa.NumeroIdentificador}",
                        $"DATA UPDATE userauthorize {infoAutorizacao}",
                    });
                }
                // With 50 people this batch is 200 numbered commands sent as one request.
                EnviarListaComandos(comandos);
                qtdJaEnviados += parte.Count;

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", dadosEnvio.tarefa, qtdJaEnviados, pessoas.Count), qtdJaEnviados, pessoas.Count);
            }
        }

        /// <summary>
        /// Deletes each non-blank identifier's photo, templates, authorization, user and extuser
        /// rows. It works in batches of PACOTE_PESSOAS_EXCLUSAO, so 25 people give 125 commands per
        /// round trip.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            var listaValidos = listaIdentificadores.Where(x => !string.IsNullOrWhiteSpace(x)).ToList();

            if (listaValidos.Count == 0)
                return;

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Apagando {0} pessoa(s)...", tarefa), listaValidos.Count);
            int qtdJaEnviados = 0;

            // If every identifier is blank, the method has already returned and no message or
            // command is sent.
            foreach (var parte in listaValidos.DividirLista(Constantes.PACOTE_PESSOAS_EXCLUSAO))
            {
                VerificarCancelamento();

                var comandos = new List<string>();
                foreach (var numeroIdentificador in parte)
                {
                    comandos.AddRange(new[]{
                        $"DATA DELETE biophoto PIN={numeroIdentificador}",
                        $"DATA DELETE templatev10 Pin={numeroIdentificador}",
                        $"DATA DELETE userauthorize Pin={numeroIdentificador}",
                        $"DATA DELETE user Pin={numeroIdentificador}",
                        $"DATA DELETE extuser Pin={numeroIdentificador}",
                    });
                }
                EnviarListaComandos(comandos);
                qtdJaEnviados += parte.Count;

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, qtdJaEnviados, listaValidos.Count), qtdJaEnviados, listaValidos.Count);
            }
        }

        /// <summary>
        /// Runs one query over the whole user table. Each returned line becomes a DadosPessoa built
        /// from its tab-separated fields with lower-case keys.
        /// </summary>
        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var listaPessoas = new List<DadosPessoa>();
            // The callback runs once per non-empty reply line, only after the device has finished
            // the command.
            EnviarComando(@"C:1:DATA QUERY tablename=user,fielddesc=*,filter=*", user =>
            {
                var dicionario = TratarDadosRecebidos(user);
                listaPessoas.Add(new DadosPessoa
                {
                    Nome = dicionario["name"],
                    NumeroIdentificador = dicionario["pin"],
                    Senha = dicionario["password"].ToNullableInt(),
                    Master = dicionario["privilege"] == "14",
                });
            });
            return listaPessoas;
        }

        /// <summary>
        /// Always returns an empty list; no device request is made.
        /// </summary>
        public List<DadosHorario> ReceberDadosHorarios()
        {
            return new List<DadosHorario>();
        }

        /// <summary>
        /// Sends each person's ZK templates, using one EnviarListaComandos round trip per person.
        /// Face entries go to the biophoto table and finger entries to templatev10. Progress counts
        /// templates, not people.
        /// </summary>
        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            // Maps finger types to device finger ids 0–9, running from left little finger (0)
            // through left thumb (4) to right thumb (5) and right little finger (9). Unmatched
            // values map to 0. FromZKFinger is the reverse mapping.
            int ToZKFinger(TipoDedo tipoDedo)
            {
                switch (tipoDedo)
                {
                    case TipoDedo.PolegarDireito: return 5;
                    case TipoDedo.IndicadorDireito: return 6;
                    case TipoDedo.MeioDireito: return 7;
                    case TipoDedo.AnelarDireito: return 8;
                    case TipoDedo.MinimoDireito: return 9;
                    case TipoDedo.PolegarEsquerdo: return 4;
                    case TipoDedo.IndicadorEsquerdo: return 3;
                    case TipoDedo.MedioEsquerdo: return 2;
                    case TipoDedo.AnelarEsquerdo: return 1;
                    case TipoDedo.MinimoEsquerdo: return 0;
                    default: return 0;
                }
            }

            // Keeps only ZK-type biometrics and drops people with none. If nobody is left, the
            // method returns before sending anything.
            var lista = pessoas
                .Select(pessoa => new
                {
                    pessoa.NumeroIdentificador,
                    Biometrias = pessoa.Biometrias.Where(biometria => biometria.Tipo == TipoBiometria.ZK).ToList(),
                })
                .Where(x => x.Biometrias.Any())
                .ToList();

            if (lista.Count == 0)
                return;

            var qtdTotalBiometrias = lista.Sum(x => x.Biometrias.Count);

            Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} digitais...", tarefa), qtdTotalBiometrias);
            Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, qtdTotalBiometrias), 0, qtdTotalBiometrias);
            int qtdJaEnviados = 0;

            foreach (var pessoa in lista)
            {
                VerificarCancelamento();
                var comandos = new List<string>();

                foreach (var biometria in pessoa.Biometrias)
                {
                    // Template bytes are turned back into text with Windows-1252 and sent as they
                    // are.
                    var template = ModuloGeral.ENCODING_WINDOWS_1252.GetString(biometria.Template);
                    var dados = new StringBuilder();
                    if (biometria.Dedo == TipoDedo.Face)
                    {
                        dados.Append("biophoto ");
                        dados.AppendFormat("PIN={0}{1}", pessoa.NumeroIdentificador, '\t');
                        dados.AppendFormat("Type={0}{1}", "9", '\t');
                        // Size is the length in characters of the decoded template string.
                        dados.AppendFormat("Size={0}{1}", template.Length, '\t');
                        dados.AppendFormat("Content={0}", template);
                    }
                    else
                    {
                        dados.Append("templatev10 ");
                        dados.AppendFormat("Pin={0}{1}", pessoa.NumeroIdentificador, '\t');
                        // Dedo.Value requires a finger to be set on every non-face biometric.
                        dados.AppendFormat("FingerID={0}{1}", ToZKFinger(biometria.Dedo.Value), '\t');
                        dados.AppendFormat("Valid={0}{1}", "1", '\t');
                        dados.AppendFormat("Template={0}", template);
                    }
                    comandos.Add($"DATA UPDATE {dados}");
                }
                EnviarListaComandos(comandos);
                qtdJaEnviados += pessoa.Biometrias.Count;

                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, qtdJaEnviados, qtdTotalBiometrias), qtdJaEnviados, qtdTotalBiometrias);
            }

            // Only automatic sends report this summary, and the number passed is the count of
            // people with templates.
            if (tarefa == TipoTarefa.EnvioAutomaticoBiometrias)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} biometria(s) enviada(s).", tarefa), lista.Count);
            }
        }

        /// <summary>
        /// Deletes photos and finger templates for each identifier in batches of
        /// PACOTE_DIGITAIS_EXCLUSAO, so 10 identifiers give 20 commands. It first asks the device
        /// for both counts and returns if they are both zero.
        /// </summary>
        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<String> listaIdentificadores, TipoTarefa tarefa)
        {
            int qtdTotalDigitais = ReceberQuantidadeDigitais();
            int qtdTotalFaces = ReceberQuantidadeFaces();
            if (qtdTotalDigitais == 0 && qtdTotalFaces == 0)
                return;

            Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Apagando digitais de {0} pessoa(s)...", tarefa), listaIdentificadores.Count);
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, listaIdentificadores.Count), 0, listaIdentificadores.Count);
            int qtdjaEnviados = 0;
            foreach (var parte in listaIdentificadores.DividirLista(Constantes.PACOTE_DIGITAIS_EXCLUSAO))
            {
                VerificarCancelamento();

                var comandos = new List<string>();
                foreach (var numeroIdentificador in parte)
                {
                    comandos.AddRange(new[]{
                        $"DATA DELETE biophoto PIN={numeroIdentificador}",
                        $"DATA DELETE templatev10 Pin={numeroIdentificador}",
                    });
                }

                EnviarListaComandos(comandos);
                qtdjaEnviados += parte.Count;

                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, qtdjaEnviados, listaIdentificadores.Count), qtdjaEnviados, listaIdentificadores.Count);
            }
        }

        /// <summary>
        /// Fetches finger templates and face photos per identifier. Each table is queried only if
        /// the device's count for it is above zero. Templates are stored as the ASCII bytes of the
        /// padded base64 text, and TemplateCodigo is "pin-fingerid", or "pin-10" for a face.
        /// </summary>
        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            var listaBiometrias = new List<DadosPessoaBiometria>();
            int qtdDigitais = ReceberQuantidadeDigitais();
            int qtdFaces = ReceberQuantidadeFaces();

            if (qtdDigitais == 0 && qtdFaces == 0)
                return listaBiometrias;

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Recebendo digitais de {0} pessoas...", tarefa), listaPessoas.Count);
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, listaPessoas.Count), 0, listaPessoas.Count);

            // Each identifier is asked for once: its templates go to the first person holding it.
            var listaPessoasIdentificadores = listaPessoas.GroupBy(x => x.NumeroIdentificador).Select(x => x.First()).ToList();
            // The grouping above guarantees unique identifiers, so ToDictionary cannot hit a
            // duplicate key.
            var dicionarioPessoa = listaPessoasIdentificadores.ToDictionary(chave => chave.NumeroIdentificador, valor => valor.Id);
            var qtdPessoas = 0;

            foreach (var pessoa in listaPessoasIdentificadores)
            {
                VerificarCancelamento();

                qtdPessoas++;

                // With one count at zero, that table's query is skipped for every person, which
                // saves a round trip each.
                if (qtdDigitais > 0)
                {
                    string comando = $"C:1:DATA QUERY tablename=templatev10,fielddesc=*,filter=Pin={pessoa.NumeroIdentificador}";
                    EnviarComando(comando, digital =>
                    {
                        var dados = TratarDadosRecebidos(digital);
                        // CompletarBase64 pads the text to a multiple of four before it is stored.
                        var template = CompletarBase64(dados["template"]);
                        var finger = dados["fingerid"];
                        listaBiometrias.Add(new DadosPessoaBiometria
                        {
                            PessoaId = dicionarioPessoa[pessoa.NumeroIdentificador],
                            TemplateCodigo = $"{pessoa.NumeroIdentificador}-{finger}",
                            Template = Encoding.ASCII.GetBytes(template),
                            Dedo = FromZKFinger(int.Parse(finger)),
                            Tipo = TipoBiometria.ZK,
                        });
                    });
                }

                // A person may have several faces or fingers. The callback adds one entry per
                // returned line.
                if (qtdFaces > 0)
                {
                    string comando = $"C:1:DATA QUERY tablename=biophoto,fielddesc=*,filter=PIN={pessoa.NumeroIdentificador}";
                    EnviarComando(comando, face =>
                    {
                        var dados = TratarDadosRecebidos(face);
                        var template = CompletarBase64(dados["content"]);
                        listaBiometrias.Add(new DadosPessoaBiometria
                        {
                            PessoaId = dicionarioPessoa[pessoa.NumeroIdentificador],
                            TemplateCodigo = $"{pessoa.NumeroIdentificador}-{10}",
                            Template = Encoding.ASCII.GetBytes(template),
                            Dedo = TipoDedo.Face,
                            Tipo = TipoBiometria.ZK,
                        });
                    });
                }

                // The total shown is the full input count, including people whose identifiers
                // repeat.
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, qtdPessoas, listaPessoas.Count), qtdPessoas, listaPessoas.Count);
            }

            return listaBiometrias;
        }

        internal static string CompletarBase64(string base64)
        {
            //NECESSÁRIO PRA CORRIGIR O TAMANHO PARA 4 DE ACORDO COM O PROTOCOLO 
            int resto = base64.Length % 4;
            // Example: a 10-character string leaves 10 % 4 = 2, so 2 '=' are added to make 12. A
            // length that is already a multiple of 4 is returned unchanged.
            if (resto > 0)
            {
                base64 += new string('=', 4 - resto);
            }
            return base64;
        }

        /// <summary>
        /// Reverse of ToZKFinger. Ids outside 0–9 map to MinimoDireito, the same as id 9.
        /// </summary>
        internal static TipoDedo FromZKFinger(int finger)
        {
            switch (finger)
            {
                case 0: return TipoDedo.MinimoEsquerdo;
                case 1: return TipoDedo.AnelarEsquerdo;
                case 2: return TipoDedo.MedioEsquerdo;
                case 3: return TipoDedo.IndicadorEsquerdo;
                case 4: return TipoDedo.PolegarEsquerdo;
                case 5: return TipoDedo.PolegarDireito;
                case 6: return TipoDedo.IndicadorDireito;
                case 7: return TipoDedo.MeioDireito;
                case 8: return TipoDedo.AnelarDireito;
                case 9: return TipoDedo.MinimoDireito;
                default: return TipoDedo.MinimoDireito;
            }
        }

        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            return TipoBiometria.ZK;
        }

        /// <summary>
        /// Asks the device for its templatev10 row count. A reply line like "templatev10=12" gives
        /// 12. int.Parse throws if the value is not a number.
        /// </summary>
        public int ReceberQuantidadeDigitais()
        {
            EnviarComando("C:1:DATA COUNT templatev10");
            // Only the first reply line is read. First() throws InvalidOperationException if the
            // reply has no lines.
            var count = TratarComandoResposta(PedidoComunicacao.DadosResposta).First()["templatev10"];
            return int.Parse(count);
        }

        /// <summary>
        /// Same as ReceberQuantidadeDigitais, but for the biophoto table.
        /// </summary>
        public int ReceberQuantidadeFaces()
        {
            EnviarComando("C:1:DATA COUNT biophoto");
            var count = TratarComandoResposta(PedidoComunicacao.DadosResposta).First()["biophoto"];
            return int.Parse(count);
        }

        /// <summary>
        /// Downloads the whole transaction table, keeps only rows newer than the stored index, and
        /// saves the highest Nsr now in the list as the new last index. The finally block reports
        /// the list size even if the query or parsing throws.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            try
            {
                var comando = $@"C:1:DATA QUERY tablename=transaction,fielddesc=*,filter=*";
                EnviarComando(comando);

                // Records are added to m_registrosOffline. They stay there until
                // LimparListaRegistrosOffline, so the Max below covers every record gathered since
                // the last clear.
                TratarRegistroOffline(dadosEquipamento, PedidoComunicacao.DadosResposta);
                if (m_registrosOffline.Count > 0)
                    dadosEquipamento.Configuracao = AtualizarUltimoRegistroRecebido(dadosEquipamento, (int)m_registrosOffline.Max(x => x.Nsr));
            }
            finally
            {
                // Reads the list size only, so the message counts every record still held,
                // including those from earlier calls that were not cleared.
                if (m_registrosOffline.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros para receber.", tarefa), null);
                }
                else
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).", tarefa), m_registrosOffline.Count);
                }
            }
        }

        /// <summary>
        /// Returns the live list itself, so a later LimparListaRegistrosOffline also empties the
        /// list the caller holds.
        /// </summary>
        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        /// <summary>
        /// Gathers offline records across ReceberRegistros calls. It is only emptied explicitly.
        /// </summary>
        private readonly List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();

        /// <summary>
        /// Returns a new configuration string with UltimoIndiceColetado replaced. The caller must
        /// store the result, because dadosEquipamento is not changed here.
        /// </summary>
        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, Int32 indice)
        {
            var cfg = ZKPushConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);
            cfg.UltimoIndiceColetado = indice;
            return ZKPushConfiguracao.ConverterConfiguracao(cfg);
        }

        /// <summary>
        /// Reads the last collected index from the serialized configuration.
        /// </summary>
        public long BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            return ZKPushConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao).UltimoIndiceColetado;
        }

        /// <summary>
        /// Parses transaction rows into DadosRegistroOffline entries, keeping only indexes above
        /// the stored UltimoIndiceColetado. That value is read once at the start, so rows are
        /// compared against the index as it was before this call.
        /// </summary>
        private void TratarRegistroOffline(DadosEquipamento dadosEquipamento, string dados)
        {
            var cfg = ZKPushConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);

            // Removes every "transaction " prefix so each line starts directly with its
            // tab-separated fields.
            dados = dados.Replace("transaction ", "");
            foreach (var registro in DividirTexto(dados))
            {
                var dicionario = TratarDadosRecebidos(registro);
                // int.Parse throws if a row has no numeric index, which stops parsing the
                // remaining rows.
                var index = int.Parse(dicionario["index"]);
                if (cfg.UltimoIndiceColetado < index)
                {
                    var dado = new DadosRegistroOffline();

                    // The card number is used as the registration unless it is "0", in which case
                    // the Pin is used.
                    if (dicionario["cardno"] == "0")
                    {
                        dado.Matricula = dicionario["pin"];
                    }
                    else
                    {
                        dado.Matricula = dicionario["cardno"];
                    }

                    // Only "0" counts as entry; any other in/out state value is stored as exit.
                    if (dicionario["inoutstate"] == "0")
                    {
                        dado.Sentido = DadosRegistroOffline.TipoSentido.Entrada;
                    }
                    else
                    {
                        dado.Sentido = DadosRegistroOffline.TipoSentido.Saida;
                    }

                    // Event types 20 to 99 mark the access as denied. Other values leave Tipo at
                    // its default.
                    int verificado = Convert.ToInt32(dicionario["eventtype"]);
                    if (verificado >= 20 && verificado <= 99)
                    {
                        dado.Tipo = DadosRegistroOffline.TipoAcesso.Negado;
                    }

                    // The timestamp arrives in the packed 31-day-month seconds format and is
                    // decoded by RetornarDataHoraDeSegundos.
                    int dt = Convert.ToInt32(dicionario["time_second"]);
                    DateTime nDt = RetornarDataHoraDeSegundos(dt);

                    dado.Nsr = index;
                    dado.DataHora = nDt;
                    dado.EquipamentoId = dadosEquipamento.Id;

                    m_registrosOffline.Add(dado);
                }
            }
        }

        /// <summary>
        /// Applies a list of automatic changes: person items first, then biometric items. This
        /// order puts a person's user record on the device before their templates are sent.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            // Where is lazy, so this filter runs again each time envioPessoa is enumerated.
            var envioPessoa = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa);
            if (envioPessoa.Any())
            {
                ProcessarPessoasEnvioAutomatico(dadosEnvio, envioPessoa);
            }

            // Picks every Biometria item, plus every non-deleted Pessoa item whose Pis has no
            // Biometria item in the same list. So a person sent on their own also gets their
            // templates sent.
            var envioBiometria = dadosEnvio.listaEnvios.Where(itemEnvio =>
            {
                //ENVIA BIOMETRIA APENAS SE PESSOA NÃO FOI ENVIADA ANTES
                if (itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa && !itemEnvio.Excluido)
                {
                    // Items without a Pessoa compare as null through ?. and never match a real
                    // Pis.
                    if (!dadosEnvio.listaEnvios.Any(x => x.Pessoa?.Pis == itemEnvio.Pessoa.Pis
                     && x.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria))
                    {
                        return true;
                    }
                }

                // Any remaining item is kept only if it is itself a biometric item.
                return itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria;
            });

            if (envioBiometria.Any())
            {
                ProcessarBiometriasEnvioAutomatico(dadosEnvio, envioBiometria);
            }
        }

        /// <summary>
        /// Turns change items into deletes and sends. A deleted item deletes its previous key. A
        /// changed identifier deletes the old key and sends the new one. Every non-deleted item is
        /// sent.
        /// </summary>
        private void ProcessarPessoasEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvioAutomatico, IEnumerable<DadosEnvioAutomatico> listaEnviosPessoas)
        {
            var listaApagar = new List<string>();
            var listaEnviar = new List<DadosPessoa>();

            foreach (var itemEnvio in listaEnviosPessoas)
            {
                // The previous key is used both for deletes and to detect a changed identifier.
                var chaveAnterior = ModuloGeral.RetornarIdentificadorChaveAnterior(itemEnvio.ChaveAnterior);

                //EXCLUSÃO
                if (itemEnvio.Excluido)
                {
                    listaApagar.Add(chaveAnterior);
                    continue;
                }

                //ALTERAÇÃO
                if (!string.IsNullOrEmpty(chaveAnterior) && itemEnvio.Pessoa.NumeroIdentificador != chaveAnterior)
                {
                    // The old identifier is removed before the person is re-sent under the new
                    // one, so the device does not keep both.
                    listaApagar.Add(chaveAnterior);
                }

                //INCLUSÃO
                listaEnviar.Add(itemEnvio.Pessoa);
            }

            //APAGAR PRIMEIRO
            ApagarPessoas(dadosEnvioAutomatico.dadosEquipamento, listaApagar, TipoTarefa.EnviarAutomaticoPessoas);

            // Reports the size of the delete list, including any blank keys that ApagarPessoas
            // skips.
            if (listaApagar.Count > 0)
            {
                Mensagem?.Invoke(dadosEnvioAutomatico.dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) apagada(s).", TipoTarefa.EnviarAutomaticoPessoas), listaApagar.Count);
            }

            //ENVIAR
            EnviarPessoasHorarios(new DadosEnvioPessoas
            {
                dadosEquipamento = dadosEnvioAutomatico.dadosEquipamento,
                dadosEmpregador = dadosEnvioAutomatico.dadosEmpregador,
                listaHorarios = dadosEnvioAutomatico.listaHorarios,
                listaNiveis = dadosEnvioAutomatico.listaNiveis,
                listaPessoas = listaEnviar,
                ehManutencaoPessoas = false,
                tarefa = TipoTarefa.EnviarAutomaticoPessoas
            });

            // The count passed is the number of items sent to EnviarPessoasHorarios, before its
            // own access-level filter.
            if (listaEnviar.Count > 0)
            {
                Mensagem?.Invoke(dadosEnvioAutomatico.dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) enviada(s).", TipoTarefa.EnviarAutomaticoPessoas), listaEnviar.Count);
            }
        }

        private void ProcessarBiometriasEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvioAutomatico, IEnumerable<DadosEnvioAutomatico> listaEnviosBiometrias)
        {
            //ENVIAR
            var listaEnviar = listaEnviosBiometrias.Where(x => !x.Excluido).Select(x => x.Pessoa).ToList();
            // Deleted items are dropped first, and EnviarDigitais then skips people with no ZK
            // templates.
            EnviarDigitais(dadosEnvioAutomatico.dadosEquipamento, listaEnviar, TipoTarefa.EnvioAutomaticoBiometrias);
        }

        /// <summary>
        /// Raised with the equipment id, a message and progress counts for long operations.
        /// </summary>
        public event EquipamentoMensagemEventHandler Mensagem;

        /// <summary>
        /// Raised with the equipment id and the new state, only when the connected state changes.
        /// </summary>
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;

        /// <summary>
        /// Set by Cancelar and cleared by ContinuarComunicacao. VerificarCancelamento checks it
        /// before each batch.
        /// </summary>
        private bool m_cancelar;

        /// <summary>
        /// Last state reported through EstadoConexao, used to report only changes.
        /// </summary>
        private bool m_estaConectado;

        /// <summary>
        /// Ends the monitor loop, which checks it every 100 ms.
        /// </summary>
        private bool m_pararComunicacao;

        /// <summary>
        /// While set, the monitor stops updating the connection state but keeps looping.
        /// </summary>
        private bool m_pausarComunicacao;

        private Thread m_threadComunicacao;

        /// <summary>
        /// Set on every HTTP request by ProcessarPedido and compared against a 5-second limit by
        /// the monitor.
        /// </summary>
        private DateTime m_ultimaComunicacao;

        private DadosEquipamento m_dadosEquipamento;

        /// <summary>
        /// Stores the equipment and starts the monitor thread, named after the equipment id. It
        /// must be called before PararComunicacao, which uses the thread field.
        /// </summary>
        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;
            m_pararComunicacao = false;
            m_threadComunicacao = new Thread(MonitorarComunicacao);
            m_threadComunicacao.Name = $"ZKPush: {dadosEquipamento.Id}";
            m_threadComunicacao.Start();
        }

        /// <summary>
        /// Asks the monitor to stop and waits up to 5 seconds for it to exit before calling Abort.
        /// </summary>
        public void PararComunicacao()
        {
            m_pararComunicacao = true;
            if (!m_threadComunicacao.Join(TimeSpan.FromSeconds(5)))
                m_threadComunicacao.Abort();
        }

        /// <summary>
        /// Stops connection-state updates only. Device requests and commands are not affected.
        /// </summary>
        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;
        }

        public void ContinuarComunicacao()
        {
            m_pausarComunicacao = false;
            // Resuming also clears any earlier cancel request, so the next operation runs
            // normally.
            m_cancelar = false;
        }

        /// <summary>
        /// Takes effect at the next VerificarCancelamento, which throws ComunicacaoException.
        /// </summary>
        public void Cancelar()
        {
            m_cancelar = true;
        }

        /// <summary>
        /// Every 100 ms, while not paused, counts the device as connected if its last HTTP request
        /// came less than 5 seconds ago.
        /// </summary>
        private void MonitorarComunicacao()
        {
            while (!m_pararComunicacao)
            {
                Thread.Sleep(100);
                if (!m_pausarComunicacao)
                {
                    // For example, a last request 6 seconds ago gives false, and if the state was
                    // connected, EstadoConexao fires with false.
                    var estado = DateTime.Now.Subtract(m_ultimaComunicacao).TotalSeconds < 5;
                    // m_estaConectado starts false, so the first request fires the event with
                    // true.
                    if (m_estaConectado != estado)
                    {
                        m_estaConectado = estado;
                        EstadoConexao?.Invoke(m_dadosEquipamento.Id, estado);
                    }
                }
            }
        }

        /// <summary>
        /// Called before each batch or person in bulk operations. It throws instead of returning a
        /// flag, so the whole operation stops there.
        /// </summary>
        private void VerificarCancelamento()
        {
            if (m_cancelar)
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
        }
    }
}
