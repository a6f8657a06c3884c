/*
 * Numeric privilege codes written into device user records.
 */
namespace Galnelia.Comunicacao.Classes.Equipamentos.ZK
{
    public partial class ZKPushComunicacao
    {
        public enum TPrivilegio
        {
            CommonUser = 0,
            SuperAdministrator = 14,
        }
    }
}
