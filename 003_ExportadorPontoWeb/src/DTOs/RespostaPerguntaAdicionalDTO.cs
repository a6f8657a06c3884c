/*
 * Three strings: a Resposta with its PerguntaGrupo and PerguntaDescricao; no logic.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class RespostaPerguntaAdicionalDTO
    {
        public string Resposta { get; set; }

        public string PerguntaGrupo { get; set; }

        public string PerguntaDescricao { get; set; }
    }
}
