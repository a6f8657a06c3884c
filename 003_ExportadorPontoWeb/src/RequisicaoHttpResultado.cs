/// <summary>
/// Carries one HTTP call's outcome: ComConteudo builds a success holding the body, ComErro sets
/// Erro and a message; RequisicaoHttp may still add the error body to Conteudo.
/// </summary>
public class RequisicaoHttpResultado
{
    public string MensagemErro { get; set; }

    public string Conteudo { get; set; }

    public bool Erro { get; set; }

    public static RequisicaoHttpResultado ComConteudo(string conteudo)
    {
        return new RequisicaoHttpResultado()
        {
            Conteudo = conteudo
        };
    }

    public static RequisicaoHttpResultado ComErro(string mensagemErro)
    {
        return new RequisicaoHttpResultado()
        {
            Erro = true,
            MensagemErro = mensagemErro
        };
    }
}
