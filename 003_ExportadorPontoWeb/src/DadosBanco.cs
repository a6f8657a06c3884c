/*
 * Holds the database settings read from bc_config.ini; the enum's first member, Access, is the
 * type used when none is set.
 */
namespace ExportadorPontoWeb
{
    public class DadosBanco
    {
        public string Servidor { get; set; }

        public string NomeBanco { get; set; }

        public string Conexao { get; set; }

        public bool UsaOracleMS { get; set; }

        public TipoBanco TipoDoBanco { get; set; }

        public int Timeout { get; set; } = 120;

        public enum TipoBanco
        {
            Access,
            SQLServer,
            Oracle
        }
    }
}
