/*
 * A node in a tree of structures that points to its parent by EstruturaPaiDescricao, a description
 * string, rather than by object.
 */
using System.Collections.Generic;

namespace ExportadorPontoWeb.DTOs
{
    public class EstruturaDTO
    {
        public string Descricao { get; set; }

        public string EstruturaPaiDescricao { get; set; }

        public List<EstruturaFuncionarioDTO> Responsaveis { get; set; }

        public List<EstruturaFuncionarioDTO> FuncionariosVinculados { get; set; }

        /// <summary>
        /// Used for both Responsaveis and FuncionariosVinculados, each identified only by
        /// NumeroPis.
        /// </summary>
        public class EstruturaFuncionarioDTO
        {
            public string NumeroPis { get; set; }
        }
    }
}
