/*
 * Keeps one running communication object for each registered equipment id and, for types that need
 * one, a single server shared by every id of that type. Starting an id stops any earlier session
 * for it, builds the object from the type through CriarInstanciaComunicacaoEquipamento, starts it,
 * and registers it in the data, instance and online-status dictionaries, which are kept in step by
 * id. Connection and paper-roll events from each object update the cached status and are raised
 * again by this class. Exceptions during start or stop go to ErroComunicacao rather than to the
 * caller.
 */
using Galnelia.Comunicacao.Classes.Equipamentos.ControliD;
using Galnelia.Comunicacao.Classes.Equipamentos.WatchComm;
using Galnelia.Comunicacao.Classes.Equipamentos.ZK;
using Galnelia.Comunicacao.Interfaces;
using System;
using System.Collections.Generic;
using System.Linq;

namespace Galnelia.Comunicacao
{
    public class GerenciamentoComunicacao
    {
        public delegate void EstadoConexaoEventHandler(int equipamentoId, bool conectado);
        public delegate void EstadoBobinaEventHandler(int equipamentoId, string status);
        public delegate void ErroComunicacaoEventHandler(Exception ex);

        /// <summary>
        /// Connection and roll events are raised after the cached ConfiguracoesEquipamento is
        /// updated; ErroComunicacao carries exceptions caught during start or stop, or reported by
        /// a server.
        /// </summary>
        public event EstadoConexaoEventHandler EstadoConexao;
        public event EstadoBobinaEventHandler EstadoBobina;
        public event ErroComunicacaoEventHandler ErroComunicacao;

        /// <summary>
        /// Status cache read by ConsultarStatus and ConsultarStatusBobina; an id has an entry
        /// exactly while it is registered.
        /// </summary>
        public Dictionary<int, ConfiguracoesEquipamento> DicionarioConfiguracoesEquipamentosOnline { get; } = new Dictionary<int, ConfiguracoesEquipamento>();

        /// <summary>
        /// Returns the live values collection, so it changes while equipment is started or stopped.
        /// </summary>
        public IEnumerable<DadosEquipamento> ListaEquipamentosGerenciados
        {
            get { return m_dicionarioDadosEquipamento.Values; }
        }

        /// <summary>
        /// Static, so it is shared by every manager in the process, and false until set. While it
        /// is false, CriarGerenciamentoEquipamento throws InvalidOperationException straight to the
        /// caller, because the check sits outside the try.
        /// </summary>
        public static bool PermitirIniciarComunicacaoEquipamento
        {
            get;
            set;
        }

        public class ConfiguracoesEquipamento
        {
            public EquipamentoModelo.TipoEquipamento Tipo { get; set; }
            public bool Conectado { get; set; }
            public string EstadoBobina { get; set; }
            public bool EstaComunicando { get; set; }
            public TipoTarefa Tarefa { get; set; }
            /// <summary>
            /// Set when the entry is created; EstaComunicando and Tarefa are not written in this
            /// class.
            /// </summary>
            public DateTime DataUltimaComunicacao { get; set; } = DateTime.Now;
        }

        private readonly Dictionary<int, DadosEquipamento> m_dicionarioDadosEquipamento = new Dictionary<int, DadosEquipamento>();
        private readonly Dictionary<int, IEquipamento> m_dicionarioInstanciaEquipamento = new Dictionary<int, IEquipamento>();
        /// <summary>
        /// One server per equipment type, shared by all ids of that type.
        /// </summary>
        private readonly Dictionary<EquipamentoModelo.TipoEquipamento, IServidorEquipamento> m_dicionarioInstanciaGerenciador = new Dictionary<EquipamentoModelo.TipoEquipamento, IServidorEquipamento>();

        /// <summary>
        /// The earlier session is stopped first so that the three Add calls do not meet a duplicate
        /// key. The object is started before it is registered, so a failing start leaves nothing
        /// registered. Only the first id of a type creates the server; later ids return early and
        /// share it.
        /// </summary>
        private void CriarGerenciamentoEquipamento(DadosEquipamento dadosEquipamento)
        {
            if (!PermitirIniciarComunicacaoEquipamento)
            {
                throw new InvalidOperationException("Não é permitido iniciar comunicação com o equipamento neste processo.");
            }
            try
            {
                PararGerenciamento(dadosEquipamento.Id);

                IEquipamento instanciaEquipamento = CriarInstanciaComunicacaoEquipamento(dadosEquipamento.Tipo);
                instanciaEquipamento.IniciarComunicacao(dadosEquipamento);
                this.m_dicionarioDadosEquipamento.Add(dadosEquipamento.Id, dadosEquipamento);
                this.m_dicionarioInstanciaEquipamento.Add(dadosEquipamento.Id, instanciaEquipamento);
                this.DicionarioConfiguracoesEquipamentosOnline.Add(dadosEquipamento.Id, new ConfiguracoesEquipamento() { Tipo = dadosEquipamento.Tipo });
                instanciaEquipamento.EstadoConexao += DispararMensagemMudancaEstado;
                if (instanciaEquipamento is IEquipamentoRep)
                {
                    ((IEquipamentoRep)instanciaEquipamento).EstadoBobina += DispararMensagemMudancaEstadoBobina;
                }

                if (this.m_dicionarioInstanciaGerenciador.ContainsKey(dadosEquipamento.Tipo))
                {
                    return;
                }

                IServidorEquipamento servidorEquipamento = CriarInstanciaServidorEquipamento(dadosEquipamento.Tipo);
                // Types without a server yield null, so nothing is stored and the next id of that
                // type asks again.
                if (servidorEquipamento != null)
                {
                    servidorEquipamento.ServidorErro += DispararServidorErro;
                    servidorEquipamento.Iniciar();

                    this.m_dicionarioInstanciaGerenciador.Add(dadosEquipamento.Tipo, servidorEquipamento);
                }
            }
            catch (Exception ex)
            {
                ErroComunicacao?.Invoke(ex);
            }
        }

        /// <summary>
        /// The id is removed from the dictionaries before RemoverInstanciaServidorEquipamento runs,
        /// because that method stops the type's server only when no registered id of the type
        /// remains. An id that is not registered makes the indexer throw KeyNotFoundException,
        /// which is reported through ErroComunicacao.
        /// </summary>
        private void PararGerenciamentoEquipamento(DadosEquipamento dadosEquipamento)
        {
            try
            {
                IEquipamento instanciaEquipamento = m_dicionarioInstanciaEquipamento[dadosEquipamento.Id];
                instanciaEquipamento.PararComunicacao();
                m_dicionarioDadosEquipamento.Remove(dadosEquipamento.Id);
                m_dicionarioInstanciaEquipamento.Remove(dadosEquipamento.Id);
                this.DicionarioConfiguracoesEquipamentosOnline.Remove(dadosEquipamento.Id);

                instanciaEquipamento.EstadoConexao -= DispararMensagemMudancaEstado;
                if (instanciaEquipamento is IEquipamentoRep)
                {
                    ((IEquipamentoRep)instanciaEquipamento).EstadoBobina -= DispararMensagemMudancaEstadoBobina;
                }

                if (this.m_dicionarioInstanciaGerenciador.ContainsKey(dadosEquipamento.Tipo))
                {
                    RemoverInstanciaServidorEquipamento(dadosEquipamento);
                }
            }
            catch (Exception ex)
            {
                ErroComunicacao?.Invoke(ex);
            }
        }

        /// <summary>
        /// The ContainsKey check lets an event for an id that has left the cache still be raised
        /// again without throwing.
        /// </summary>
        private void DispararMensagemMudancaEstado(int equipamentoId, bool conectado)
        {
            if (this.DicionarioConfiguracoesEquipamentosOnline.ContainsKey(equipamentoId))
            {
                this.DicionarioConfiguracoesEquipamentosOnline[equipamentoId].Conectado = conectado;
            }
            EstadoConexao?.Invoke(equipamentoId, conectado);
        }

        private void DispararMensagemMudancaEstadoBobina(int equipamentoId, string status)
        {
            if (this.DicionarioConfiguracoesEquipamentosOnline.ContainsKey(equipamentoId))
            {
                this.DicionarioConfiguracoesEquipamentosOnline[equipamentoId].EstadoBobina = status;
            }
            EstadoBobina?.Invoke(equipamentoId, status);
        }

        private void DispararServidorErro(Exception ex)
        {
            ErroComunicacao?.Invoke(ex);
        }

        /// <summary>
        /// An id registered under a different type is stopped and then recreated with the new type.
        /// A newly created object is paused right away.
        /// </summary>
        private void ValidarTipoEquipamentoGerenciado(DadosEquipamento dadosEquipamento)
        {
            if (DicionarioConfiguracoesEquipamentosOnline.ContainsKey(dadosEquipamento.Id))
            {
                if (dadosEquipamento.Tipo != DicionarioConfiguracoesEquipamentosOnline[dadosEquipamento.Id].Tipo)
                {
                    PararGerenciamento(dadosEquipamento.Id);
                }
            }

            if (!m_dicionarioInstanciaEquipamento.ContainsKey(dadosEquipamento.Id))
            {
                CriarGerenciamentoEquipamento(dadosEquipamento);
                m_dicionarioInstanciaEquipamento[dadosEquipamento.Id].PausarComunicacao();
            }
        }

        /// <summary>
        /// Only ZKSpeedFace has a server, GerenciadorZKPush, which receives this manager; every
        /// other type returns null.
        /// </summary>
        private IServidorEquipamento CriarInstanciaServidorEquipamento(EquipamentoModelo.TipoEquipamento tipo)
        {
            if (tipo == EquipamentoModelo.TipoEquipamento.ZKSpeedFace)
            {
                return new GerenciadorZKPush(this);
            }

            return null;
        }

        private void RemoverInstanciaServidorEquipamento(DadosEquipamento dadosEquipamento)
        {
            // This runs after the id was removed from m_dicionarioDadosEquipamento, so it counts
            // only the other ids of the type.
            if (this.m_dicionarioDadosEquipamento.Any(x => x.Value.Tipo == dadosEquipamento.Tipo))
            {
                // Só para o servidor quando não existir mais nenhum equipamento conectado.
                return;
            }

            var servidorEquipamento = this.m_dicionarioInstanciaGerenciador[dadosEquipamento.Tipo];
            servidorEquipamento.Parar();
            servidorEquipamento.ServidorErro -= DispararServidorErro;
            this.m_dicionarioInstanciaGerenciador.Remove(dadosEquipamento.Tipo);
        }

        /// <summary>
        /// Each item goes through CriarGerenciamentoEquipamento, which stops an earlier session
        /// with the same id. A failure during start is reported through ErroComunicacao, and the
        /// loop goes on.
        /// </summary>
        public void IniciarGerenciamento(List<DadosEquipamento> listaEquipamentos)
        {
            foreach (var item in listaEquipamentos)
            {
                CriarGerenciamentoEquipamento(item);
            }
        }

        /// <summary>
        /// Stops the existing session here, so the PararGerenciamento call inside
        /// CriarGerenciamentoEquipamento finds nothing left to stop.
        /// </summary>
        public void IniciarGerenciamento(DadosEquipamento dadosEquipamento)
        {
            if (m_dicionarioDadosEquipamento.ContainsKey(dadosEquipamento.Id))
            {
                PararGerenciamentoEquipamento(m_dicionarioDadosEquipamento[dadosEquipamento.Id]);
            }

            CriarGerenciamentoEquipamento(dadosEquipamento);
        }

        public void PararGerenciamento()
        {
            // ToList takes a copy because PararGerenciamentoEquipamento removes entries from the
            // dictionary being enumerated.
            foreach (var item in m_dicionarioDadosEquipamento.Values.ToList())
            {
                PararGerenciamentoEquipamento(item);
            }
        }

        public void PararGerenciamento(int equipamentoId)
        {
            if (m_dicionarioDadosEquipamento.ContainsKey(equipamentoId))
            {
                PararGerenciamentoEquipamento(m_dicionarioDadosEquipamento[equipamentoId]);
            }
        }

        /// <summary>
        /// Unknown ids are ignored, here and in ContinuarComunicacao.
        /// </summary>
        public void PausarComunicacao(int equipamentoId)
        {
            if (m_dicionarioInstanciaEquipamento.ContainsKey(equipamentoId))
            {
                m_dicionarioInstanciaEquipamento[equipamentoId].PausarComunicacao();
            }
        }

        public void ContinuarComunicacao(int equipamentoId)
        {
            if (m_dicionarioInstanciaEquipamento.ContainsKey(equipamentoId))
            {
                m_dicionarioInstanciaEquipamento[equipamentoId].ContinuarComunicacao();
            }
        }

        /// <summary>
        /// False for unregistered ids, and until the object reports a connection.
        /// </summary>
        public bool ConsultarStatus(int equipamentoId)
        {
            if (this.DicionarioConfiguracoesEquipamentosOnline.ContainsKey(equipamentoId))
            {
                return this.DicionarioConfiguracoesEquipamentosOnline[equipamentoId].Conectado;
            }
            return false;
        }

        /// <summary>
        /// Null for unregistered ids, or before any roll status has been reported.
        /// </summary>
        public string ConsultarStatusBobina(int equipamentoId)
        {
            if (this.DicionarioConfiguracoesEquipamentosOnline.ContainsKey(equipamentoId))
            {
                return this.DicionarioConfiguracoesEquipamentosOnline[equipamentoId].EstadoBobina;
            }
            return null;
        }

        /// <summary>
        /// As a side effect this may create, start and pause an object for the id, or recreate it
        /// when the type changed.
        /// </summary>
        public IEquipamento BuscarInstanciaEquipamento(DadosEquipamento dadosEquipamento)
        {
            ValidarTipoEquipamentoGerenciado(dadosEquipamento);

            return m_dicionarioInstanciaEquipamento[dadosEquipamento.Id];
        }

        /// <summary>
        /// The as cast returns null when the object does not implement the requested interface, so
        /// callers of this and the next two methods must check for null.
        /// </summary>
        public IEquipamentoBiometrico BuscarInstanciaEquipamentoBiometrico(DadosEquipamento dadosEquipamento)
        {
            ValidarTipoEquipamentoGerenciado(dadosEquipamento);

            return m_dicionarioInstanciaEquipamento[dadosEquipamento.Id] as IEquipamentoBiometrico;
        }

        public IEquipamentoRep BuscarInstanciaEquipamentoRep(DadosEquipamento dadosEquipamento)
        {
            ValidarTipoEquipamentoGerenciado(dadosEquipamento);

            return m_dicionarioInstanciaEquipamento[dadosEquipamento.Id] as IEquipamentoRep;
        }

        public IEquipamentoRepP BuscarInstanciaEquipamentoRepP(DadosEquipamento dadosEquipamento)
        {
            ValidarTipoEquipamentoGerenciado(dadosEquipamento);

            return m_dicionarioInstanciaEquipamento[dadosEquipamento.Id] as IEquipamentoRepP;
        }

        /// <summary>
        /// Returns a new, unstarted object; several types share one class, and unlisted types throw
        /// ArgumentException. Being public, it can be called without registering anything in this
        /// manager.
        /// </summary>
        public IEquipamento CriarInstanciaComunicacaoEquipamento(EquipamentoModelo.TipoEquipamento tipo)
        {
            switch (tipo)
            {
                case EquipamentoModelo.TipoEquipamento.GarvedexPrisma:
                case EquipamentoModelo.TipoEquipamento.GarvedexPrimmePonto:
                case EquipamentoModelo.TipoEquipamento.GarvedexPrismaSF:
                case EquipamentoModelo.TipoEquipamento.GarvedexHexa:
                case EquipamentoModelo.TipoEquipamento.GarvedexPrimmePontoSF:
                case EquipamentoModelo.TipoEquipamento.GarvedexHexaAdvanced:
                case EquipamentoModelo.TipoEquipamento.GarvedexPrismaSFAdvanced:
                case EquipamentoModelo.TipoEquipamento.GarvedexPontoE:
                case EquipamentoModelo.TipoEquipamento.GarvedexPrismaSFAdvanced671:
                case EquipamentoModelo.TipoEquipamento.GarvedexHexaAdvanced671:
                case EquipamentoModelo.TipoEquipamento.GarvedexPrimmePontoSF671:
                    return new GarvedexRepComunicacao();
                case EquipamentoModelo.TipoEquipamento.ControlIdRepIdx:
                    return new ControliDRepComunicacao();
                case EquipamentoModelo.TipoEquipamento.ControlIdIdClass:
                case EquipamentoModelo.TipoEquipamento.ControlIdIdClass671:
                    return new ControliDRepComunicacaoNativa();
                case EquipamentoModelo.TipoEquipamento.TopdataInnerRep:
                    return new InnerRepPipe();
                case EquipamentoModelo.TipoEquipamento.TopdataInnerPonto4:
                    return new InnerRepPlusNativoComunicacao();
                case EquipamentoModelo.TipoEquipamento.TopdataInnerRepPlus:
                    return new InnerRepPlusNativoComunicacao();
                case EquipamentoModelo.TipoEquipamento.BrarerixBrinorix373II:
                case EquipamentoModelo.TipoEquipamento.BrarerixBrinorixRep3:
                case EquipamentoModelo.TipoEquipamento.BrarerixBrinorixRep2:
                    return new BrarerixRepComunicacao();
                case EquipamentoModelo.TipoEquipamento.RWiPointLine:
                case EquipamentoModelo.TipoEquipamento.RWBlue671:
                    return new RWiComunicacao();
                case EquipamentoModelo.TipoEquipamento.ControlIdiDAccess:
                case EquipamentoModelo.TipoEquipamento.ControlIdIdFlex:
                case EquipamentoModelo.TipoEquipamento.ControlIdIdFace:
                    return new ControliDAcessoComunicacao();
                case EquipamentoModelo.TipoEquipamento.GarvedexPrimmeAcesso:
                    return new GarvedexPrimmeAcessoComunicacao();
                case EquipamentoModelo.TipoEquipamento.TopdataInnerAcesso:
                    return new InnerAcessoComunicacao();
                case EquipamentoModelo.TipoEquipamento.TrixXrep520:
                    return new TrixComunicacao();
                case EquipamentoModelo.TipoEquipamento.ZPMR100:
                case EquipamentoModelo.TipoEquipamento.ZPMR110:
                    return new ZPMComunicacao();
                case EquipamentoModelo.TipoEquipamento.MadisMDRep:
                case EquipamentoModelo.TipoEquipamento.MadisMDRepEvo:
                case EquipamentoModelo.TipoEquipamento.MadisMD0705Rep:
                case EquipamentoModelo.TipoEquipamento.DimepPrintPointII:
                case EquipamentoModelo.TipoEquipamento.DimepPrintPointIII:
                case EquipamentoModelo.TipoEquipamento.DimepMiniPrint:
                case EquipamentoModelo.TipoEquipamento.SmartPrint:
                case EquipamentoModelo.TipoEquipamento.SmartPoint:
                case EquipamentoModelo.TipoEquipamento.MadisMdRepEvoII:
                case EquipamentoModelo.TipoEquipamento.MadisMd0706:
                    return new WatchCommPipe();
                case EquipamentoModelo.TipoEquipamento.ZKSpeedFace:
                    return new ZKPushComunicacao();
                case EquipamentoModelo.TipoEquipamento.RepGenerico:
                    return new RepGenericoComunicacao();
                default:
                    throw new ArgumentException("Equipamento não suportado", "Tipo do Equipamento");
            }
        }
    }
}
