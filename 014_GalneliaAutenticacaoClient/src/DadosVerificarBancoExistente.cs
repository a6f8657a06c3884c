/*
 * Reply of both VerificarBancoExistente overloads, filled field by field from a JObject rather
 * than by the deserializer.
 */
using Newtonsoft.Json;

namespace Galnelia.Autenticacao.Client
{
    public class DadosVerificarBancoExistente
    {
        public string Erro { get; set; }
        public int Tipo { get; set; }
        public string Nome { get; set; }
        public string Identificador { get; set; }
        public TipoPlano Plano { get; set; }
        public string Documento { get; set; }
        public string ConfigEspecial { get; set; }

        /// <summary>
        /// Same numbers as DadosContaBanco.TipoPlano; the byte read from plano is cast straight to
        /// this enum.
        /// </summary>
        public enum TipoPlano : byte
        {
            Basic = 0,
            Pro = 1,
            Ultimate = 2,
            Corporate = 3
        }
    }
}
