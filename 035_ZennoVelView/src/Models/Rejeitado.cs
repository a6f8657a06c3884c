/*
 * Holds an employee that the device refused, with the reason in Motivo.
 */
namespace ZennoVel.View.Models
{
    public class Rejeitado
    {
        public string NumeroIdentificador { get; set; }

        public string Nome { get; set; }

        public string Pis { get; set; }

        public string Motivo { get; set; }

    }
}
