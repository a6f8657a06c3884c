/*
 * Holds one employee record: name, identifier, provisional number, optional numeric password, and
 * master and deleted flags.
 */
namespace Evo
{
    public class DadosFuncionario
    {
        public string Nome { get; set; }
        public string NumeroIdentificador { get; set; }
        public string NumeroProvisorio { get; set; }
        public int? Senha { get; set; }
        public bool Master { get; set; }
        public bool Excluido { get; set; }
    }
}
