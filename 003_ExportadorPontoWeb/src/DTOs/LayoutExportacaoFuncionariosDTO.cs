/*
 * One field of an employee export layout: its kind (TCampo), its position (Ordem) and a
 * FormatoCampo string.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class LayoutExportacaoFuncionariosDTO
    {
        /// <summary>
        /// Values are explicit and run 0 to 16 with no gaps; the enum is int-backed, unlike the
        /// byte-backed enums of the other layout classes.
        /// </summary>
        public enum TCampo
        {
            NumeroFolha = 0,
            NumeroIdentificador = 1,
            NumeroPisPasep = 2,
            Nome = 3,
            Espacos = 4,
            Sequencia = 5,
            TextoFixo = 6,
            Tabulacao = 7,
            Carteira = 8,
            EmpresaDocumento = 9,
            EmpresaNome = 10,
            HorarioNumero = 11,
            Funcao = 12,
            Departamento = 13,
            Admissao = 14,
            Demissao = 15,
            Observacao = 16
        }

        public int Id { get; set; }

        public int Ordem { get; set; }

        public TCampo TipoCampo { get; set; }

        public string FormatoCampo { get; set; }
    }
}
