/*
 * Describes one field of a calculation export layout: its position (Ordem), its kind (Campo) and a
 * Configuracao string. Field kinds have two numberings: TipoCampo, which Campo uses, and
 * TipoCampoPonto4, which shares most names but not all numbers.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class LayoutExportacaoCalculoItemDTO
    {
        /// <summary>
        /// Byte-backed, with values 0 to 28 in declaration order.
        /// </summary>
        public enum TipoCampo : byte
        {
            Cabecalho = 0,
            CodigoEvento = 1,
            ContadorSequencialFolga = 2,
            DataInicio = 3,
            DataFim = 4,
            Espacos = 5,
            HorasInteiro = 6,
            HorasDecimal = 7,
            HorasMinutos = 8,
            NumeroFolha = 9,
            Rodape = 10,
            TextoFixo = 11,
            ValorInteiro = 12,
            ValorDecimal = 13,
            ValorHorasInteiro = 14,
            ValorHorasDecimal = 15,
            CodigoFiltro1 = 16,
            CodigoFiltro2 = 17,
            NIdentificador = 18,
            TipoEvento = 19,
            ContadorPorFuncionarios = 20,
            NFolhaEmpresa = 21,
            PIS = 22,
            CPF = 23,
            NFolhaDepartamento = 24,
            DataEvento = 25,
            NomeFuncionario = 26,
            DepartamentoFuncionario = 27,
            FuncaoFuncionario = 28
        }

        /// <summary>
        /// Some names sit at other numbers: DataInicio/DataFim, HorasInteiro/HorasDecimal,
        /// ValorInteiro/ValorDecimal and ValorHorasInteiro/ValorHorasDecimal are swapped.
        /// CodigoCentroCusto at 26 also shifts the last three names up by one. Convert between the
        /// enums by name: a numeric cast of TipoCampo.DataInicio (3) gives TipoCampoPonto4.DataFim.
        /// </summary>
        public enum TipoCampoPonto4
        {
            Cabecalho = 0,
            CodigoEvento = 1,
            ContadorSequencialFolga = 2,
            DataInicio = 4,
            DataFim = 3,
            Espacos = 5,
            HorasInteiro = 7,
            HorasDecimal = 6,
            HorasMinutos = 8,
            NumeroFolha = 9,
            Rodape = 10,
            TextoFixo = 11,
            ValorInteiro = 13,
            ValorDecimal = 12,
            ValorHorasInteiro = 15,
            ValorHorasDecimal = 14,
            CodigoFiltro1 = 16,
            CodigoFiltro2 = 17,
            NIdentificador = 18,
            TipoEvento = 19,
            ContadorPorFuncionarios = 20,
            NFolhaEmpresa = 21,
            PIS = 22,
            CPF = 23,
            NFolhaDepartamento = 24,
            DataEvento = 25,
            NomeFuncionario = 27,
            DepartamentoFuncionario = 28,
            FuncaoFuncionario = 29,
            CodigoCentroCusto = 26
        }

        public int Ordem { get; set; }

        public int LayoutExportacaoCalculoId { get; set; }

        public TipoCampo Campo { get; set; }

        public string Configuracao { get; set; }
    }
}
