/*
 * Extends IEquipamento with a time-zone id lookup and explicit DateTime transfer.
 */
using System;

namespace Galnelia.Comunicacao
{
	public interface IEquipamentoRepP : IEquipamento
	{
		int BuscarFusoHorarioId(string configuracao);

		void EnviarDataHora(DadosEquipamento dadosEquipamento, DateTime dataHora);

		DateTime ReceberDataHora(DadosEquipamento dadosEquipamento);
	}
}
