using System.ComponentModel;

namespace Galnelia.Comunicacao
{
	/// <summary>
	/// Values 0 to 9 are fingers, right hand first from thumb to little finger, then the left hand;
	/// Face is 10.
	/// </summary>
	public enum TipoDedo : short
	{
		[Description("Polegar Direito")]
		PolegarDireito,
		[Description("Indicador Direito")]
		IndicadorDireito,
		/// <summary>
		/// The Description reads "Médio", but the member name is MeioDireito.
		/// </summary>
		[Description("Médio Direito")]
		MeioDireito,
		[Description("Anelar Direito")]
		AnelarDireito,
		[Description("Mínimo Direito")]
		MinimoDireito,
		[Description("Polegar Esquerdo")]
		PolegarEsquerdo,
		[Description("Indicador Esquerdo")]
		IndicadorEsquerdo,
		[Description("Médio Esquerdo")]
		MedioEsquerdo,
		[Description("Anelar Esquerdo")]
		AnelarEsquerdo,
		[Description("Mínimo Esquerdo")]
		MinimoEsquerdo,
		[Description("Face")]
		Face
	}
}
