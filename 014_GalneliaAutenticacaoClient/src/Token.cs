/*
 * Fields copied from the /Token reply; ExpiresIn holds expires_in as given.
 */
namespace Galnelia.Autenticacao.Client
{
    public class Token
    {
        public string TokenType { get; set; }
        public string AccessToken { get; set; }
        public string RefreshToken { get; set; }
        public int ExpiresIn { get; set; }
    }
}
