/*
 * Short-backed body part identifiers. The right hand runs from thumb to little finger as 0 to 4,
 * the left hand as 5 to 9, and three face entries take 10 to 12. The Dedo-prefixed members only
 * add second names for finger values.
 */
using System.ComponentModel;

namespace Galnelia.Comunicacao
{
	/// <summary>
	/// Because of this layout, value / 5 gives the hand and value % 5 the finger. For example,
	/// IndicadorEsquerdo is 6, giving hand 1 and finger 1. Face values fall outside this scheme,
	/// and the default 0 is PolegarDireito.
	/// </summary>
	public enum TipoDedo : short
	{
		[Description("Polegar Direito")]
		PolegarDireito,
		[Description("Indicador Direito")]
		IndicadorDireito,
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
		Face,
		[Description("Face")]
		BioFace,
		[Description("Face 2")]
		BioFace2,
		/// <summary>
		/// Aliases repeat their target's Description, so a label read through either name gives the
		/// same text.
		/// </summary>
		[Description("Mínimo Direito")]
		DedoLateralDireito = MinimoDireito,
		[Description("Mínimo Esquerdo")]
		DedoLateralEsquerdo = MinimoEsquerdo,
		[Description("Polegar Direito")]
		DedoPolegarDireito = PolegarDireito,
		[Description("Indicador Direito")]
		DedoIndicadorDireito = IndicadorDireito,
		[Description("Médio Direito")]
		DedoMedioDireito = MeioDireito,
		[Description("Anelar Direito")]
		DedoAnelarDireito = AnelarDireito,
		[Description("Polegar Esquerdo")]
		DedoPolegarEsquerdo = PolegarEsquerdo,
		[Description("Indicador Esquerdo")]
		DedoIndicadorEsquerdo = IndicadorEsquerdo,
		[Description("Médio Esquerdo")]
		DedoMedioEsquerdo = MedioEsquerdo,
		[Description("Anelar Esquerdo")]
		DedoAnelarEsquerdo = AnelarEsquerdo
	}
}
