/*
 * Carries two capability flags of a device model.
 */
namespace ZennoVel.View.Models
{
    public class EquipamentoModelo
    {
        public bool EhRep { get; set; }

        public bool ObrigaCpf { get; set; }
    }
}
