/*
 * Describes one person to send to equipment: identity documents, identifier, state, schedule and
 * level ids, biometrics, password and flags.
 */
using System;
using System.Collections.Generic;
using Galnelia.Comunicacao;

namespace Galnelia.Comunicacao
{
    public class DadosPessoa
    { 
        public enum EstadoPessoa : byte
        {
            Bloqueado,
            Livre,
            PorHorario,
            Inativo,
            NaoIncluido,
            Atualizar,
            /// <summary>
            /// Ativo shares the value 1 with Livre, so a stored 1 may read back under either name.
            /// </summary>
            Ativo = Livre
        }

        public int Id { get; set; }
        public String Nome { get; set; }      
        public String Pis { get; set; }
        public String Cpf { get; set; }
        public String NumeroIdentificador { get; set; }            
        public Boolean VerificarBiometria { get; set; }
        public Boolean Excluido { get; set; }
        public EstadoPessoa Estado { get; set; }
        public int? HorarioId { get; set; }
        public String HorarioDescricao { get; set; }
        public int? NivelId { get; set; }
        /// <summary>
        /// The property is virtual so a derived type can override it. Both null and an empty list
        /// are possible values.
        /// </summary>
        public virtual List<Galnelia.Comunicacao.DadosPessoaBiometria> Biometrias { get; set; }
        /// <summary>
        /// The password is a nullable number here, while DadosRB1.Funcionario.Senha is a string, so
        /// moving it between the two needs a conversion.
        /// </summary>
        public int? Senha { get; set; }
        public bool Master { get; set; }
        public bool TemFoto { get; set; }
        public string NumeroProvisorio { get; set; }
        public bool BloquearRegistroPontoTeclado { get; set; }
    }
}
