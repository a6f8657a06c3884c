/*
 * Process-wide static boolean settings readable and writable from anywhere; each starts false.
 */
namespace Evo
{
    public static class VariaveisComunicacao
    {
        public static bool AgendaEnvioDataHora { get; set; }
        public static bool AgendaEnvioFuncionarios { get; set; }
        public static bool AgendaRecebimentoRegistros { get; set; }
        public static bool SegundoPlano { get; set; }
    }
}
