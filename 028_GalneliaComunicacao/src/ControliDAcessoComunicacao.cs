/*
 * Drives an access-control device through its HTTP JSON endpoints. Requests get a URL from
 * CriarUrlServidor (device IP, TCP port, endpoint name, session token), a JSON body posted by
 * EnviarRequisicao, and a status check in ValidarResposta that turns failures into
 * ComunicacaoException. A background loop started by IniciarComunicacao logs in, pings and
 * refreshes network settings, while public methods push or pull people, schedules, access rules,
 * cards, templates, faces and access logs. Most methods reload m_configuracoes from the
 * equipment's configuration string, and the session token, configuration and collected log list
 * are fields shared by the loop and callers.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading.Tasks;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Keeps per-device state (session token, last parsed configuration, accumulated access logs,
    /// pause and cancel flags) in instance fields, so one instance talks to one device at a time. A
    /// person on the device is stored as a chain of linked objects: user, access rule,
    /// rule-to-schedule link, rule-to-user link, card, portal link, group membership and optional
    /// role, and the sending methods create or remove these links together.
    /// </summary>
    public class ControliDAcessoComunicacao : IEquipamento, IEquipamentoBiometrico, IEquipamentoAcesso, IEquipamentoRepP
    {
        #region Tipos

        /// <summary>
        /// Result codes of an access event. Code 7, AcessoAutorizado, is the value ReceberRegistros
        /// tests each log's event against, as the literal 7, to mark a record as released; every
        /// other event becomes denied.
        /// </summary>
        private enum TipoAcessoJson
        {
            [Description("Equipamento Inválido")]
            EquipamentoInvalido = 1,
            [Description("Parâmetros de Regra de Identificação Inválidos")]
            ParametroRegraIdentificarInvalido = 2,
            [Description("Não Identificado")]
            NaoIdentificado = 3,
            [Description("Identificação Pendente")]
            IdentificacaoPendente = 4,
            [Description("Timeout na Identificação")]
            TimeoutIdentificacao = 5,
            [Description("Acesso Negado")]
            AcessoNegado = 6,
            [Description("Acesso Autorizado")]
            AcessoAutorizado = 7,
            [Description("Acesso Pendente")]
            AcessoPendente = 8
        }

        /// <summary>
        /// Pairs the HTTP status with the body text. The body is null when EnviarRequisicao got no
        /// HTTP response at all, and holds the device's error message, not raw JSON, when
        /// TratarErroComunicacao handled an error reply.
        /// </summary>
        private class RespostaRequisicao
        {
            public RespostaRequisicao(HttpStatusCode codigoHttp, string conteudo)
            {
                CodigoHttp = codigoHttp;
                Conteudo = conteudo;
            }

            public HttpStatusCode CodigoHttp { get; set; }
            public string Conteudo { get; set; }
        }

        /// <summary>
        /// Person as prepared for the device. Codigo is the numeric identifier and is reused as
        /// device user id, card id and card number. HorarioId is already the device schedule id,
        /// meaning the system schedule id plus HORARIO_LIVRE_FIXO_ID, or HORARIO_LIVRE_FIXO_ID
        /// itself for free access. Operacao picks the branch taken in EnviarPessoa.
        /// </summary>
        public class Pessoa
        {
            public long Codigo { get; set; }
            public long HorarioId { get; set; }
            public string Matricula { get; set; }
            public string Nome { get; set; }
            public string Senha { get; set; }
            public DadosPessoa.EstadoPessoa Estado { get; set; }
            public TipoOperacao Operacao { get; set; }
            public bool Master { get; set; }
        }

        /// <summary>
        /// Shape of an error body sent by the device with a non-success status.
        /// TratarErroComunicacao swaps the message for a fixed user-limit text when Codigo is 2.
        /// </summary>
        public class TratarErro
        {
            [JsonProperty("code")]
            public int Codigo { get; set; }
            [JsonProperty("error")]
            public string Mensagem { get; set; }

        }

        /// <summary>
        /// Chooses what EnviarPessoa does: create the user with all its links, update the user and
        /// its rule, or delete the user and its roles.
        /// </summary>
        public enum TipoOperacao
        {
            Inclusao,
            Alteracao,
            Exclusao
        }

        /// <summary>
        /// Reply of the system information endpoint. ReceberConfiguracoes copies the network part
        /// and serial back into m_configuracoes, and ReceberDataHora parses Tempo as a count of
        /// seconds since the Unix epoch.
        /// </summary>
        public class ConfiguracaoEquipamentoJson
        {
            [JsonProperty("uptime")]
            public TempoAtividadeJson TempoEmAtividade { get; set; }
            [JsonProperty("time")]
            public string Tempo { get; set; }
            [JsonProperty("memory")]
            public MemoriaJson Memoria { get; set; }
            [JsonProperty("licence")]
            public LicencaJson Licenca { get; set; }
            [JsonProperty("network")]
            public ConfiguracaoRedeJson ConfiguracoesDeRede { get; set; }
            [JsonProperty("serial")]
            public string Serial { get; set; }
            [JsonProperty("version")]
            public string Versao { get; set; }
            [JsonProperty("online")]
            public bool Online { get; set; }
        }

        /// <summary>
        /// Serves both as the request body built by ConverterConfiguracaoParaJson for several
        /// endpoints and as the network section of the system information reply.
        /// </summary>
        public class ConfiguracaoRedeJson
        {
            [JsonProperty("mac")]
            public string MAC { get; set; }

            [JsonProperty("ip")]
            public string IP { get; set; }

            [JsonProperty("netmask")]
            public string Mascara { get; set; }

            [JsonProperty("gateway")]
            public string Gateway { get; set; }

            [JsonProperty("web_server_port")]
            public int PortaWebServer { get; set; }
        }

        public class LicencaJson
        {
            [JsonProperty("users")]
            public int Usuarios { get; set; }
            [JsonProperty("equipment")]
            public int Equipamento { get; set; }
            [JsonProperty("type")]
            public string Tipo { get; set; }
        }

        public class MemoriaJson
        {
            [JsonProperty("disk")]
            public MemoriaArmazenamentoJson Disco { get; set; }
            [JsonProperty("ram")]
            public MemoriaRamJson MemoriaRAM { get; set; }
        }

        /// <summary>
        /// Free and total sizes come back as text, so no arithmetic is done on them here.
        /// </summary>
        public class MemoriaArmazenamentoJson
        {
            [JsonProperty("free")]
            public string Livre { get; set; }
            [JsonProperty("total")]
            public string Total { get; set; }
        }

        public class MemoriaRamJson
        {
            [JsonProperty("free")]
            public string Livre { get; set; }
            [JsonProperty("total")]
            public string Total { get; set; }
        }

        public class TempoAtividadeJson
        {
            [JsonProperty("days")]
            public int Dias { get; set; }
            [JsonProperty("hours")]
            public int Horas { get; set; }
            [JsonProperty("minutes")]
            public int Minutos { get; set; }
            [JsonProperty("seconds")]
            public int Segundos { get; set; }
        }

        /// <summary>
        /// Login body. Its two fields come straight from the parsed configuration in CriarSessao.
        /// </summary>
        private class SessaoJson
        {
            [JsonProperty("login")]
            public string Usuario { get; set; }

            [JsonProperty("password")]
            public string Senha { get; set; }
        }

        /// <summary>
        /// Body of the set-time endpoint. It carries only wall-clock components with no time zone,
        /// so the device receives the caller's local time as given.
        /// </summary>
        public class DataHoraJson
        {
            [JsonProperty("day")]
            public int Dia { get; set; }
            [JsonProperty("month")]
            public int Mes { get; set; }
            [JsonProperty("year")]
            public int Ano { get; set; }
            [JsonProperty("hour")]
            public int Hora { get; set; }
            [JsonProperty("minute")]
            public int Minuto { get; set; }
            [JsonProperty("second")]
            public int Segundo { get; set; }
        }

        /// <summary>
        /// Device time zone, meaning one schedule. Id is the device id, which is the system
        /// schedule id shifted by HORARIO_LIVRE_FIXO_ID when sent, and shifted back by one in
        /// ReceberDadosHorarios.
        /// </summary>
        private class HorarioJson
        {
            [JsonProperty("id")]
            public long Id { get; set; }
            [JsonProperty("name")]
            public string Nome { get; set; }
        }

        /// <summary>
        /// This and the following Carregar wrappers each match the single top-level array key of a
        /// load_objects reply for one object type.
        /// </summary>
        private class CarregarHorariosJson
        {
            [JsonProperty("time_zones")]
            public List<HorarioJson> Horarios { get; set; }
        }

        private class CarregarPeriodosJson
        {
            [JsonProperty("time_spans")]
            public List<HorarioPeriodoJson> Periodos { get; set; }
        }

        private class CarregarRegrasAcessoHorarioJson
        {
            [JsonProperty("access_rule_time_zones")]
            public List<RegraAcessoHorarioJson> Regras { get; set; }
        }

        private class CarregarRegrasAcessosJson
        {
            [JsonProperty("user_access_rules")]
            public List<RegraAcessoPessoaJson> Regras { get; set; }
        }

        private class CarregarRegrasAcessoJson
        {
            [JsonProperty("access_rules")]
            public List<RegraAcessoJson> Regras { get; set; }
        }

        public class CarregarRegrasPessoasPrivilegiosJson
        {
            [JsonProperty("user_roles")]
            public List<PessoaPrivilegio> Regras { get; set; }
        }

        /// <summary>
        /// One time span of a schedule. The day fields are 0 or 1 flags, start and end are integers
        /// made by ModuloGeral.Segundos and read back by ModuloGeral.HoraSegundos, and HorarioId
        /// points at the device time zone.
        /// </summary>
        private class HorarioPeriodoJson
        {
            [JsonProperty("mon")]
            public int Segunda { get; set; }
            [JsonProperty("tue")]
            public int Terca { get; set; }
            [JsonProperty("wed")]
            public int Quarta { get; set; }
            [JsonProperty("thu")]
            public int Quinta { get; set; }
            [JsonProperty("fri")]
            public int Sexta { get; set; }
            [JsonProperty("sat")]
            public int Sabado { get; set; }
            [JsonProperty("sun")]
            public int Domingo { get; set; }
            [JsonProperty("time_zone_id")]
            public int HorarioId { get; set; }
            [JsonProperty("start")]
            public int HoraInicio { get; set; }
            [JsonProperty("end")]
            public int HoraFim { get; set; }
        }

        /// <summary>
        /// Inherits the password and salt fields so one object can carry both the identity fields
        /// and the hash returned by the device for user create and modify requests.
        /// </summary>
        public class PessoaJson : SenhaHashPessoaJson
        {
            [JsonProperty("id")]
            public long Codigo { get; set; }
            [JsonProperty("registration")]
            public string Registro { get; set; }
            [JsonProperty("name")]
            public string Nome { get; set; }
        }

        public class SenhaHashPessoaJson
        {
            [JsonProperty("password")]
            public string Senha { get; set; }
            [JsonProperty("salt")]
            public string CalculoHash { get; set; }
        }

        public class SenhaPessoaJson
        {
            [JsonProperty("password")]
            public string Senha { get; set; }
        }

        /// <summary>
        /// Body of a modify request. The where part nests field name, operator and value, so
        /// AlterarPessoas produces {"users":{"id":{"=":42}}} for person 42.
        /// </summary>
        public class AlterarPessoaJson<T>
        {
            [JsonProperty("object")]
            public string Objeto { get; set; }
            [JsonProperty("values")]
            public PessoaJson Campos { get; set; }
            [JsonProperty("where")]
            public CondicaoAlterarPessoaJson Condicao { get; set; } = new CondicaoAlterarPessoaJson();
        }

        private class CarregarDigitaisJson<T>
        {
            [JsonProperty("object")]
            public string Objeto { get; set; }
            [JsonProperty("values")]
            public PessoaJson Campos { get; set; }
            [JsonProperty("where")]
            public CondicaoAlterarPessoaJson Condicao { get; set; } = new CondicaoAlterarPessoaJson();
        }

        /// <summary>
        /// The outer key is a field name and the inner dictionary maps a comparison operator to the
        /// value.
        /// </summary>
        public class CondicaoAlterarPessoaJson
        {
            [JsonProperty("users")]
            public Dictionary<string, Dictionary<string, long>> Condicoes { get; set; } = new Dictionary<string, Dictionary<string, long>>();
        }

        public class CarregarPessoasJson
        {
            [JsonProperty("users")]
            public List<PessoaJson> Pessoas { get; set; }
        }

        public class PessoaPrivilegio
        {
            [JsonProperty("user_id")]
            public long Codigo { get; set; }

            [JsonProperty("role")]
            public int Privilegio { get; set; }
        }

        public class AcessosJson
        {
            [JsonProperty("access_logs")]
            public List<AcessoJson> Acessos { get; set; }
        }

        /// <summary>
        /// One access log entry. Time is Unix seconds, event is compared to 7 for released access,
        /// and user_id 0 marks an entry with no person, which ReceberRegistros skips.
        /// </summary>
        public class AcessoJson
        {
            [JsonProperty("id")]
            public long RegistroId { get; set; }
            [JsonProperty("time")]
            public long DataHoraUnix { get; set; }
            [JsonProperty("event")]
            public int Evento { get; set; }
            [JsonProperty("equipment_id")]
            public long EquipamentoId { get; set; }
            [JsonProperty("identifier_id")]
            public string IdentificadorId { get; set; }
            [JsonProperty("user_id")]
            public long PessoaId { get; set; }
        }

        public class CartoesJson
        {
            [JsonProperty("object")]
            public string Objeto { get; set; }
            [JsonProperty("values")]
            public List<CartaoJson> Cartoes { get; set; } = new List<CartaoJson>();
        }

        /// <summary>
        /// EnviarCartoesProximidade fills all three fields with the person's Codigo, so person 42
        /// gets card id 42 with card number 42.
        /// </summary>
        public class CartaoJson
        {
            [JsonProperty("id")]
            public long Id { get; set; }
            [JsonProperty("value")]
            public long Numero { get; set; }
            [JsonProperty("user_id")]
            public long PessoaId { get; set; }
        }

        private class RemoverObjetoPessoaCartaoJson
        {
            [JsonProperty("object")]
            public string Objeto { get; set; }
            [JsonProperty("where")]
            public CondicoesCartaoJson Condicao { get; set; } = new CondicoesCartaoJson();
        }

        private class CondicoesCartaoJson
        {
            [JsonProperty("cards")]
            public Dictionary<string, Dictionary<string, string>> Condicoes { get; set; } = new Dictionary<string, Dictionary<string, string>>();
        }

        /// <summary>
        /// Generic create body. The reply (RetornoCriacaoObjetoJson) lists the new ids, and
        /// CriarTodasRelacoes and EnviarHorarios pair those ids with the sent values by position.
        /// </summary>
        public class CriarObjetoJson<T>
        {
            [JsonProperty("object")]
            public string Objeto { get; set; }
            [JsonProperty("values")]
            public List<T> Valores { get; set; } = new List<T>();
        }

        /// <summary>
        /// Load body. CarregarPessoasEquipamento sends it with empty fields and an empty condition
        /// to fetch every user.
        /// </summary>
        public class CarregarObjetoJson<T>
        {
            [JsonProperty("object")]
            public string Objeto { get; set; }
            [JsonProperty("fields")]
            public List<T> Campos { get; set; } = new List<T>();
            [JsonProperty("where")]
            public CondicaoObjetoJson Condicao { get; set; } = new CondicaoObjetoJson();
        }

        public class RetornoCriacaoObjetoJson
        {
            [JsonProperty("object")]
            public string Objeto { get; set; }
            [JsonProperty("ids")]
            public List<long> Ids { get; set; } = new List<long>();
        }

        public class CondicaoObjetoJson
        {
            [JsonProperty("users")]
            public Dictionary<string, long> Condicoes { get; set; } = new Dictionary<string, long>();
        }

        /// <summary>
        /// Id is left out of the JSON when null, so create requests let the device assign it. Type
        /// follows REGRA_BLOQUEIO (0) or REGRA_PERMISSAO (1).
        /// </summary>
        public class RegraAcessoJson
        {
            [JsonProperty(PropertyName = "id", NullValueHandling = NullValueHandling.Ignore)]
            public long? Id { get; set; }
            [JsonProperty("name")]
            public string Nome { get; set; }
            [JsonProperty("priority")]
            public int Prioridade { get; set; }
            [JsonProperty("type")]
            public int Tipo { get; set; }

        }
        public class RegraAcessoHorarioJson
        {
            [JsonProperty("access_rule_id")]
            public long RegraAcessoId { get; set; }
            [JsonProperty("time_zone_id")]
            public long HorarioId { get; set; }

        }

        public class RegraAcessoPessoaJson
        {
            [JsonProperty("access_rule_id")]
            public long RegraAcessoId { get; set; }
            [JsonProperty("user_id")]
            public long PessoaId { get; set; }
        }

        /// <summary>
        /// CriarRelacaoRegrasDeAcessoPortais always links rules to portal 1.
        /// </summary>
        public class PortalRegraAcessoJson
        {
            [JsonProperty("access_rule_id")]
            public long RegraAcessoId { get; set; }
            [JsonProperty("portal_id")]
            public long PortalId { get; set; }
        }

        private class PortalJson
        {
            [JsonProperty("id")]
            public int Id { get; set; }
            [JsonProperty("name")]
            public string Nome { get; set; }
            [JsonProperty("area_to_id")]
            public int AreaParaId { get; set; }
            [JsonProperty("area_from_id")]
            public int AreaDeId { get; set; }
        }

        private class AreaJson
        {
            [JsonProperty("id")]
            public int Id { get; set; }
            [JsonProperty("name")]
            public string Nome { get; set; }
        }

        /// <summary>
        /// CriarGrupos puts every sent person into group 1.
        /// </summary>
        public class GrupoPessoaJson
        {
            [JsonProperty("group_id")]
            public long GrupoId { get; set; }

            [JsonProperty("user_id")]
            public long UsuarioId { get; set; }
        }

        /// <summary>
        /// Face sent to the device: user_id holds the numeric identifier, image is the template
        /// bytes as Base64 and timestamp comes from the part of TemplateCodigo after the dash.
        /// </summary>
        public class DadosFaceJson
        {
            [JsonProperty("user_id")]
            public long Matricula { get; set; }

            [JsonProperty("timestamp")]
            public int Timestamp { get; set; }

            [JsonProperty("image")]
            public string Image { get; set; }
        }

        /// <summary>
        /// Face read from the device. Same data as DadosFaceJson but the user is under the key
        /// "id", and entries with a null image are filtered out by CarregarColaboradoresComFaces.
        /// </summary>
        public class DadosFaceRecebimentoJson
        {
            [JsonProperty("id")]
            public long Matricula { get; set; }

            [JsonProperty("timestamp")]
            public int Timestamp { get; set; }

            [JsonProperty("image")]
            public string Image { get; set; }
        }

        /// <summary>
        /// Fingerprint template record. Json.NET writes and reads the byte array as a Base64
        /// string, and user_id ties the template to the device user.
        /// </summary>
        public class DadosDigitalJson
        {
            [JsonProperty("id")]
            public long DigitalId { get; set; }

            [JsonProperty("finger_position")]
            public int PosicaoDedo { get; set; }

            [JsonProperty("finger_type")]
            public byte Panico { get; set; }

            [JsonProperty("template")]
            public byte[] Template { get; set; }

            [JsonProperty("user_id")]
            public long Matricula { get; set; }
        }

        public class CarregarDigitaisJson
        {
            [JsonProperty("templates")]
            public List<DadosDigitalJson> ListaDigitais { get; set; }
        }

        public class EnviarDigitaisJson
        {
            [JsonProperty("object")]
            public string Objeto { get; set; }
            [JsonProperty("values")]
            public List<DadosDigitalJson> Valores { get; set; } = new List<DadosDigitalJson>();
            [JsonProperty("where")]
            public CondicaoDigitalJson Condicao { get; set; } = new CondicaoDigitalJson();
        }

        public class CondicaoDigitalJson
        {
            [JsonProperty("templates")]
            public Dictionary<string, long> Condicoes { get; set; } = new Dictionary<string, long>();
        }

        /// <summary>
        /// Load body used by RetornarUltimoIdDigitalEquipamento, and ListaUltimoId below is its
        /// reply, of which only the id of each template is read.
        /// </summary>
        public class CarregarListaDigitalIds
        {
            [JsonProperty("object")]
            public string Objeto { get; set; }
            [JsonProperty("fields")]
            public List<DadosDigitalJson> Campo { get; set; } = new List<DadosDigitalJson>();
        }

        public class ListaUltimoId
        {
            [JsonProperty("templates")]
            public List<DadosListaIds> ListaDigitaisId { get; set; }
        }

        public class DadosListaIds
        {
            [JsonProperty("id")]
            public long ListaIds { get; set; }
        }

        /// <summary>
        /// Wraps the push server section so set_configuration receives it under "push_server".
        /// </summary>
        private class PushJson
        {
            [JsonProperty("push_server")]
            public ControliDAcessoConfiguracao.PushServerConfiguracoes Objeto { get; set; }
        }

        /// <summary>
        /// Wraps the general section so set_configuration receives it under "general".
        /// </summary>
        private class GeneralJson
        {
            [JsonProperty("general")]
            public ControliDAcessoConfiguracao.GeneralConfiguracoes Objeto { get; set; }
        }
        #endregion

        #region Constantes

        /// <summary>
        /// Endpoint names. Those ending in "?session=" get the current session token appended by
        /// CriarUrlServidor, while login has none because no session exists yet.
        /// </summary>
        private const string CRIAR_SESSAO = "login.fcgi";
        private const string ENCERRAR_SESSAO = "logout.fcgi?session=";
        private const string ENVIAR_CONFIGURACOES = "set_system_network.fcgi?session=";
        private const string RECEBER_CONFIGURACOES = "system_information.fcgi?session=";
        private const string ENVIAR_CONFIGURACOES_ESPECIFICAS = "set_configuration.fcgi?session=";
        private const string ENVIAR_DATA_HORA = "set_system_time.fcgi?session=";
        /// <summary>
        /// Object type names used as the "object" or "object_name" value of create, load, modify
        /// and destroy requests.
        /// </summary>
        private const string OBJETO_HORARIOS = "time_zones";
        private const string OBJETO_HORARIO_PERIODOS = "time_spans";
        private const string OBJETO_PESSOAS = "users";
        private const string OBJETO_PESSOA_PRIVILEGIO = "user_roles";
        private const string OBJETO_CARTOES = "cards";
        private const string OBJETO_ACESSOS = "access_logs";
        private const string OBJETO_DIGITAIS = "templates";
        private const string OBJETO_REGRA_ACESSO = "access_rules";
        private const string OBJETO_REGRA_ACESSO_HORARIO = "access_rule_time_zones";
        private const string OBJETO_REGRA_ACESSO_PESSOA = "user_access_rules";
        private const string OBJETO_GRUPOS_USUARIOS = "user_groups";
        private const string OBJETO_PORTAIS_REGRAS_ACESSO = "portal_access_rules";
        private const string CRIAR_OBJETO = "create_objects.fcgi?session=";
        private const string CARREGAR_OBJETO = "load_objects.fcgi?session=";
        private const string ALTERAR_OBJETO = "modify_objects.fcgi?session=";
        private const string REMOVER_OBJETO = "destroy_objects.fcgi?session=";
        private const string CRIAR_SENHA_PESSOA = "user_hash_password.fcgi?session=";
        private const string USER_DESTROY_IMAGE = "user_destroy_image.fcgi?session=";
        private const string USER_SET_IMAGE_LIST = "user_set_image_list.fcgi?session=";
        private const string USER_GET_IMAGE_LIST = "user_get_image_list.fcgi?session=";
        /// <summary>
        /// Device schedule id 1 is kept as the free schedule. System schedule ids are shifted by
        /// this value when sent, people without a schedule get it, and loads and deletes use "id
        /// &gt; 1" so it is never removed.
        /// </summary>
        private const int HORARIO_LIVRE_FIXO_ID = 1;
        /// <summary>
        /// Access rule type values: 0 blocks, 1 permits. CriarRegraDeAcesso and
        /// AlterarRegraDeAcesso choose between them from the person's state.
        /// </summary>
        private const int REGRA_BLOQUEIO = 0;
        private const int REGRA_PERMISSAO = 1;
        /// <summary>
        /// Value 10 is used for three things: the size of each face batch sent to the face device,
        /// the finger value stored on received faces, and the interval of progress messages in
        /// DeveEnviarMensagemContador.
        /// </summary>
        private const int ENVIO_FACE_IDFACE = 10;

        #endregion

        #region Campos

        /// <summary>
        /// Last equipment record seen. CriarUrlServidor takes the IP from here, so it must be set
        /// before any request.
        /// </summary>
        private DadosEquipamento m_dadosEquipamento;
        /// <summary>
        /// Configuration parsed from the equipment's configuration string. Most public methods
        /// overwrite it on entry, and the loop does the same on every session start and refresh.
        /// </summary>
        private ControliDAcessoConfiguracao m_configuracoes;
        /// <summary>
        /// Access records accumulated by ReceberRegistros. They stay until
        /// LimparListaRegistrosOffline is called.
        /// </summary>
        private List<DadosRegistroOffline> m_registrosOffline;
        /// <summary>
        /// Session token returned by login and appended to every endpoint URL. Empty means no
        /// session.
        /// </summary>
        private string m_sessaoWebService;
        private Task m_tarefaComunicacao = null;
        private bool m_pararComunicacaoEquipamento = false;
        /// <summary>
        /// Set by Cancelar and read by VerificarCancelamento, which throws at its checkpoints. Only
        /// ContinuarComunicacao clears it.
        /// </summary>
        private bool m_cancelar = false;
        private bool m_estaConectado = false;
        /// <summary>
        /// Pause handshake: callers set m_pausarComunicacao, the loop answers by setting
        /// m_comunicacaoParado, and ContinuarComunicacao clears both.
        /// </summary>
        private bool m_pausarComunicacao = false;
        private bool m_comunicacaoParado = false;

        #endregion

        #region Propriedades

        public event EquipamentoMensagemEventHandler Mensagem;
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;

        /// <summary>
        /// Expect100Continue is a process-wide ServicePointManager setting, so turning it off here
        /// makes every HttpWebRequest in the process post its body without waiting for a 100
        /// Continue reply.
        /// </summary>
        public ControliDAcessoComunicacao()
        {
            System.Net.ServicePointManager.Expect100Continue = false;
            m_configuracoes = new ControliDAcessoConfiguracao();
            m_registrosOffline = new List<DadosRegistroOffline>();
        }

        #endregion

        #region Transmissão de Conexões

        /// <summary>
        /// Stores the equipment and runs MonitorarEquipamento on the thread pool. The loop reads
        /// m_dadosEquipamento, so it must be set before the task starts.
        /// </summary>
        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;
            m_pararComunicacaoEquipamento = false;
            m_tarefaComunicacao = Task.Run(() => MonitorarEquipamento());
        }

        /// <summary>
        /// Raises the stop flag and waits at most five seconds for the loop to leave and log out.
        /// It waits on the task stored by IniciarComunicacao, so that must have run first.
        /// </summary>
        public void PararComunicacao()
        {
            m_pararComunicacaoEquipamento = true;
            m_tarefaComunicacao.Wait(TimeSpan.FromSeconds(5));
        }

        /// <summary>
        /// Blocks, checking every 100 ms, until the loop has seen the pause flag and set
        /// m_comunicacaoParado. It therefore returns only while the loop is running.
        /// </summary>
        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;

            while (!m_comunicacaoParado)
                System.Threading.Thread.Sleep(100);
        }

        /// <summary>
        /// Clears the pause handshake and also the cancel flag, so a cancelled job does not leave
        /// later jobs cancelled.
        /// </summary>
        public void ContinuarComunicacao()
        {
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            m_cancelar = false;
        }

        /// <summary>
        /// Cancellation is cooperative: it only takes effect at the next VerificarCancelamento
        /// call, which throws ComunicacaoException.
        /// </summary>
        public void Cancelar()
        {
            m_cancelar = true;
        }

        #endregion

        #region Configurações

        /// <summary>
        /// ValidarDadosEquipamento restarts the session first when IP, user or password changed.
        /// The new network settings are then posted. If this endpoint gets no HTTP response while a
        /// session exists, EnviarRequisicao reports OK, so a connection dropped after applying the
        /// settings does not raise.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            ValidarDadosEquipamento(dadosEquipamento);

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var url = CriarUrlServidor(m_configuracoes, ENVIAR_CONFIGURACOES);
            var objetoJson = ConverterConfiguracaoParaJson(m_configuracoes);
            var resposta = EnviarRequisicao(url, objetoJson);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Posts the push server section of the configuration to set_configuration. The loop calls
        /// it right after each successful login.
        /// </summary>
        private void LimparModoPush(DadosEquipamento dadosEquipamento)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            ValidarDadosEquipamento(dadosEquipamento);

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var url = CriarUrlServidor(m_configuracoes, ENVIAR_CONFIGURACOES_ESPECIFICAS);
            var objetoJson = ConverterConfiguracoesPushParaJson(m_configuracoes);
            var resposta = EnviarRequisicao(url, objetoJson);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Posts the general section of the configuration to set_configuration, also right after
        /// each login in the loop.
        /// </summary>
        private void DesativarModoOperacaoOnline(DadosEquipamento dadosEquipamento)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            ValidarDadosEquipamento(dadosEquipamento);

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var url = CriarUrlServidor(m_configuracoes, ENVIAR_CONFIGURACOES_ESPECIFICAS);
            var objetoJson = ConverterConfiguracoesGeneralJson(m_configuracoes);
            var resposta = EnviarRequisicao(url, objetoJson);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Reads system information and keeps the port, mask, gateway and serial the device
        /// reports, so values changed on the device itself win over the stored ones. The IP is not
        /// copied. The caller's dadosEquipamento.Configuracao is overwritten with the re-serialized
        /// configuration, so the change is visible to whoever holds that object.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            ValidarDadosEquipamento(dadosEquipamento);

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var url = CriarUrlServidor(m_configuracoes, RECEBER_CONFIGURACOES);
            var objetoJson = ConverterConfiguracaoParaJson(m_configuracoes);
            var resposta = EnviarRequisicao(url, objetoJson);

            ValidarResposta(resposta);

            var equipamentoConfiguracoes = JsonConvert.DeserializeObject<ConfiguracaoEquipamentoJson>(resposta.Conteudo);

            // Atualizar memória com configurações que podem ser alteradas por um usuário
            m_configuracoes.PortaTcp = equipamentoConfiguracoes.ConfiguracoesDeRede.PortaWebServer;
            m_configuracoes.MascaraSubRede = equipamentoConfiguracoes.ConfiguracoesDeRede.Mascara;
            m_configuracoes.Gateway = equipamentoConfiguracoes.ConfiguracoesDeRede.Gateway;

            m_configuracoes.NumeroSerial = equipamentoConfiguracoes.Serial;

            // Atualizar dadosEquipamento com informações de URL e Gateway e número Serial do Equipamento
            dadosEquipamento.Configuracao = controliDACesso.ConverterConfiguracao(m_configuracoes);
        }

        /// <summary>
        /// Asks for system information and turns its time field into a local DateTime. A field that
        /// does not parse as a long gives default(DateTime) instead of an exception.
        /// </summary>
        public DateTime ReceberDataHora(DadosEquipamento dadosEquipamento)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            ValidarDadosEquipamento(dadosEquipamento);

            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var url = CriarUrlServidor(m_configuracoes, RECEBER_CONFIGURACOES);
            var objetoJson = ConverterConfiguracaoParaJson(m_configuracoes);
            var resposta = EnviarRequisicao(url, objetoJson);

            ValidarResposta(resposta);

            var equipamentoConfiguracoes = JsonConvert.DeserializeObject<ConfiguracaoEquipamentoJson>(resposta.Conteudo);
            long unixTime;

            // The seconds are added to the epoch at UTC and then converted, so 86400 gives one day
            // after the epoch in UTC, shifted to the machine's local zone.
            if (long.TryParse(equipamentoConfiguracoes.Tempo, out unixTime))
            {
                DateTimeOffset dateTimeOffset = new DateTimeOffset(1970, 1, 1, 0, 0, 0, TimeSpan.Zero);
                return dateTimeOffset.AddSeconds(unixTime).LocalDateTime;
            }
            else
            {
                return default(DateTime);
            }
        }

        /// <summary>
        /// Works only on the configuration string: it parses it, sets the last read record to
        /// indice and returns the new string, with no device request and no change to
        /// dadosEquipamento.
        /// </summary>
        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int indice)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            var configuracao = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);
            configuracao.UltimoRegistroLido = indice;

            return controliDACesso.ConverterConfiguracao(configuracao);
        }

        public long BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            var configuracao = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);
            return configuracao.UltimoRegistroLido;
        }

        #endregion

        #region DataHora

        /// <summary>
        /// Sends the machine's current local time.
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            EnviarDataHora(dadosEquipamento, DateTime.Now);
        }

        public void EnviarDataHora(DadosEquipamento dadosEquipamento, DateTime dataHora)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);
            // A default DateTime counts as "no time given" and is replaced by the current local
            // time.
            dataHora = dataHora == default(DateTime) ? DateTime.Now : dataHora;

            var dataHoraJson = new DataHoraJson
            {
                Dia = dataHora.Day,
                Mes = dataHora.Month,
                Ano = dataHora.Year,
                Hora = dataHora.Hour,
                Minuto = dataHora.Minute,
                Segundo = dataHora.Second
            };

            var url = CriarUrlServidor(m_configuracoes, ENVIAR_DATA_HORA);
            var resposta = EnviarRequisicao(url, dataHoraJson);

            ValidarResposta(resposta);
        }

        #endregion

        #region Pessoas

        /// <summary>
        /// Sends people and schedules to the device in one of two ways. Maintenance mode updates
        /// schedules and people one by one and returns. Otherwise it applies access levels,
        /// replaces every schedule except the free one, and rebuilds all people and their links
        /// through VerificarPessoasSistemaEquipamento.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvioPessoas)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_dadosEquipamento = dadosEnvioPessoas.dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEnvioPessoas.dadosEquipamento.Configuracao);
            // Device user ids are longs, so people whose identifier does not parse are dropped
            // from the caller's object before anything is sent, e.g. "A12" is removed and "12"
            // kept.
            dadosEnvioPessoas.listaPessoas = dadosEnvioPessoas.listaPessoas.Where(x =>
            {
                long id;
                return long.TryParse(x.NumeroIdentificador, out id);
            }).ToList();
            if (dadosEnvioPessoas.ehManutencaoPessoas)
            {
                EnviarHorariosIndividual(dadosEnvioPessoas.listaHorarios);
                EnviarPessoasIndividual(dadosEnvioPessoas.dadosEquipamento, dadosEnvioPessoas.listaNiveis, dadosEnvioPessoas.listaHorarios, dadosEnvioPessoas.listaPessoas);
                return;
            }
            else
            {
                // Writes each level's state and schedule into the DadosPessoa objects before
                // ConverterEstruturaPessoas reads them, so the converted people carry the level's
                // settings for this device.
                VerificarPessoasNiveisAcesso(dadosEnvioPessoas.listaNiveis, dadosEnvioPessoas.listaPessoas, dadosEnvioPessoas.listaHorarios);
            }
            var pessoas = ConverterEstruturaPessoas(dadosEnvioPessoas.listaPessoas);
            var horariosJson = ConverterEstruturaHorarios(dadosEnvioPessoas.listaHorarios);
            var horariosPeriodosJson = ConverterEstruturaHorariosPeriodos(dadosEnvioPessoas.listaHorarios);

            // Runs even when the list is empty, so an empty schedule list removes every schedule
            // except the free one.
            ApagarHorariosPeriodos(m_configuracoes);

            if (horariosJson.Count > 0)
            {
                EnviarHorarios(horariosJson, m_configuracoes);
                EnviarHorariosPeriodos(horariosPeriodosJson, m_configuracoes);

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} horário(s) enviado(s).", TipoTarefa.EnviarListaPessoas, MensagemComunicacao.TipoMensagem.Sucesso), horariosJson.Count);
            }

            VerificarPessoasSistemaEquipamento(pessoas, m_configuracoes);
        }

        /// <summary>
        /// Fetches logs newer than the stored marker and appends one record per log that has a
        /// person, with time, matricula, NSR and released or denied type. The list is not cleared
        /// here, so records pile up across calls until LimparListaRegistrosOffline.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var listaAcessos = ReceberRegistros(m_configuracoes);

            foreach (var acesso in listaAcessos.Acessos)
            {
                var registroOffline = new DadosRegistroOffline();

                // A user id of 0 means the event has no person, so no record is made.
                if (acesso.PessoaId != 0)
                {
                    registroOffline.DataHora = ConverterUnixTimeParaDateTime(acesso.DataHoraUnix);
                    registroOffline.EquipamentoId = dadosEquipamento.Id;
                    registroOffline.Matricula = Convert.ToString(acesso.PessoaId);
                    registroOffline.Sentido = DadosRegistroOffline.TipoSentido.Registro;
                    registroOffline.Nsr = acesso.RegistroId;

                    if (acesso.Evento == 7)
                    {
                        registroOffline.Tipo = DadosRegistroOffline.TipoAcesso.Liberado;
                    }
                    else
                    {
                        registroOffline.Tipo = DadosRegistroOffline.TipoAcesso.Negado;
                    }
                    // The time zone id is only stamped in REP mode.
                    if (m_dadosEquipamento.ComunicarEmModoRepP)
                        registroOffline.FusoHorarioId = m_configuracoes.FusoHorarioId;

                    m_registrosOffline.Add(registroOffline);
                }
            }

            // The count reported is the whole accumulated list, so it includes records left from
            // earlier calls that were not cleared.
            if (m_registrosOffline.Count > 0)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).",
                    tarefa, MensagemComunicacao.TipoMensagem.Sucesso), m_registrosOffline.Count);
            }
            else
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros a receber.",
                    tarefa, MensagemComunicacao.TipoMensagem.Sucesso), null);
            }

            // The marker becomes the highest id returned, including logs skipped for having no
            // person, and the caller's configuration string is updated with it.
            if (m_registrosOffline.Count > 0)
            {
                m_configuracoes.UltimoRegistroLido = listaAcessos.Acessos.Max(x => x.RegistroId);
                dadosEquipamento.Configuracao = controliDACesso.ConverterConfiguracao(m_configuracoes);
            }
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        /// <summary>
        /// Returns the internal list itself, so a later LimparListaRegistrosOffline also empties
        /// what the caller holds.
        /// </summary>
        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        /// <summary>
        /// Splits the queued items by kind and processes schedules first, then people, then
        /// biometrics, so the schedules that people's rule links point at are sent in the first
        /// step.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            m_dadosEquipamento = dadosEnvio.dadosEquipamento;
            var listaHorariosEnvio = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Horario);
            var listaPessoasEnvio = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa);
            // Biometrics to send are the explicit biometric items plus every non-deleted person
            // item whose Pis has no biometric item of its own, so sending a person also resends
            // their templates unless another item already covers them.
            var listaBiometriasEnvio = dadosEnvio.listaEnvios.Where(
                       itemEnvio => itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria
                        || (itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa
                            && !itemEnvio.Excluido
                            && !dadosEnvio.listaEnvios.Any(x => x.Pessoa?.Pis == itemEnvio.Pessoa.Pis
                            && x.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria)));
            ProcessarHorariosEnvioAutomatico(listaHorariosEnvio, dadosEnvio.listaHorarios);
            ProcessarPessoasEnvioAutomatico(dadosEnvio.dadosEquipamento, dadosEnvio.listaNiveis, dadosEnvio.listaHorarios, listaPessoasEnvio.ToList());
            ProcessarBiometriasEnvioAutomatico(dadosEnvio.dadosEquipamento, listaBiometriasEnvio);
        }

        /// <summary>
        /// Loads schedules and spans, both limited to ids above the free schedule, and maps each
        /// device id back to a system id by subtracting one, e.g. device id 3 becomes system id 2.
        /// </summary>
        public List<DadosHorario> ReceberDadosHorarios()
        {
            var listaDadosHorario = new List<DadosHorario>();
            var listaHorarios = CarregarHorarios();
            var listaPeriodos = CarregarPeriodos();

            foreach (var horario in listaHorarios)
            {
                var dadosHorario = new DadosHorario
                {
                    Id = Convert.ToInt32(horario.Id) - 1,
                    Descricao = horario.Nome,
                    Itens = PreencherItensHorario(listaPeriodos, Convert.ToInt32(horario.Id))
                };

                listaDadosHorario.Add(dadosHorario);
            }

            return listaDadosHorario;
        }

        /// <summary>
        /// Rebuilds each device user's state from seven loads: no rule link or a blocking rule
        /// means Bloqueado, a permitting rule on the free schedule or with no schedule link means
        /// Livre, and any other schedule means PorHorario with that schedule's name.
        /// </summary>
        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            var listaDadosPessoa = new List<DadosPessoa>();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);
            var listaPessoasEquipamentos = CarregarPessoasEquipamento(m_configuracoes);
            var horarios = CarregarHorarios();
            var periodos = CarregarPeriodos();
            var regrasHorario = CarregarRegrasDeAcessoHorario();
            var regrasPessoas = CarregarRegrasDeAcessoPessoas();
            var regrasAcesso = CarregarRegrasDeAcesso();
            var privilegios = CarregarPessoasPrivilegios();

            if (listaPessoasEquipamentos.Count == 0)
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas no equipamento.", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), null);

            foreach (var pessoa in listaPessoasEquipamentos)
            {
                var dadosPessoa = new DadosPessoa { Nome = pessoa.Nome, NumeroIdentificador = pessoa.Codigo.ToString() };
                var regraPessoa = regrasPessoas.FirstOrDefault(p => p.PessoaId == pessoa.Codigo);

                if (regraPessoa == null)
                {
                    dadosPessoa.Estado = DadosPessoa.EstadoPessoa.Bloqueado;
                    listaDadosPessoa.Add(dadosPessoa);
                    continue;
                }

                // First throws InvalidOperationException when the user's rule id is missing from
                // the loaded rules.
                var tipoRegra = regrasAcesso.First(r => r.Id == regraPessoa.RegraAcessoId).Tipo;

                if (tipoRegra == REGRA_BLOQUEIO)
                {
                    dadosPessoa.Estado = DadosPessoa.EstadoPessoa.Bloqueado;
                }

                if (tipoRegra == REGRA_PERMISSAO)
                {
                    var horarioPessoaId = regrasHorario.FirstOrDefault(r => r.RegraAcessoId == regraPessoa.RegraAcessoId)?.HorarioId;

                    if (horarioPessoaId == HORARIO_LIVRE_FIXO_ID || horarioPessoaId == null)
                    {
                        dadosPessoa.Estado = DadosPessoa.EstadoPessoa.Livre;
                    }
                    else
                    {
                        dadosPessoa.Estado = DadosPessoa.EstadoPessoa.PorHorario;
                        dadosPessoa.HorarioDescricao = horarios.First(h => h.Id == horarioPessoaId.Value).Nome;
                    }
                }

                // A role value other than 0 marks the person as master. A person with no role
                // gives a null value, which Convert.ToBoolean turns into false.
                dadosPessoa.Master = Convert.ToBoolean(privilegios.FirstOrDefault(x => x.Codigo == pessoa.Codigo)?.Privilegio);

                listaDadosPessoa.Add(dadosPessoa);
            }

            return listaDadosPessoa;
        }

        /// <summary>
        /// Deletes the given users in three phases: look up each user's rule id, delete those rules
        /// in batches of 100, then delete the users in batches of 100. A cancellation checkpoint
        /// comes before every request.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_dadosEquipamento = dadosEquipamento;

            // An empty list returns at once, with no request and no message.
            if (listaIdentificadores.Count == 0)
                return;

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Carregando regras de acesso...", tarefa, MensagemComunicacao.TipoMensagem.Aguarde), listaIdentificadores.Count);

            var regrasPessoasCodigo = new List<long>();

            foreach (var identificador in listaIdentificadores)
            {
                VerificarCancelamento();

                // A user with no rule link yields 0, and that 0 is still added to the rule ids to
                // delete.
                var regraId = CarregarRegraDeAcessoPessoa(Convert.ToInt64(identificador), m_configuracoes);
                regrasPessoasCodigo.Add(Convert.ToInt64(regraId));
            }

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Apagando regras de acesso...", tarefa, MensagemComunicacao.TipoMensagem.Aguarde), listaIdentificadores.Count);

            foreach (var listaRegras in ModuloGeral.DividirLista(regrasPessoasCodigo, 100))
            {
                VerificarCancelamento();

                ApagarRegrasDeAcesso(m_configuracoes, listaRegras);
            }

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Apagando {0} pessoa(s)...", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), listaIdentificadores.Count);

            foreach (var listaPessoas in ModuloGeral.DividirLista(listaIdentificadores, 100))
            {
                VerificarCancelamento();

                ApagarPessoas(listaPessoas.Select(p => (Convert.ToInt64(p))), m_configuracoes);
            }

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) apagada(s).", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), listaIdentificadores.Count);
        }

        /// <summary>
        /// Keeps only people with numeric identifiers, removes their old templates when they bring
        /// templates of the listed kinds or are marked deleted, then sends the templates that match
        /// this device type.
        /// </summary>
        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);

            pessoas = pessoas.Where(x =>
            {
                long id;
                return long.TryParse(x.NumeroIdentificador, out id);
            }).ToList();

            if (pessoas.Count == 0)
                return;

            // Removing existing templates first means a resend replaces the person's templates on
            // the device rather than adding to them.
            var listaExcluirBiometria = pessoas.Where(x => x.Biometrias.Any(y => y.Tipo == TipoBiometria.Futronic || y.Tipo == TipoBiometria.Innovatrics) || x.Excluido).Select(x => x.NumeroIdentificador).ToList();

            if (listaExcluirBiometria.Any())
                ApagarDigitais(dadosEquipamento, listaExcluirBiometria, tarefa);

            List<TipoBiometria> tiposBiometrias = new List<TipoBiometria>();

            // The face device only takes facial templates, and other devices take the two Futronic
            // kinds.
            if (dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ControlIdIdFace)
            {
                tiposBiometrias.Add(TipoBiometria.ControlIDFacial);
            }
            else
            {
                tiposBiometrias.Add(TipoBiometria.Futronic);
                tiposBiometrias.Add(TipoBiometria.FutronicSensorE);
            }

            // Copies each person so that filtering Biometrias does not change the caller's
            // objects.
            pessoas = pessoas.Select(x => new DadosPessoa()
            {
                NumeroIdentificador = x.NumeroIdentificador,
                Estado = x.Estado,
                Nome = x.Nome,
                Pis = x.Pis,
                Biometrias = x.Biometrias.Where(y => tiposBiometrias.Contains(y.Tipo)).ToList()
            }).ToList();

            int quantidadeBiometrias = pessoas.Sum(x => x.Biometrias.Count);

            if (quantidadeBiometrias == 0)
                return;

            // Manual tasks get a message before sending, and the automatic task gets one after
            // sending, with the count of templates.
            if (tarefa != TipoTarefa.EnvioAutomaticoBiometrias)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} digitais...",
                    tarefa, MensagemComunicacao.TipoMensagem.Sucesso), quantidadeBiometrias);
            }

            EnviarDigitaisEquipamento(pessoas, tarefa, quantidadeBiometrias);

            if (tarefa == TipoTarefa.EnvioAutomaticoBiometrias)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} biometria(s) enviada(s).", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), quantidadeBiometrias);
            }
        }

        /// <summary>
        /// Asks the device which of the given people really have faces or templates and deletes
        /// only for those, so people without any produce no request. Identifiers must be numeric,
        /// since long.Parse throws otherwise.
        /// </summary>
        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);
            var linhasDigitais = new List<long>();
            var listaCodigoPessoa = listaIdentificadores.Select(x => long.Parse(x)).ToList();

            if (dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ControlIdIdFace)
            {
                linhasDigitais = CarregarColaboradoresComFaces(listaCodigoPessoa).Select(x => x.Matricula).ToList();
            }
            else
            {
                // Grouping by Matricula reduces one row per template to one id per person.
                linhasDigitais = CarregarColaboradoresComDigitais(listaCodigoPessoa).GroupBy(x => x.Matricula).Select(c => c.Key).ToList();
            }
            
            if (linhasDigitais.Count == 0)
                return;

            if (tarefa != TipoTarefa.EnvioAutomaticoBiometrias)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Apagando digitais de {0} pessoa(s)...",
                    tarefa, MensagemComunicacao.TipoMensagem.Sucesso), linhasDigitais.Count);
            }

            ApagarDigitaisEquipamento(linhasDigitais);

            if (tarefa == TipoTarefa.EnvioAutomaticoBiometrias)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Biometrias de {0} pessoa(s) apagada(s).", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), linhasDigitais.Count);
            }
        }

        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            if (dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ControlIdIdFace)
            {
                return TipoBiometria.ControlIDFacial;
            } 
            else
            {
                return TipoBiometria.Futronic;
            }
            
        }

        /// <summary>
        /// Loads faces or templates in groups of 100 people and turns each into a
        /// DadosPessoaBiometria linked to the matching person's Id. The ref list is only read. A
        /// device id missing from listaPessoas makes First throw.
        /// </summary>
        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento,
            ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            var listaDigitais = new List<DadosPessoaBiometria>();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var listaCodigoPessoa = listaPessoas.Select(p => Convert.ToInt64(p.NumeroIdentificador)).ToList();

            if (dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ControlIdIdFace)
            {
                var listaFaces = new List<DadosFaceRecebimentoJson>();

                foreach (var listaPessoasGrupo in ModuloGeral.DividirLista(listaCodigoPessoa, 100))
                {
                    listaFaces.AddRange(CarregarColaboradoresComFaces(listaPessoasGrupo));
                }

                if (listaFaces.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há digitais a receber.", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), null);

                    return listaDigitais;
                }

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Recebendo digitais de {0} pessoas...", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), listaFaces.Count);

                foreach (var digital in listaFaces)
                {
                    var dadosDigital = new DadosPessoaBiometria()
                    {
                        Tipo = TipoBiometria.ControlIDFacial,
                        Template = Convert.FromBase64String(digital.Image),
                        PessoaId = listaPessoas.First(p => p.NumeroIdentificador == digital.Matricula.ToString()).Id,
                        TemplateCodigo = $"{digital.Matricula} - 0",
                        Dedo = (TipoDedo)ENVIO_FACE_IDFACE
                    };
                    listaDigitais.Add(dadosDigital);
                }
            } 
            else
            {
                var listaDigitaisPessoa = new List<DadosDigitalJson>();

                foreach (var listaPessoasGrupo in ModuloGeral.DividirLista(listaCodigoPessoa, 100))
                {
                    listaDigitaisPessoa.AddRange(CarregarColaboradoresComDigitais(listaPessoasGrupo));
                }
                
                // One group per device user, keeping that user's templates in load order so the
                // index i below numbers them.
                var listaDigitais2 =  listaDigitaisPessoa.GroupBy(x => x.Matricula)
                    .Select(c => new { pessoaId = c.Key, digitais = c.ToList() }).ToList();

                if (listaDigitais2.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há digitais a receber.", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), null);

                    return listaDigitais;
                }

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Recebendo digitais de {0} pessoas...", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), listaDigitais2.Count);

                foreach (var pessoa in listaDigitais2)
                {
                    for (int i = 0; i <= pessoa.digitais.Count - 1; i++)
                    {
                        var dadosDigital = new DadosPessoaBiometria()
                        {
                            Tipo = TipoBiometria.Futronic,
                            Template = pessoa.digitais[i].Template,
                            PessoaId = listaPessoas.First(p => p.NumeroIdentificador == pessoa.pessoaId.ToString()).Id,
                            TemplateCodigo = pessoa.digitais[i].DigitalId.ToString() + "-" + i.ToString()
                        };
                        listaDigitais.Add(dadosDigital);
                    }
                }
            } 
            
            return listaDigitais;
        }

        /// <summary>
        /// A stored value of 0 means none was set, so the Brasília default id from ModuloGeral is
        /// returned instead.
        /// </summary>
        public int BuscarFusoHorarioId(string configuracao)
        {
            // Fuso horário padrão para os equipamentos ControliD
            var controliDConfig = new ControliDAcessoConfiguracao();
            int fusoId = controliDConfig.ConverterConfiguracao(configuracao).FusoHorarioId;

            return fusoId != 0 ? fusoId : ModuloGeral.ID_FUSO_HORARIO_BRASILIA;
        }

        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            return controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao).NumeroSerial;
        }

        #endregion

        #region Métodos Privados

        private SessaoJson CriarSessao(ControliDAcessoConfiguracao controliDAcessoConfiguracao)
        {
            var sessao = new SessaoJson
            {
                Usuario = controliDAcessoConfiguracao.Usuario,
                Senha = controliDAcessoConfiguracao.Senha
            };

            return sessao;
        }

        /// <summary>
        /// Logs in with the configured user and password and keeps the returned "session" value,
        /// which CriarUrlServidor appends to every later URL. A rejected login throws through
        /// ValidarResposta before m_estaConectado is set.
        /// </summary>
        private void InicializarSessao(DadosEquipamento dadosEquipamento)
        {
            var controliDAcessoConfiguracao = new ControliDAcessoConfiguracao();
            m_configuracoes = controliDAcessoConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var sessao = CriarSessao(m_configuracoes);
            var url = CriarUrlServidor(m_configuracoes, CRIAR_SESSAO);
            var resposta = EnviarRequisicao(url, sessao);

            ValidarResposta(resposta);

            var objetoRetorno = (JObject)JsonConvert.DeserializeObject(resposta.Conteudo);
            m_sessaoWebService = objetoRetorno.GetValue("session").ToString();
            m_estaConectado = true;
        }

        /// <summary>
        /// Posts logout without checking the reply, so a device that does not answer does not stop
        /// the local state from being cleared.
        /// </summary>
        private void FinalizarSessao(DadosEquipamento dadosEquipamento)
        {
            var controliDAcessoConfiguracao = new ControliDAcessoConfiguracao();
            m_configuracoes = controliDAcessoConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var url = CriarUrlServidor(m_configuracoes, ENCERRAR_SESSAO);
            var objetoJson = ConverterConfiguracaoParaJson(m_configuracoes);

            EnviarRequisicao(url, objetoJson);

            m_estaConectado = false;
            m_sessaoWebService = string.Empty;
        }

        /// <summary>
        /// Only 200 passes. BadGateway is also the status EnviarRequisicao reports when no HTTP
        /// response arrived, which is why it maps to the cannot-connect message.
        /// </summary>
        private void ValidarResposta(RespostaRequisicao resposta)
        {
            switch (resposta.CodigoHttp)
            {
                case HttpStatusCode.OK:
                    break;
                case HttpStatusCode.Unauthorized:
                    throw new ComunicacaoException("Usuário ou Senha incorretos.");
                case HttpStatusCode.BadGateway:
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento.");
                default:
                    throw new ComunicacaoException("Houve um erro na comunicação.");
            }
        }

        private void VerificarCancelamento()
        {
            if (m_cancelar)
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
        }

        /// <summary>
        /// Empty fields and condition load every user on the device.
        /// </summary>
        private List<PessoaJson> CarregarPessoasEquipamento(ControliDAcessoConfiguracao configuracao)
        {
            var objeto = new CarregarObjetoJson<PessoaJson>
            {
                Objeto = OBJETO_PESSOAS
            };

            var url = CriarUrlServidor(configuracao, CARREGAR_OBJETO);
            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<CarregarPessoasJson>(resposta.Conteudo).Pessoas;
        }

        /// <summary>
        /// Asks only for logs whose id is above the stored marker, e.g. marker 120 fetches ids 121
        /// and up.
        /// </summary>
        private AcessosJson ReceberRegistros(ControliDAcessoConfiguracao configuracao)
        {
            var condicao = new Dictionary<string, long>
            {
                { ">", configuracao.UltimoRegistroLido }
            };

            var url = CriarUrlServidor(configuracao, CARREGAR_OBJETO);
            var conteudo = new
            {
                object_name = OBJETO_ACESSOS,
                where = new
                {
                    access_logs = new
                    {
                        id = condicao
                    }
                }
            };

            var resposta = EnviarRequisicao(url, conteudo);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<AcessosJson>(resposta.Conteudo);
        }

        /// <summary>
        /// Sends one create request per person, because CarregarDadosPessoaJson may first need a
        /// hash request for that person's password.
        /// </summary>
        private void IncluirPessoas(List<Pessoa> pessoas, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, CRIAR_OBJETO);

            foreach (var pessoa in pessoas)
            {
                var objeto = new CriarObjetoJson<PessoaJson>
                {
                    Objeto = OBJETO_PESSOAS
                };

                objeto.Valores.Add(CarregarDadosPessoaJson(pessoa, configuracao));
                var resposta = EnviarRequisicao(url, objeto);
                ValidarResposta(resposta);
            }
        }

        /// <summary>
        /// One modify request per person, matched on device id equal to Codigo.
        /// </summary>
        private void AlterarPessoas(List<Pessoa> pessoas, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, ALTERAR_OBJETO);

            foreach (var pessoa in pessoas)
            {
                var objeto = new AlterarPessoaJson<PessoaJson>();
                var condicao = new Dictionary<string, long> { { "=", pessoa.Codigo } };

                objeto.Objeto = OBJETO_PESSOAS;
                objeto.Campos = CarregarDadosPessoaJson(pessoa, configuracao);
                objeto.Condicao.Condicoes.Add("id", condicao);

                var resposta = EnviarRequisicao(url, objeto);

                ValidarResposta(resposta);
            }
        }

        /// <summary>
        /// Compares system and device users by Codigo to split them into new, existing and removed,
        /// wipes every link object on the device, deletes the removed users, creates or updates the
        /// rest, and rebuilds all links for the new and existing ones.
        /// </summary>
        private void VerificarPessoasSistemaEquipamento(List<Pessoa> pessoas, ControliDAcessoConfiguracao configuracao)
        {
            var listaPessoasEquipamentos = CarregarPessoasEquipamento(configuracao);

            VerificarCancelamento();

            var pessoasNovas = pessoas.FindAll(itemSistema => !listaPessoasEquipamentos.Any(itemEquipamento => itemSistema.Codigo == itemEquipamento.Codigo));
            var pessoasEditar = pessoas.FindAll(itemSistema => listaPessoasEquipamentos.Any(itemEquipamento => itemSistema.Codigo == itemEquipamento.Codigo));
            var pessoasExcluir = listaPessoasEquipamentos.FindAll(itemEquipamento => !pessoas.Any(itemSistema => itemSistema.Codigo == itemEquipamento.Codigo));

            // Groups, cards, roles, rule-schedule links and portal links go before the rules
            // themselves, since those links reference rules.
            ApagarPessoasGrupos(configuracao);
            ApagarPessoasCartoes(configuracao);
            ApagarTodosPrivilegios(configuracao);
            ApagarRegrasDeAcessoHorario(configuracao);
            ApagarRegrasDeAcessoPortais(configuracao);
            ApagarRegrasDeAcesso(configuracao);

            VerificarCancelamento();

            if (pessoasExcluir.Count > 0)
            {
                var listaIdsExcluir = pessoasExcluir.Select(x => x.Codigo);
                ApagarPessoas(listaIdsExcluir, configuracao);

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) apagada(s).", TipoTarefa.EnviarListaPessoas, MensagemComunicacao.TipoMensagem.Sucesso), pessoasExcluir.Count);
            }

            // New people come first, then existing ones. CriarTodasRelacoes pairs rule ids with
            // this list by position, so the same list must be used for every link.
            var pessoasEnviar = pessoasNovas.Concat(pessoasEditar).ToList();

            IncluirPessoas(pessoasNovas, configuracao);
            AlterarPessoas(pessoasEditar, configuracao);

            CriarTodasRelacoes(pessoasEnviar, configuracao);

            if (pessoasEnviar.Count > 0)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) enviada(s).", TipoTarefa.EnviarListaPessoas, MensagemComunicacao.TipoMensagem.Sucesso), pessoasEnviar.Count);
            }
            else
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas para enviar.", TipoTarefa.EnviarListaPessoas, MensagemComunicacao.TipoMensagem.Sucesso), null);
            }
        }

        /// <summary>
        /// horarioId 0 means every schedule but the free one ("&gt; 1"), and any other value
        /// targets one schedule. Spans are deleted before the time zones they reference, e.g.
        /// horarioId 4 removes spans with time_zone_id 4 and then zone 4.
        /// </summary>
        private void ApagarHorariosPeriodos(ControliDAcessoConfiguracao configuracao, long horarioId = 0)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var condicao = new Dictionary<string, long>();

            if (horarioId > 0)
            {
                condicao.Add("=", horarioId);

            }
            else
            {
                condicao.Add(">", 1);
            }

            var objetoPeriodos = new
            {
                object_name = OBJETO_HORARIO_PERIODOS,
                where = new
                {
                    time_spans = new
                    {
                        time_zone_id = condicao
                    }
                }
            };

            var respostaPeriodos = EnviarRequisicao(url, objetoPeriodos);

            ValidarResposta(respostaPeriodos);

            var objetoHorarios = new
            {
                object_name = OBJETO_HORARIOS,
                where = new
                {
                    time_zones = new
                    {
                        id = condicao
                    }
                }
            };

            var respostaHorarios = EnviarRequisicao(url, objetoHorarios);

            ValidarResposta(respostaHorarios);
        }

        /// <summary>
        /// Creates the time zones, then one permitting rule per zone, then links each returned rule
        /// id to its zone. The same create URL serves all three requests.
        /// </summary>
        private void EnviarHorarios(List<HorarioJson> horarios, ControliDAcessoConfiguracao configuracao)
        {
            var objetoHorario = new CriarObjetoJson<HorarioJson>
            {
                Objeto = OBJETO_HORARIOS
            };

            foreach (var horario in horarios)
            {
                objetoHorario.Valores.Add(new HorarioJson { Id = horario.Id, Nome = horario.Nome });
            }

            var url = CriarUrlServidor(configuracao, CRIAR_OBJETO);
            var resposta = EnviarRequisicao(url, objetoHorario);

            ValidarResposta(resposta);

            var objetoRegra = new CriarObjetoJson<RegraAcessoJson>
            {
                Objeto = OBJETO_REGRA_ACESSO
            };

            foreach (var horario in horarios)
            {
                // Each schedule gets its own rule named after its device id, e.g. "Regra acesso
                // horário 4".
                var regraAcesso = new RegraAcessoJson
                {
                    Nome = $"Regra acesso horário {horario.Id}",
                    Prioridade = 1,
                    Tipo = 1 //Regra de acesso liberada
                };

                objetoRegra.Valores.Add(regraAcesso);
            }

            var respostaEnvio = EnviarRequisicao(url, objetoRegra);
            ValidarResposta(respostaEnvio);

            var listaRegrasCodigo = JsonConvert.DeserializeObject<RetornoCriacaoObjetoJson>(respostaEnvio.Conteudo).Ids;

            var objetoRegraHorario = new CriarObjetoJson<RegraAcessoHorarioJson>
            {
                Objeto = OBJETO_REGRA_ACESSO_HORARIO
            };

            // Relies on the device returning rule ids in the order the rules were sent, so id i
            // belongs to schedule i.
            for (int i = 0; i <= listaRegrasCodigo.Count - 1; i++)
            {
                var regraAcessoHorario = new RegraAcessoHorarioJson
                {
                    HorarioId = horarios[i].Id,
                    RegraAcessoId = listaRegrasCodigo[i]
                };
                objetoRegraHorario.Valores.Add(regraAcessoHorario);
            }

            ValidarResposta(EnviarRequisicao(url, objetoRegraHorario));
        }

        private void EnviarHorariosPeriodos(List<HorarioPeriodoJson> horariosPeriodos, ControliDAcessoConfiguracao controliDAcessoConfiguracao)
        {
            var objetoPeriodos = new CriarObjetoJson<HorarioPeriodoJson>
            {
                Objeto = OBJETO_HORARIO_PERIODOS
            };

            foreach (var periodo in horariosPeriodos)
            {
                objetoPeriodos.Valores.Add(periodo);
            }

            var url = CriarUrlServidor(controliDAcessoConfiguracao, CRIAR_OBJETO);
            var respostaEnvio = EnviarRequisicao(url, objetoPeriodos);

            ValidarResposta(respostaEnvio);
        }

        /// <summary>
        /// Deletes the listed user ids in a single request.
        /// </summary>
        private void ApagarPessoas(IEnumerable<long> pessoasCodigo, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_PESSOAS,
                where = new
                {
                    users = new
                    {
                        id = pessoasCodigo.ToArray()
                    }
                }
            };
            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// No where clause, so every card on the device is removed. The delete-all methods below
        /// work the same way for their object type.
        /// </summary>
        private void ApagarPessoasCartoes(ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_CARTOES
            };
            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        private void ApagarRegrasDeAcessoHorario(ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO_HORARIO
            };
            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        private void ApagarPessoasGrupos(ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_GRUPOS_USUARIOS
            };
            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        private void ApagarPessoasHorarios(ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO_HORARIO
            };
            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        private void ApagarRegrasDeAcesso(ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO
            };
            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// The ids here are access rule ids: the public ApagarPessoas passes the values found by
        /// CarregarRegraDeAcessoPessoa, despite the parameter name.
        /// </summary>
        private void ApagarRegrasDeAcesso(ControliDAcessoConfiguracao configuracao, IEnumerable<long> pessoasCodigo)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO,
                where = new
                {
                    access_rules = new
                    {
                        id = pessoasCodigo
                    }
                }
            };
            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        private void ApagarRegrasDeAcessoPortais(ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_PORTAIS_REGRAS_ACESSO
            };
            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        private void ApagarTodosPrivilegios(ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_PESSOA_PRIVILEGIO
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Removes only the roles of the listed users, unlike ApagarTodosPrivilegios.
        /// </summary>
        private void ApagarPessoasPrivilegios(IEnumerable<long> pessoasCodigo, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_PESSOA_PRIVILEGIO,
                where = new
                {
                    user_roles = new
                    {
                        user_id = pessoasCodigo.ToArray()
                    }
                }
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Creates one rule per person in a single request and returns the new ids in the order the
        /// people were given.
        /// </summary>
        private List<long> CriarRegrasDeAcesso(List<Pessoa> pessoas, ControliDAcessoConfiguracao configuracao)
        {
            var objeto = new CriarObjetoJson<RegraAcessoJson>();
            var url = CriarUrlServidor(configuracao, CRIAR_OBJETO);
            objeto.Objeto = OBJETO_REGRA_ACESSO;

            foreach (var pessoa in pessoas)
            {
                objeto.Valores.Add(CriarRegraDeAcesso(pessoa));
            }

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
            var listaRegrasCodigo = JsonConvert.DeserializeObject<RetornoCriacaoObjetoJson>(resposta.Conteudo);

            return listaRegrasCodigo.Ids;
        }

        /// <summary>
        /// A blocked person gets a blocking rule and everyone else a permitting one, named after
        /// the code, e.g. "Regra acesso pessoa 42".
        /// </summary>
        private RegraAcessoJson CriarRegraDeAcesso(Pessoa pessoa)
        {
            return new RegraAcessoJson
            {
                Nome = $"Regra acesso pessoa {pessoa.Codigo}",
                Prioridade = 1,
                Tipo = pessoa.Estado == DadosPessoa.EstadoPessoa.Bloqueado ? REGRA_BLOQUEIO : REGRA_PERMISSAO
            };
        }

        /// <summary>
        /// Links rule i to person i's schedule, which is HORARIO_LIVRE_FIXO_ID for people without a
        /// schedule.
        /// </summary>
        private void CriarRelacaoRegrasDeAcessoHorarios(List<Pessoa> pessoas, List<long> listaRegraAcesso, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, CRIAR_OBJETO);
            var objeto = new CriarObjetoJson<RegraAcessoHorarioJson>
            {
                Objeto = OBJETO_REGRA_ACESSO_HORARIO
            };

            for (int i = 0; i <= listaRegraAcesso.Count - 1; i++)
            {
                var regraAcessoHorario = new RegraAcessoHorarioJson
                {
                    HorarioId = pessoas[i].HorarioId,
                    RegraAcessoId = listaRegraAcesso[i]
                };
                objeto.Valores.Add(regraAcessoHorario);
            }

            var resposta = EnviarRequisicao(url, objeto);
            ValidarResposta(resposta);
        }

        /// <summary>
        /// Links rule i to person i. The index pairing only holds when the ids come from
        /// CriarRegrasDeAcesso on the same list.
        /// </summary>
        private void CriarRelacaoRegrasDeAcessoPessoas(List<Pessoa> pessoas,
            List<long> listaRegraAcessoId, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, CRIAR_OBJETO);
            var objeto = new CriarObjetoJson<RegraAcessoPessoaJson>
            {
                Objeto = OBJETO_REGRA_ACESSO_PESSOA
            };

            for (int i = 0; i <= listaRegraAcessoId.Count - 1; i++)
            {
                var regraAcessoPessoa = new RegraAcessoPessoaJson
                {
                    PessoaId = pessoas[i].Codigo,
                    RegraAcessoId = listaRegraAcessoId[i]
                };

                objeto.Valores.Add(regraAcessoPessoa);
            }

            var resposta = EnviarRequisicao(url, objeto);
            ValidarResposta(resposta);
        }

        /// <summary>
        /// Role value 1 marks a device administrator. An empty selection makes no request.
        /// </summary>
        private void SetarUsuariosComoAdministrador(IEnumerable<long> codigos, ControliDAcessoConfiguracao configuracao)
        {
            //Setar um usuario como Admin Equipamento

            if (codigos.Count() == 0)
                return;

            var url = CriarUrlServidor(configuracao, CRIAR_OBJETO);
            var objeto = new CriarObjetoJson<PessoaPrivilegio>
            {
                Objeto = OBJETO_PESSOA_PRIVILEGIO
            };

            foreach (var codigo in codigos)
                objeto.Valores.Add(new PessoaPrivilegio { Codigo = codigo, Privilegio = 1 });

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Returns the rule id of the user's first rule link, or 0 when the user has none. The
        /// condition compares user_id directly, without an operator dictionary.
        /// </summary>
        private long CarregarRegraDeAcessoPessoa(long codigoPessoa, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, CARREGAR_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO_PESSOA,
                where = new
                {
                    user_access_rules = new
                    {
                        user_id = codigoPessoa
                    }
                }
            };

            var regraAcessoId = 0L;

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            var deserializado = JObject.Parse(resposta.Conteudo);

            if (deserializado[OBJETO_REGRA_ACESSO_PESSOA].Count() > 0)
            {
                regraAcessoId = deserializado[OBJETO_REGRA_ACESSO_PESSOA][0]["access_rule_id"].Value<long>();
            }

            return regraAcessoId;
        }

        private List<RegraAcessoPessoaJson> CarregarRegrasDeAcessoPessoas()
        {
            var url = CriarUrlServidor(m_configuracoes, CARREGAR_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO_PESSOA
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<CarregarRegrasAcessosJson>(resposta.Conteudo).Regras;
        }

        private void ApagarRegrasDeAcessoPessoas(IEnumerable<long> pessoasCodigo, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(m_configuracoes, REMOVER_OBJETO);
            var condicao = new Dictionary<string, List<long>>();
            condicao.Add("IN", pessoasCodigo.ToList());
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO_PESSOA,
                where = new
                {
                    user_access_rules = new
                    {
                        user_id = condicao
                    }
                }
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        private List<RegraAcessoJson> CarregarRegrasDeAcesso()
        {
            var url = CriarUrlServidor(m_configuracoes, CARREGAR_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<CarregarRegrasAcessoJson>(resposta.Conteudo).Regras;
        }

        /// <summary>
        /// Updates only the rule's type, to block or permit according to the person's current
        /// state.
        /// </summary>
        private void AlterarRegraDeAcesso(Pessoa pessoa, long regraDeAcessoId, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, ALTERAR_OBJETO);
            int tipoRegraDeAcesso = pessoa.Estado == DadosPessoa.EstadoPessoa.Bloqueado ? REGRA_BLOQUEIO : REGRA_PERMISSAO;
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO,
                values = new
                {
                    type = tipoRegraDeAcesso
                },
                where = new
                {
                    access_rules = new
                    {
                        id = regraDeAcessoId
                    }
                }
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Moves the schedule link of the given rule to the person's current device schedule.
        /// </summary>
        private void AlterarRegraDeAcessoHorarioPessoa(Pessoa pessoa, long regraDeAcessoId, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, ALTERAR_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO_HORARIO,
                values = new
                {
                    time_zone_id = pessoa.HorarioId
                },
                where = new
                {
                    access_rule_time_zones = new
                    {
                        access_rule_id = regraDeAcessoId
                    }
                }
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        private void CriarRelacaoRegrasDeAcessoPortais(List<long> listaRegraAcesso, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, CRIAR_OBJETO);
            var objeto = new CriarObjetoJson<PortalRegraAcessoJson> { Objeto = OBJETO_PORTAIS_REGRAS_ACESSO };

            for (int i = 0; i <= listaRegraAcesso.Count - 1; i++)
            {
                var regraAcessoPortal = new PortalRegraAcessoJson
                {
                    PortalId = 1,
                    RegraAcessoId = listaRegraAcesso[i]
                };

                objeto.Valores.Add(regraAcessoPortal);
            }

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        private void CriarGrupos(List<Pessoa> pessoas, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, CRIAR_OBJETO);
            var objeto = new CriarObjetoJson<GrupoPessoaJson>
            {
                Objeto = OBJETO_GRUPOS_USUARIOS
            };

            foreach (var pessoa in pessoas)
            {
                objeto.Valores.Add(new GrupoPessoaJson
                {
                    GrupoId = 1,
                    UsuarioId = pessoa.Codigo
                });
            }

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Gives each person one card whose id and number both equal their code.
        /// </summary>
        private void EnviarCartoesProximidade(List<Pessoa> pessoas, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, CRIAR_OBJETO);
            var objeto = new CartoesJson
            {
                Objeto = OBJETO_CARTOES
            };

            for (int i = 0; i <= pessoas.Count - 1; i++)
            {
                var cartao = new CartaoJson
                {
                    Id = pessoas[i].Codigo,
                    Numero = pessoas[i].Codigo,
                    PessoaId = pessoas[i].Codigo
                };

                objeto.Cartoes.Add(cartao);
            }

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Rules are created first because the schedule, user and portal links need their returned
        /// ids. Cards, groups and admin roles use person codes only.
        /// </summary>
        private void CriarTodasRelacoes(List<Pessoa> pessoas, ControliDAcessoConfiguracao configuracao)
        {
            var listaRegraAcessoId = CriarRegrasDeAcesso(pessoas, configuracao);

            CriarRelacaoRegrasDeAcessoHorarios(pessoas, listaRegraAcessoId, configuracao);
            CriarRelacaoRegrasDeAcessoPessoas(pessoas, listaRegraAcessoId, configuracao);
            EnviarCartoesProximidade(pessoas, configuracao);
            CriarRelacaoRegrasDeAcessoPortais(listaRegraAcessoId, configuracao);
            CriarGrupos(pessoas, configuracao);

            SetarUsuariosComoAdministrador(pessoas.Where(x => x.Master).Select(x => x.Codigo), configuracao);
        }

        /// <summary>
        /// The epoch is built with Local kind, and ToLocalTime leaves a Local value unchanged, so
        /// the seconds are added to local midnight with no zone shift, e.g. 3600 gives 01:00 local
        /// on the epoch day.
        /// </summary>
        private DateTime ConverterUnixTimeParaDateTime(Int64 unixTime)
        {
            DateTime retorno = new DateTime(1970, 1, 1, 0, 0, 0, 0, DateTimeKind.Local);
            return retorno.AddSeconds(unixTime).ToLocalTime();
        }

        private string CriarUrlServidor(ControliDAcessoConfiguracao configuracao, string operacao)
        {
            StringBuilder urlServidor = new StringBuilder();
            urlServidor.Append("http://");
            urlServidor.Append(m_dadosEquipamento.Ip);
            urlServidor.Append(":");
            urlServidor.Append(configuracao.PortaTcp);
            urlServidor.Append("/");
            urlServidor.Append(operacao);

            if (!string.IsNullOrWhiteSpace(m_sessaoWebService))
                urlServidor.Append(m_sessaoWebService);

            return urlServidor.ToString();
        }

        /// <summary>
        /// Shifts each system id by the free schedule id, e.g. system schedule 3 becomes device
        /// time zone 4.
        /// </summary>
        private List<HorarioJson> ConverterEstruturaHorarios(List<DadosHorario> listaHorarios)
        {
            var horarios = new List<HorarioJson>();

            foreach (var horario in listaHorarios)
            {
                var horarioEquipamento = new HorarioJson
                {
                    Id = Convert.ToInt64(horario.Id) + HORARIO_LIVRE_FIXO_ID,
                    Nome = Convert.ToString(horario.Descricao)
                };

                horarios.Add(horarioEquipamento);
            }

            return horarios;
        }

        /// <summary>
        /// Every item of every schedule becomes one span on the same shifted id, with the day
        /// booleans turned into 0 or 1.
        /// </summary>
        private List<HorarioPeriodoJson> ConverterEstruturaHorariosPeriodos(List<DadosHorario> listaHorarios)
        {
            var periodos = new List<HorarioPeriodoJson>();

            foreach (var horario in listaHorarios)
            {
                foreach (var item in horario.Itens)
                {
                    var periodo = new HorarioPeriodoJson
                    {
                        HorarioId = horario.Id + HORARIO_LIVRE_FIXO_ID,
                        HoraInicio = ModuloGeral.Segundos(item.HoraInicio),
                        HoraFim = ModuloGeral.Segundos(item.HoraFim),
                        Segunda = Convert.ToInt32(item.Seg),
                        Terca = Convert.ToInt32(item.Ter),
                        Quarta = Convert.ToInt32(item.Qua),
                        Quinta = Convert.ToInt32(item.Qui),
                        Sexta = Convert.ToInt32(item.Sex),
                        Sabado = Convert.ToInt32(item.Sab),
                        Domingo = Convert.ToInt32(item.Dom),
                    };
                    periodos.Add(periodo);
                }
            }

            return periodos;
        }

        /// <summary>
        /// Turns system people into device people. The identifier must be numeric or
        /// Convert.ToInt64 throws. A missing or 0 schedule maps to the free schedule and any other
        /// is shifted by one, e.g. 2 becomes 3. A null password stays null, so no hash request is
        /// made later.
        /// </summary>
        public List<Pessoa> ConverterEstruturaPessoas(List<DadosPessoa> listaPessoas)
        {
            var pessoas = new List<Pessoa>();

            foreach (var pessoa in listaPessoas)
            {
                var pessoaEquipamento = new Pessoa
                {
                    Codigo = Convert.ToInt64(pessoa.NumeroIdentificador),
                    Matricula = pessoa.NumeroIdentificador,
                    Nome = pessoa.Nome,
                    Estado = pessoa.Estado,
                    Master = pessoa.Master
                };

                if (!pessoa.HorarioId.HasValue || pessoa.HorarioId.Value == 0)
                {
                    pessoaEquipamento.HorarioId = HORARIO_LIVRE_FIXO_ID;
                }
                else
                {
                    pessoaEquipamento.HorarioId = pessoa.HorarioId.Value + HORARIO_LIVRE_FIXO_ID;
                }

                if (pessoa.Senha.HasValue)
                {
                    pessoaEquipamento.Senha = pessoa.Senha.Value.ToString();
                }

                pessoas.Add(pessoaEquipamento);
            }

            return pessoas;
        }

        /// <summary>
        /// Changes the given DadosPessoa objects in place. When the person's level has an item for
        /// this device, its Liberacao becomes the state, and the level's schedule replaces
        /// HorarioId only if that schedule is in listaHorarios. People without such an item are
        /// left as they are.
        /// </summary>
        private void VerificarPessoasNiveisAcesso(List<DadosNiveis> listaNiveis, List<DadosPessoa> listaPessoas, List<DadosHorario> listaHorarios)
        {
            foreach (var pessoa in listaPessoas)
            {
                DadosHorario itemHorario = null;

                if (pessoa.NivelId != null)
                {
                    var nivel = listaNiveis.FirstOrDefault(x => x.Id == pessoa.NivelId.Value);

                    if (nivel != null)
                    {
                        var itemNivel = nivel.Itens.FirstOrDefault(x => x.EquipamentoId == m_dadosEquipamento.Id);

                        if (itemNivel != null)
                        {
                            pessoa.Estado = (DadosPessoa.EstadoPessoa)itemNivel.Liberacao;

                            if (itemNivel.HorarioId != null)
                            {
                                itemHorario = listaHorarios.FirstOrDefault(x => x.Id == itemNivel.HorarioId.Value);
                            }

                            if (itemHorario != null)
                            {
                                pessoa.HorarioId = itemHorario.Id;
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Posts JSON over HTTP/1.0 without keep-alive and with 20 second timeouts. A WebException
        /// with no response becomes BadGateway with a null body, apart from the network-settings
        /// exception below. An error response is read, and when it contains "code" it is reduced to
        /// the device's error message. Other exceptions reach the caller.
        /// </summary>
        private RespostaRequisicao EnviarRequisicao(string url, object conteudo)
        {
            var request = (HttpWebRequest)WebRequest.Create(url);
            request.ContentType = "application/json";
            request.Method = "POST";
            request.KeepAlive = false;
            request.Timeout = 20000;
            request.ProtocolVersion = HttpVersion.Version10;

            HttpStatusCode codigoRetorno;
            string resultado;

            try
            {
                if (conteudo != null)
                {
                    // Ignoring nulls keeps optional fields such as a null rule Id out of the JSON
                    // instead of sending them as null.
                    var settings = new JsonSerializerSettings { NullValueHandling = NullValueHandling.Ignore, Formatting = Formatting.Indented };

                    using (var sw = new StreamWriter(request.GetRequestStream()))
                    {
                        sw.Write(JsonConvert.SerializeObject(conteudo, settings));
                    }
                }
                else
                {
                    // A null body is sent as an empty POST.
                    request.ContentLength = 0;
                }

                var respostaServidor = (HttpWebResponse)request.GetResponse();
                codigoRetorno = respostaServidor.StatusCode;

                using (var stream = respostaServidor.GetResponseStream())
                {
                    stream.ReadTimeout = 20000;

                    using (var sr = new StreamReader(stream))
                    {
                        resultado = sr.ReadToEnd();
                    }
                }

                return new RespostaRequisicao(codigoRetorno, resultado);
            }
            catch (WebException ex)
            {
                if (ex.Response == null)
                {
                    // With a session open, a missing reply from the network-settings endpoint
                    // counts as success.
                    if (url.Contains(ENVIAR_CONFIGURACOES) && !string.IsNullOrEmpty(m_sessaoWebService))
                    {
                        return new RespostaRequisicao(HttpStatusCode.OK, null);
                    }

                    return new RespostaRequisicao(HttpStatusCode.BadGateway, null);
                }
                else
                {
                    var respostaServidor = (HttpWebResponse)ex.Response;
                    codigoRetorno = respostaServidor.StatusCode;

                    using (StreamReader sr = new StreamReader(respostaServidor.GetResponseStream()))
                    {
                        resultado = sr.ReadToEnd();
                    }

                    // A plain substring test. A body like {"code":2,"error":"..."} becomes the
                    // user-limit message with the original status kept.
                    if (resultado.Contains("code"))
                    {
                        return TratarErroComunicacao(resultado, codigoRetorno);
                    }

                    return new RespostaRequisicao(codigoRetorno, resultado);
                }
            }
        }

        private RespostaRequisicao TratarErroComunicacao(string conteudo, HttpStatusCode codigoRetorno)
        {
            var erroObj = JsonConvert.DeserializeObject<TratarErro>(conteudo);
            var mensagemErro = erroObj.Codigo == 2 ? "Limite máximo de usuários atingido" : erroObj.Mensagem;

            return new RespostaRequisicao(codigoRetorno, mensagemErro);
        }

        /// <summary>
        /// The IP comes from the equipment record, and port, mask and gateway from the
        /// configuration.
        /// </summary>
        private ConfiguracaoRedeJson ConverterConfiguracaoParaJson(ControliDAcessoConfiguracao controliDAcessoConfiguracao)
        {
            return new ConfiguracaoRedeJson
            {
                IP = m_dadosEquipamento.Ip,
                PortaWebServer = controliDAcessoConfiguracao.PortaTcp,
                Mascara = controliDAcessoConfiguracao.MascaraSubRede,
                Gateway = controliDAcessoConfiguracao.Gateway
            };
        }

        private PushJson ConverterConfiguracoesPushParaJson(ControliDAcessoConfiguracao controliDAcessoConfiguracao)
        {
            return new PushJson
            {
                Objeto = controliDAcessoConfiguracao.Push
            };
        }

        private GeneralJson ConverterConfiguracoesGeneralJson(ControliDAcessoConfiguracao controliDAcessoConfiguracao)
        {
            return new GeneralJson
            {
                Objeto = controliDAcessoConfiguracao.Geral
            };
        }

        /// <summary>
        /// Handles queued person changes one by one. When the previous key names a numeric id that
        /// still exists on the device, that user is deleted if the item is a deletion or the
        /// identifier changed. A non-deleted person with a numeric identifier is then created or
        /// updated, and blocked when their level has no item for this device.
        /// </summary>
        private void ProcessarPessoasEnvioAutomatico(DadosEquipamento dadosEquipamento, List<DadosNiveis> listaNiveis, List<DadosHorario> listaHorarios, IEnumerable<DadosEnvioAutomatico> listaEnviosPessoas)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);

            int quantidadeEnviada = 0;
            int quantidadeExcluida = 0;
            long codigo = 0;

            var listaPessoas = listaEnviosPessoas.Where(fonte => fonte.Pessoa != null).Select(fonte => fonte.Pessoa);
            // ToList makes a new list but holds the same DadosPessoa objects, so the level
            // settings written here are what dadosEnvio.Pessoa carries in the loop.
            VerificarPessoasNiveisAcesso(listaNiveis, listaPessoas.ToList(), listaHorarios);

            foreach (var dadosEnvio in listaEnviosPessoas)
            {
                PessoaJson pessoaEquipamento = null;
                string matriculaAntiga = string.Empty;
                var pessoa = new Pessoa();

                if (!string.IsNullOrWhiteSpace(dadosEnvio.ChaveAnterior))
                {
                    matriculaAntiga = ModuloGeral.RetornarIdentificadorChaveAnterior(dadosEnvio.ChaveAnterior);

                    if (long.TryParse(matriculaAntiga, out codigo))
                    {
                        pessoaEquipamento = ReceberPessoa(matriculaAntiga);
                    }
                }

                // Skips deletions whose old user is not on the device, since there is nothing to
                // remove.
                if (pessoaEquipamento != null || !dadosEnvio.Excluido)
                {
                    if (pessoaEquipamento != null)
                    {
                        if (dadosEnvio.Excluido || matriculaAntiga != dadosEnvio.Pessoa.NumeroIdentificador)
                        {
                            pessoa.Codigo = Convert.ToInt64(matriculaAntiga);
                            pessoa.Operacao = TipoOperacao.Exclusao;
                            EnviarPessoa(pessoa, m_configuracoes);
                            quantidadeExcluida++;
                        }
                    }

                    if (!dadosEnvio.Excluido && long.TryParse(dadosEnvio.Pessoa.NumeroIdentificador, out codigo))
                    {
                        pessoa = ConverterEstruturaPessoas(new List<DadosPessoa> { dadosEnvio.Pessoa }).First();
                        var pessoaCarregada = ReceberPessoa(pessoa.Matricula);

                        if (EhPessoaNivelBloqueado(listaNiveis, dadosEnvio.Pessoa.NivelId, dadosEquipamento.Id))
                            pessoa.Estado = DadosPessoa.EstadoPessoa.Bloqueado;

                        if (pessoaCarregada != null)
                        {
                            pessoa.Operacao = TipoOperacao.Alteracao;
                        }
                        else
                        {
                            pessoa.Operacao = TipoOperacao.Inclusao;
                        }

                        EnviarPessoa(pessoa, m_configuracoes);
                        quantidadeEnviada++;
                    }
                }
            }

            if (quantidadeExcluida > 0)
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) apagada(s).", TipoTarefa.EnvioAutomaticoPessoa, MensagemComunicacao.TipoMensagem.Sucesso), quantidadeExcluida);

            if (quantidadeEnviada > 0)
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) enviada(s).", TipoTarefa.EnvioAutomaticoPessoa, MensagemComunicacao.TipoMensagem.Sucesso), quantidadeEnviada);
        }

        /// <summary>
        /// Matches each queued schedule to a device time zone by name, ignoring case, falling back
        /// to the previous key as the old name. A matched deletion removes the zone and its spans,
        /// a matched change renames it and replaces its spans, and an unmatched change creates it
        /// with its rule and link.
        /// </summary>
        private void ProcessarHorariosEnvioAutomatico(IEnumerable<DadosEnvioAutomatico> listaEnviosHorarios, IEnumerable<DadosHorario> listaHorarios)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_configuracoes = controliDACesso.ConverterConfiguracao(m_dadosEquipamento.Configuracao);

            int quantidadeEnviada = 0;
            int quantidadeExcluida = 0;

            if (listaEnviosHorarios.Count() == 0)
                return;

            var listaHorariosEquipamento = CarregarHorarios();

            foreach (var envio in listaEnviosHorarios)
            {
                var horario = default(HorarioJson);

                if (!envio.Excluido)
                {
                    // Deleted items skip the lookup by current name, so they are found only
                    // through ChaveAnterior.
                    horario = listaHorariosEquipamento.FirstOrDefault(x => x.Nome.ToUpper() == envio.Horario.Descricao.ToUpper());
                }

                if (horario == null && !string.IsNullOrEmpty(envio.ChaveAnterior))
                {
                    horario = listaHorariosEquipamento.FirstOrDefault(x => x.Nome.ToUpper() == envio.ChaveAnterior.ToUpper());
                }

                if (envio.Excluido && horario != null)
                {
                    ApagarHorariosPeriodos(m_configuracoes, horario.Id);
                    quantidadeExcluida++;
                }
                else if (!envio.Excluido)
                {
                    var horarioJson = ConverterEstruturaHorarios(new List<DadosHorario> { envio.Horario });
                    var horariosPeriodosJson = ConverterEstruturaHorariosPeriodos(new List<DadosHorario> { envio.Horario });
                    if (horario != null)
                    {
                        AlterarHorario(horarioJson.First(), m_configuracoes);
                        AlterarHorariosPeriodos(horario.Id, horariosPeriodosJson, m_configuracoes);
                        quantidadeEnviada++;
                    }
                    else
                    {
                        EnviarHorarios(horarioJson, m_configuracoes);
                        EnviarHorariosPeriodos(horariosPeriodosJson, m_configuracoes);
                        quantidadeEnviada++;
                    }
                }
            }

            if (quantidadeExcluida > 0)
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} horário(s) apagados(s).", TipoTarefa.EnvioAutomaticoHorario, MensagemComunicacao.TipoMensagem.Sucesso), quantidadeExcluida);

            if (quantidadeEnviada > 0)
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} horário(s) enviado(s).", TipoTarefa.EnvioAutomaticoHorario, MensagemComunicacao.TipoMensagem.Sucesso), quantidadeEnviada);
        }

        /// <summary>
        /// Marks the person deleted when the queued item is a deletion. This changes the queued
        /// person object, and EnviarDigitais then removes that person's templates.
        /// </summary>
        private void ProcessarBiometriasEnvioAutomatico(DadosEquipamento dadosEquipamento, IEnumerable<DadosEnvioAutomatico> listaEnviosBiometrias)
        {
            if (listaEnviosBiometrias.Count() == 0)
                return;

            var listaBiometrias = new List<DadosPessoa>();

            foreach (var envioBiometria in listaEnviosBiometrias)
            {
                var pessoaBio = envioBiometria.Pessoa;
                pessoaBio.Excluido = envioBiometria.Excluido || pessoaBio.Excluido;
                listaBiometrias.Add(pessoaBio);
            }

            EnviarDigitais(dadosEquipamento, listaBiometrias, TipoTarefa.EnvioAutomaticoBiometrias);
        }

        /// <summary>
        /// True only when the person's level exists in the list but has no item for this device. A
        /// level id that matches no entry gives false.
        /// </summary>
        private bool EhPessoaNivelBloqueado(List<DadosNiveis> listaNiveis, int? pessoaNivelId, int equipamentoId)
        {
            var nivel = listaNiveis.FirstOrDefault(x => x.Id == pessoaNivelId);

            if (nivel != null && nivel.Itens.FirstOrDefault(x => x.EquipamentoId == equipamentoId) == null)
                return true;

            return false;
        }

        /// <summary>
        /// Changes only the time zone's name, matched by its id.
        /// </summary>
        private void AlterarHorario(HorarioJson horario, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, ALTERAR_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_HORARIOS,
                values = new
                {
                    name = horario.Nome,
                },
                where = new
                {
                    time_zones = new
                    {
                        id = horario.Id
                    }
                }
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);
        }

        /// <summary>
        /// Deletes all spans of the time zone, re-points the given spans to that id (changing the
        /// passed objects) and creates them again. An empty list leaves the zone with no spans.
        /// </summary>
        private void AlterarHorariosPeriodos(long horarioId, List<HorarioPeriodoJson> horariosPeriodos, ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, REMOVER_OBJETO);
            var condicao = new Dictionary<string, long> { { "=", horarioId } };
            var objeto = new
            {
                object_name = OBJETO_HORARIO_PERIODOS,
                where = new
                {
                    time_spans = new
                    {
                        time_zone_id = condicao
                    }
                }
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            foreach (var periodo in horariosPeriodos)
            {
                periodo.HorarioId = Convert.ToInt32(horarioId);
            }

            if (horariosPeriodos.Count > 0)
                EnviarHorariosPeriodos(horariosPeriodos, configuracao);
        }

        /// <summary>
        /// Reloads the configuration from m_dadosEquipamento and loads only time zones with id
        /// above 1, so the free schedule never appears.
        /// </summary>
        private List<HorarioJson> CarregarHorarios()
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_configuracoes = controliDACesso.ConverterConfiguracao(m_dadosEquipamento.Configuracao);

            var url = CriarUrlServidor(m_configuracoes, CARREGAR_OBJETO);
            var condition = new Dictionary<string, long>();
            condition.Add(">", 1);
            var objeto = new
            {
                object_name = OBJETO_HORARIOS,
                where = new
                {
                    time_zones = new
                    {
                        id = condition
                    }
                }
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<CarregarHorariosJson>(resposta.Conteudo).Horarios;
        }

        /// <summary>
        /// Same filter as CarregarHorarios, applied to the time zone id of each span.
        /// </summary>
        private List<HorarioPeriodoJson> CarregarPeriodos()
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_configuracoes = controliDACesso.ConverterConfiguracao(m_dadosEquipamento.Configuracao);

            var url = CriarUrlServidor(m_configuracoes, CARREGAR_OBJETO);
            var condition = new Dictionary<string, long>();
            condition.Add(">", 1);
            var objeto = new
            {
                object_name = OBJETO_HORARIO_PERIODOS,
                where = new
                {
                    time_spans = new
                    {
                        time_zone_id = condition
                    }
                }
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<CarregarPeriodosJson>(resposta.Conteudo).Periodos;
        }

        private List<RegraAcessoHorarioJson> CarregarRegrasDeAcessoHorario()
        {
            var url = CriarUrlServidor(m_configuracoes, CARREGAR_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_REGRA_ACESSO_HORARIO
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<CarregarRegrasAcessoHorarioJson>(resposta.Conteudo).Regras;
        }

        private List<PessoaPrivilegio> CarregarPessoasPrivilegios()
        {
            var url = CriarUrlServidor(m_configuracoes, CARREGAR_OBJETO);
            var objeto = new
            {
                object_name = OBJETO_PESSOA_PRIVILEGIO
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<CarregarRegrasPessoasPrivilegiosJson>(resposta.Conteudo).Regras;
        }

        /// <summary>
        /// Returns the device user with that id, or null when none exists. The identifier must be
        /// numeric.
        /// </summary>
        private PessoaJson ReceberPessoa(string numeroIdentificador)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            m_configuracoes = controliDACesso.ConverterConfiguracao(m_dadosEquipamento.Configuracao);

            var url = CriarUrlServidor(m_configuracoes, CARREGAR_OBJETO);
            var condicao = new Dictionary<string, long>();
            condicao.Add("=", Convert.ToInt64(numeroIdentificador));
            var objeto = new
            {
                object_name = OBJETO_PESSOAS,
                where = new
                {
                    users = new
                    {
                        id = condicao
                    }
                }
            };

            var resposta = EnviarRequisicao(url, objeto);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<CarregarPessoasJson>(resposta.Conteudo).Pessoas.FirstOrDefault();
        }

        /// <summary>
        /// Inclusion creates the user and every link. Alteration reads the rule id before changing
        /// the user, then sets or removes the admin role and updates the rule type and its schedule
        /// link. Exclusion removes the user and their roles. Cards and groups are only created on
        /// inclusion.
        /// </summary>
        private void EnviarPessoa(Pessoa pessoa, ControliDAcessoConfiguracao configuracao)
        {
            var listaPessoasEnvio = new List<Pessoa> { pessoa };

            switch (pessoa.Operacao)
            {
                case TipoOperacao.Inclusao:
                    IncluirPessoas(listaPessoasEnvio, configuracao);
                    CriarTodasRelacoes(listaPessoasEnvio, configuracao);
                    break;
                case TipoOperacao.Alteracao:
                    var codigos = listaPessoasEnvio.Select(x => x.Codigo);
                    var regraId = CarregarRegraDeAcessoPessoa(pessoa.Codigo, configuracao);
                    AlterarPessoas(listaPessoasEnvio, configuracao);

                    if (pessoa.Master)
                        SetarUsuariosComoAdministrador(codigos, configuracao);
                    else
                        ApagarPessoasPrivilegios(codigos, configuracao);

                    AlterarRegraDeAcesso(pessoa, regraId, configuracao);
                    AlterarRegraDeAcessoHorarioPessoa(pessoa, regraId, configuracao);
                    break;
                case TipoOperacao.Exclusao:
                    var listaExcluir = listaPessoasEnvio.Select(x => x.Codigo);
                    ApagarPessoas(listaExcluir, configuracao);
                    ApagarPessoasPrivilegios(listaExcluir, configuracao);
                    break;
            }
        }

        /// <summary>
        /// Compares IP and, ignoring case, user and password with the current state, and on any
        /// change logs out the old session and logs in with the new data. It reads
        /// m_dadosEquipamento and m_configuracoes, so an earlier call must have set them.
        /// </summary>
        private void ValidarDadosEquipamento(DadosEquipamento dadosEquipamento)
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            var configuracoes = controliDACesso.ConverterConfiguracao(dadosEquipamento.Configuracao);
            bool mudouIp = m_dadosEquipamento.Ip != dadosEquipamento.Ip;
            bool mudouUsuario = m_configuracoes.Usuario.ToUpper() != configuracoes.Usuario.ToUpper();
            bool mudouSenha = m_configuracoes.Senha.ToUpper() != configuracoes.Senha.ToUpper();

            if (mudouIp || mudouUsuario || mudouSenha)
            {
                FinalizarSessao(m_dadosEquipamento);
                m_dadosEquipamento = dadosEquipamento;
                InicializarSessao(dadosEquipamento);
            }
        }

        private PessoaJson CarregarDadosPessoaJson(Pessoa pessoa, ControliDAcessoConfiguracao configuracao)
        {
            var senhaHashPessoa = BuscarSenhaHashPessoaJson(pessoa.Senha, configuracao);

            return new PessoaJson
            {
                Codigo = pessoa.Codigo,
                Nome = pessoa.Nome,
                Registro = pessoa.Matricula,
                Senha = senhaHashPessoa.Senha,
                CalculoHash = senhaHashPessoa.CalculoHash
            };
        }

        /// <summary>
        /// A null or empty password gives an empty password and salt without a request. Otherwise
        /// the device computes the hash and returns both values to store on the user.
        /// </summary>
        private SenhaHashPessoaJson BuscarSenhaHashPessoaJson(string senha, ControliDAcessoConfiguracao configuracao)
        {
            var senhaHashPessoa = new SenhaHashPessoaJson
            {
                Senha = string.Empty,
                CalculoHash = string.Empty
            };

            if (string.IsNullOrEmpty(senha)) return senhaHashPessoa;

            var url = CriarUrlServidor(configuracao, CRIAR_SENHA_PESSOA);
            var pessoaSenha = new SenhaPessoaJson { Senha = senha };
            var resposta = EnviarRequisicao(url, pessoaSenha);

            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<SenhaHashPessoaJson>(resposta.Conteudo);
        }

        /// <summary>
        /// Runs about every 100 ms until stopped. It answers pauses, logs in and resets push and
        /// general settings when disconnected, pings when more than 3 seconds have passed since the
        /// last ping, and refreshes settings when more than a minute has passed. Any exception logs
        /// out so the next pass logs in again, and EstadoConexao fires whenever the connected flag
        /// changes.
        /// </summary>
        private void MonitorarEquipamento()
        {
            var controliDACesso = new ControliDAcessoConfiguracao();
            // Default times make the first refresh and first ping happen on the first connected
            // pass.
            DateTime ultimoTempoAtulizacaoConfiguracoes = default(DateTime);
            DateTime ultimoPing = default(DateTime);
            bool ultimoEstadoConexao = false;

            while (!m_pararComunicacaoEquipamento)
            {
                try
                {
                    System.Threading.Thread.Sleep(100);

                    if (m_pausarComunicacao)
                    {
                        m_comunicacaoParado = true;
                        // m_comunicacaoParado stays true until ContinuarComunicacao clears it,
                        // which is what PausarComunicacao waits for.
                        continue;
                    }

                    if (!m_estaConectado)
                    {
                        InicializarSessao(m_dadosEquipamento);

                        if (m_estaConectado)
                        {
                            LimparModoPush(m_dadosEquipamento);
                            DesativarModoOperacaoOnline(m_dadosEquipamento);
                        }
                    }

                    if (m_estaConectado)
                    {
                        if (DateTime.Now.Subtract(ultimoPing).TotalSeconds > 3)
                        {
                            // A failed ping clears the token, so the next pass goes through a new
                            // login.
                            if (!ModuloGeral.Pingar(m_dadosEquipamento.Ip))
                            {
                                m_estaConectado = false;
                                m_sessaoWebService = string.Empty;
                            }

                            ultimoPing = DateTime.Now;
                        }
                    }

                    if (m_estaConectado)
                    {
                        if (DateTime.Now.Subtract(ultimoTempoAtulizacaoConfiguracoes).TotalMinutes > 1)
                        {
                            ultimoTempoAtulizacaoConfiguracoes = DateTime.Now;
                            ReceberConfiguracoes(m_dadosEquipamento);
                        }
                    }
                }
                catch (Exception)
                {
                    // Logging out clears m_estaConectado and the token, so the next pass tries a
                    // new login and the state event below reports the drop.
                    FinalizarSessao(m_dadosEquipamento);
                }

                if (ultimoEstadoConexao != m_estaConectado)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, m_estaConectado);
                    ultimoEstadoConexao = m_estaConectado;
                }
            }

            FinalizarSessao(m_dadosEquipamento);
        }

        /// <summary>
        /// Turns the spans of one time zone back into schedule items. Fer is always false because
        /// HorarioPeriodoJson has no holiday field.
        /// </summary>
        private List<DadosHorarioItem> PreencherItensHorario(List<HorarioPeriodoJson> periodos, int horarioId)
        {
            var listaHorariosItens = new List<DadosHorarioItem>();
            var listaHorarios = periodos.FindAll(p => p.HorarioId == horarioId);

            foreach (var horario in listaHorarios)
            {
                var dadosHorarioItem = new DadosHorarioItem
                {
                    HoraInicio = ModuloGeral.HoraSegundos(horario.HoraInicio),
                    HoraFim = ModuloGeral.HoraSegundos(horario.HoraFim),
                    Dom = Convert.ToBoolean(horario.Domingo),
                    Fer = false,
                    Seg = Convert.ToBoolean(horario.Segunda),
                    Ter = Convert.ToBoolean(horario.Terca),
                    Qua = Convert.ToBoolean(horario.Quarta),
                    Qui = Convert.ToBoolean(horario.Quinta),
                    Sex = Convert.ToBoolean(horario.Sexta),
                    Sab = Convert.ToBoolean(horario.Sabado)
                };

                listaHorariosItens.Add(dadosHorarioItem);
            }

            return listaHorariosItens;
        }

        /// <summary>
        /// The face device gets faces in batches of ten through the image list endpoint. Other
        /// devices get one create request per template, with ids taken from TemplateCodigo or
        /// numbered on from the highest id already on the device.
        /// </summary>
        private void EnviarDigitaisEquipamento(List<DadosPessoa> pessoas, TipoTarefa tarefa, int quantidadeBiometrias)
        {
            if (m_dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ControlIdIdFace)
            {
                List<DadosFaceJson> listaFaces = new List<DadosFaceJson>();

                foreach (var pessoa in pessoas)
                {
                    var matricula = long.Parse(pessoa.NumeroIdentificador);

                    foreach (var biometria in pessoa.Biometrias)
                    {
                        listaFaces.Add(new DadosFaceJson()
                        {
                            Matricula = matricula,
                            Image = Convert.ToBase64String(biometria.Template),
                            Timestamp = Convert.ToInt32(biometria.TemplateCodigo.Split('-')[1].Trim())
                        });
                    }
                }

                var url = CriarUrlServidor(m_configuracoes, USER_SET_IMAGE_LIST);
                int contador = 0;

                foreach (var listaFacesEnvio in ModuloGeral.DividirLista(listaFaces, ENVIO_FACE_IDFACE))
                {
                    contador = contador + listaFacesEnvio.Count;
                    var resposta = EnviarRequisicao(url, new
                    {
                        Faces = listaFacesEnvio
                    });

                    ValidarResposta(resposta);

                    // Progress is reported after each batch, and only for the full person list
                    // task.
                    if (tarefa == TipoTarefa.EnviarListaPessoas)
                        Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}",
                            TipoTarefa.EnviarListaPessoas,
                            contador, listaFaces.Count), contador, listaFaces.Count);
                }
            } 
            else
            {
                var url = CriarUrlServidor(m_configuracoes, CRIAR_OBJETO);
                int contador = 0;
                // New templates without a code are numbered upward from here, e.g. a highest id of
                // 9 gives 10, 11 and so on.
                long ultimoDigitalId = RetornarUltimoIdDigitalEquipamento(m_configuracoes);

                foreach (var pessoa in pessoas)
                {
                    foreach (var biometria in pessoa.Biometrias)
                    {
                        var objeto = new EnviarDigitaisJson();
                        var digital = new DadosDigitalJson();
                        contador++;
                        ultimoDigitalId++;

                        var finalTemplate = Convert.ToBase64String(biometria.Template);

                        // When the Base64 form of the bytes does not start with this fixed prefix,
                        // the bytes are treated as ASCII Base64 text and decoded into the raw
                        // template. The template needs at least four bytes, as Substring needs
                        // eight characters.
                        if (finalTemplate.Substring(0, 8) != "SUNSUzIx")
                        {
                            var template = Encoding.ASCII.GetString(biometria.Template);
                            digital.Template = Convert.FromBase64String(template);
                        }
                        else
                        {
                            digital.Template = biometria.Template;
                        }

                        if (!string.IsNullOrEmpty(biometria.TemplateCodigo))
                        {
                            // "37-1" yields template id 37.
                            var codigoTemplate = biometria.TemplateCodigo.ToString().Split('-')[0];
                            digital.DigitalId = Convert.ToInt64(codigoTemplate);
                        }
                        else
                        {
                            digital.DigitalId = ultimoDigitalId;
                        }

                        digital.Matricula = long.Parse(pessoa.NumeroIdentificador);
                        objeto.Objeto = OBJETO_DIGITAIS;
                        objeto.Valores.Add(digital);
                        objeto.Condicao.Condicoes.Add("user_id", long.Parse(pessoa.NumeroIdentificador));
                        var resposta = EnviarRequisicao(url, objeto);

                        ValidarResposta(resposta);
                    }
                }
            }
        }

        /// <summary>
        /// The face device deletes face images by user id. Other devices delete every template
        /// whose user_id is in the list.
        /// </summary>
        private void ApagarDigitaisEquipamento(List<long> listaIds)
        {
            if (m_dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ControlIdIdFace)
            {
                var conteudo = new
                {
                    Ids = listaIds
                };

                var url = CriarUrlServidor(m_configuracoes, USER_DESTROY_IMAGE);
                var resposta = EnviarRequisicao(url, conteudo);

                ValidarResposta(resposta);
            } 
            else
            {
                var condicao = new Dictionary<string, List<long>>
                {
                    { "IN", listaIds }
                };

                var objeto = new
                {
                    object_name = OBJETO_DIGITAIS,
                    where = new
                    {
                        templates = new
                        {
                            user_id = condicao
                        }
                    }
                };

                var url = CriarUrlServidor(m_configuracoes, REMOVER_OBJETO);
                var resposta = EnviarRequisicao(url, objeto);

                ValidarResposta(resposta);
            }
        }

        private List<DadosDigitalJson> CarregarColaboradoresComDigitais(List<long> listaCodigoPessoaDigital)
        {
            var condicao = new Dictionary<string, List<long>>();
            condicao.Add("IN", listaCodigoPessoaDigital);
            var objeto = new
            {
                object_name = OBJETO_DIGITAIS,
                where = new
                {
                    templates = new
                    {
                        user_id = condicao
                    }
                }
            };

            var url = CriarUrlServidor(m_configuracoes, CARREGAR_OBJETO);
            var resposta = EnviarRequisicao(url, objeto);
            ValidarResposta(resposta);

            return JsonConvert.DeserializeObject<CarregarDigitaisJson>(resposta.Conteudo).ListaDigitais;
        }

        /// <summary>
        /// Reads the "user_images" array and keeps only entries that have an image, so users
        /// without a face are left out.
        /// </summary>
        private List<DadosFaceRecebimentoJson> CarregarColaboradoresComFaces(List<long> listaCodigoPessoaFace)
        {
            var url = CriarUrlServidor(m_configuracoes, USER_GET_IMAGE_LIST);
           
            var resposta = EnviarRequisicao(url, new {
                Ids = listaCodigoPessoaFace
            });

            ValidarResposta(resposta);

            string conteudo = JObject.Parse(resposta.Conteudo)["user_images"].ToString();

            var faces = JsonConvert.DeserializeObject<List<DadosFaceRecebimentoJson>>(conteudo);

            return faces.Where(x => x.Image != null).ToList();
        }

        /// <summary>
        /// Returns the highest template id on the device, e.g. 9 for ids 3, 9 and 5. A non-OK reply
        /// or an empty list gives 0 without throwing.
        /// </summary>
        private long RetornarUltimoIdDigitalEquipamento(ControliDAcessoConfiguracao configuracao)
        {
            var url = CriarUrlServidor(configuracao, CARREGAR_OBJETO);
            var objeto = new CarregarListaDigitalIds
            {
                Objeto = OBJETO_DIGITAIS
            };

            var resposta = EnviarRequisicao(url, objeto);
            
            if (resposta.CodigoHttp != HttpStatusCode.OK)
                return 0;

            var listaDigitaisId = JsonConvert.DeserializeObject<ListaUltimoId>(resposta.Conteudo).ListaDigitaisId;

            if (listaDigitaisId.Count == 0)
                return 0;

            return listaDigitaisId.Max(x => x.ListaIds);
        }

        /// <summary>
        /// Matches by exact, case-sensitive name. Both the time zone ids and the span ids are
        /// shifted by the free schedule id, so filtering spans by envio.Id picks that schedule's
        /// spans.
        /// </summary>
        private void EnviarHorariosIndividual(List<DadosHorario> listaHorarios)
        {
            var listaHorariosEquipamento = CarregarHorarios();
            var listaHorarioJson = ConverterEstruturaHorarios(listaHorarios);
            var listaHorariosPeriodosJson = ConverterEstruturaHorariosPeriodos(listaHorarios);
            foreach (var envio in listaHorarioJson)
            {
                var existeHorario = listaHorariosEquipamento.Any(h => h.Nome == envio.Nome);

                if (existeHorario)
                {
                    AlterarHorario(envio, m_configuracoes);
                    AlterarHorariosPeriodos(envio.Id, listaHorariosPeriodosJson.Where(x => x.HorarioId == envio.Id).ToList(), m_configuracoes);
                }
                else
                {
                    EnviarHorarios(new List<HorarioJson>() { envio }, m_configuracoes);
                    EnviarHorariosPeriodos(listaHorariosPeriodosJson.Where(x => x.HorarioId == envio.Id).ToList(), m_configuracoes);
                }
            }
        }

        /// <summary>
        /// Sends people one at a time after applying access levels. Each person is checked for
        /// cancellation, looked up on the device, blocked if their level lacks this device, then
        /// deleted when marked deleted or else updated or created. Progress is reported at the
        /// start, every tenth person and at the end.
        /// </summary>
        private void EnviarPessoasIndividual(DadosEquipamento dadosEquipamento, List<DadosNiveis> listaNiveis, List<DadosHorario> listaHorarios, List<DadosPessoa> listaPessoas)
        {
            int contador = 0;
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Conferindo lista de pessoas ({0}) ...", TipoTarefa.EnviarListaPessoas, MensagemComunicacao.TipoMensagem.Sucesso), listaPessoas.Count());
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", TipoTarefa.EnviarListaPessoas, 0, listaPessoas.Count), 0, listaPessoas.Count);
            VerificarPessoasNiveisAcesso(listaNiveis, listaPessoas, listaHorarios);
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} pessoa(s)...", TipoTarefa.EnviarListaPessoas, MensagemComunicacao.TipoMensagem.Sucesso), listaPessoas.Count());
            foreach (var pessoa in listaPessoas)
            {
                VerificarCancelamento();
                PessoaJson pessoaEquipamento = null;
                var pessoaJson = new Pessoa();
                contador++;
                pessoaJson = ConverterEstruturaPessoas(new List<DadosPessoa> { pessoa }).First();
                pessoaEquipamento = ReceberPessoa(pessoaJson.Matricula);

                if (EhPessoaNivelBloqueado(listaNiveis, pessoa.NivelId, dadosEquipamento.Id))
                    pessoaJson.Estado = DadosPessoa.EstadoPessoa.Bloqueado;

                if (pessoa.Excluido)
                {
                    pessoaJson.Operacao = TipoOperacao.Exclusao;
                }
                else
                {
                    pessoaJson.Operacao = pessoaEquipamento != null ? TipoOperacao.Alteracao : TipoOperacao.Inclusao;
                }
                
                EnviarPessoa(pessoaJson, m_configuracoes);

                if (DeveEnviarMensagemContador(contador, listaPessoas.Count))
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", TipoTarefa.EnviarListaPessoas, contador, listaPessoas.Count), contador, listaPessoas.Count);
                }
            }
        }

        /// <summary>
        /// True on every tenth count and on the last, e.g. with 25 people at 10, 20 and 25.
        /// </summary>
        private bool DeveEnviarMensagemContador(int contador, int quantidadeMaxima)
        {
            int multiplo = ENVIO_FACE_IDFACE;

            if (contador % multiplo == 0 || contador == quantidadeMaxima)
            {
                return true;
            }

            return false;
        }

        /// <summary>
        /// Always throws NotSupportedException.
        /// </summary>
        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            throw new NotSupportedException();
        }
        #endregion
    }
}
