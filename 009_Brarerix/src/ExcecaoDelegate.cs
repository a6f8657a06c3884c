using System;

namespace Brarerix
{
    /// <summary>
    /// Delegate de exceções
    /// </summary>
    /// <param name="classeExcecao">Classe da exceção</param>
    /// <param name="msgExcecao">Mensagem da exceção</param>
    public delegate void ExcecaoDelegate(string classeExcecao, string msgExcecao);
}
