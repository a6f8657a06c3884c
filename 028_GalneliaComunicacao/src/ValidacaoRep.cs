using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Checks the REP drivers (Garvedex, Brarerix, Trix) make before sending: the employer's
    /// document and each person's PIS (CPF on the Portaria 671 models).
    /// </summary>
    internal static class ValidacaoRep
    {
        /// <summary>
        /// The document is checked only when the caller cleared NaoValidar.
        /// </summary>
        public static void ConsistirEmpregador(DadosEmpregador empregador)
        {
            if (empregador == null || string.IsNullOrWhiteSpace(empregador.Documento) || string.IsNullOrWhiteSpace(empregador.RazaoSocial))
                throw new ComunicacaoException("Dados do empregador não informados.");

            if (empregador.NaoValidar)
                return;

            string documento = ModuloGeral.RetornarSomenteNumeros(empregador.Documento);
            bool valido = empregador.TipoDeDocumento == DadosEmpregador.TipoDocumento.CPF ? ModuloGeral.ValidarCpf(documento) : ValidarCnpj(documento);

            if (!valido)
                throw new ComunicacaoException("Documento do empregador é inválido");
        }

        public static bool ValidarCnpj(string cnpj)
        {
            if (cnpj.Length != 14 || cnpj.All(x => x == cnpj[0]))
                return false;

            string calculado = cnpj.Substring(0, 12);
            foreach (string pesos in new[] { "543298765432", "6543298765432" })
            {
                int soma = 0;
                for (int i = 0; i < pesos.Length; i++)
                    soma += (calculado[i] - '0') * (pesos[i] - '0');
                calculado += (soma % 11 < 2 ? 0 : 11 - soma % 11).ToString();
            }

            return calculado == cnpj;
        }

        /// <summary>
        /// Blocked people are only removed from the device, so their document is not checked.
        /// </summary>
        public static void ConsistirDocumentos(IEnumerable<DadosPessoa> pessoas, bool usaCpf)
        {
            var invalidas = pessoas.Where(x => x.Estado != DadosPessoa.EstadoPessoa.Bloqueado && !x.Excluido &&
                                               !(usaCpf ? ModuloGeral.ValidarCpf(x.Cpf) : ModuloGeral.ValidarPis(x.Pis))).ToList();
            if (invalidas.Count == 0)
                return;

            var mensagem = new StringBuilder();
            mensagem.AppendLine(usaCpf ? "Pessoas com CPF inválido ou inexistente:" : "Pessoas com PIS inválido ou inexistente:");
            foreach (var pessoa in invalidas)
                mensagem.AppendLine(pessoa.Nome);

            throw new PessoasException(mensagem.ToString());
        }
    }
}
