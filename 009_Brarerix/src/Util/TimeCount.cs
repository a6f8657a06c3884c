using System;
using System.Threading;

namespace Brarerix.Util
{


	/// <summary>
	/// Millisecond timeout based on DateTime.Now. This follows wall-clock changes, so a clock
	/// adjustment can shorten or lengthen a wait.
	/// </summary>
	public class TimeCount
	{
		private long timerTick;

        /// <summary>
        /// Inicia a contagem de tempo.
		/// </summary>
		public void Inicializar()
		{
			timerTick = System.DateTime.Now.Ticks;
		}

		/// <summary>
		/// Determina se atingiu um tempo limite a partir do momento que chamada a função Inicializar().
		/// </summary>	
		/// <param name="milisegundos">Tempo em milisegundos.</param>
        /// <returns>Retorna true caso o tempo limite tenha sido atingido.</returns>

		public bool VerificarTimeOut(int milisegundos)
		{
			// The sleep keeps polling loops from spinning. Each check therefore takes at least 1
			// ms.
			Thread.Sleep(1);
			long tmpTimer = System.DateTime.Now.Ticks;
			// Ticks are 100 ns, so dividing by 10000 gives ms. For example, 25,000,000 ticks is
			// 2500 ms.
			return ((tmpTimer - timerTick) / 10000) >= milisegundos;
		}
    }
}
