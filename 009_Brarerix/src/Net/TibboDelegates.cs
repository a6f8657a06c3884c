/*
 * Declares the callback for each module found and the result enums that Login, Logout and Reboot
 * return.
 */
namespace Brarerix.Net
{
	public delegate void ModuloLocalizadoDelegate(TibboInfo tibboInfo);

	public enum RetornoLoginTibbo
	{
		OK,
		Ocupado,
		SenhaInvalida,
		SemResposta
	}

	public enum RetornoLogoutTibbo
	{
		OK,		
		Rejeitado,
		SemResposta
	}

	public enum RetornoRebootTibbo
	{
		OK,
		Rejeitado,
		SemResposta
	}
}
