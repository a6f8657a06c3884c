/*
 * Start and stop contract for a server that raises ServidorErro.
 */
using System;

namespace Galnelia.Comunicacao.Interfaces
{
	public interface IServidorEquipamento
	{
		event Action<Exception> ServidorErro;

		void Iniciar();

		void Parar();
	}
}
