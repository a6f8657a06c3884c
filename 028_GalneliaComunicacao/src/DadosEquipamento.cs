/*
 * Describes one equipment: its address, model, communication and system types, raw configuration
 * text and switches for automatic sending and receiving. DadosRecebimentoRegistro adds where
 * received records are written and whether a header and footer are included.
 */
using System;

namespace Galnelia.Comunicacao
{
    public class DadosEquipamento
    {
        public int Id { get; set; }
        public String Descricao { get; set; }
        public String Ip { get; set; }
        public EquipamentoModelo.TipoEquipamento Tipo { get; set; }
        public String Configuracao { get; set; }
        public EquipamentoModelo.TipoComunicacao TipoDeComunicacao { get; set; }
        public String NomeComputador { get; set; }
        /// <summary>
        /// This is a plain flag with no link to the Configuracao text, so callers must keep the two
        /// consistent.
        /// </summary>
        public Boolean RecebeuConfiguracao { get; set; }    
        public String VersaoServicoComunicacao { get; set; }
        public Boolean IdentificarIPAutomaticamenteRedeLocal { get; set; }
        public Boolean DesativarEnvioAutomatico { get; set; }
        public Boolean DesativarRecebimentoAutomatico { get; set; }
        public String CaminhoArquivosComunicacaoUSB { get; set; }
        public EquipamentoModelo.TipoSistema TipoSistema { get; set; }
        /// <summary>
        /// This is a reference property, so it is null unless a caller assigns it.
        /// </summary>
        public DadosRecebimentoRegistro DadosRecebimentoRegistro { get; set; }
        public Boolean ComunicarEmModoRepP { get; set; }
    }

    public class DadosRecebimentoRegistro
    {
        public string Caminho { get; set; }

        public bool IncluirCabecalhoRodape { get; set; }
    }
}
