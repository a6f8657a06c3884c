/*
 * Holds server settings; Porta starts at 7788 until a caller assigns it.
 */
namespace Evo
{
    public class EvoServerOptions
    {
        public int Porta { get; set; } = 7788;
    }
}
