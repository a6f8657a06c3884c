/*
 * Byte release modes; the default, 0, is Bloqueado.
 */
namespace Galnelia.Comunicacao
{
	public enum TipoLiberacao : byte
	{
		Bloqueado,
		Livre,
		PorHorario
	}
}
