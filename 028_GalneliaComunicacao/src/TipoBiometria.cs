/*
 * Byte-backed identifiers for biometric reader types, most labelled through a Description
 * attribute. Members take implicit values 0 to 39 in declaration order, and a closing block adds
 * aliases that reuse earlier values. Several distinct values share one label, so mapping text back
 * to a value is ambiguous.
 */
using System.ComponentModel;

namespace Galnelia.Comunicacao
{
	public enum TipoBiometria : byte
	{
		[Description("Suprema")]
		Suprema,
		[Description("Futronic")]
		Futronic,
		[Description("LC")]
		LC,
		[Description("Nitgen")]
		Nitgen,
		[Description("Lumidigm")]
		Lumidigm,
		[Description("B1000")]
		B1000,
		[Description("FPC2020")]
		FPC2020,
		[Description("Verde")]
		Verde,
		[Description("Sagem")]
		Sagem,
		[Description("Suprema Verde")]
		SupremaVerde,
		[Description("Suprema")]
		SupremaWatchComm,
		[Description("Fingerprint")]
		ZPMFingerprint,
		[Description("Suprema")]
		ZPMSuprema,
		[Description("Nitgen")]
		ZPMNitgen,
		[Description("CAMA")]
		ZPMCAMA,
		[Description("Sagem")]
		ZPMSagem,
		[Description("Innovatrics")]
		Innovatrics,
		[Description("BioWeb")]
		BioWeb,
		[Description("F1000")]
		F1000,
		[Description("ZK")]
		ZK,
		[Description("Control ID")]
		ControlIDFacial,
		[Description("Rw Tech")]
		RWTech,
		[Description("Rw Tech Blue 671")]
		RWTechBlue671,
		/// <summary>
		/// These members carry no Description. Values are positional, so inserting a member above
		/// shifts every later one; Garvedex is 23 only because 23 members precede it.
		/// </summary>
		Garvedex,
		GarvedexManual,
		ControlId,
		ControlIdFace,
		ControlIdIdFace,
		Topdata,
		Topdata2,
		Rw,
		MadisMDL,
		IrisKingAndBio4,
		FutronicSensorE,
		Bio5,
		BioFaceInnerFace,
		Digitalpersona,
		FingerPrint,
		Digital,
		Facial,
		/// <summary>
		/// Each alias shares its target's number and copies its Description. Enum.ToString on such
		/// a value may return either name, for example 11 here.
		/// </summary>
		[Description("Fingerprint")]
		ZPM1 = ZPMFingerprint,
		[Description("Suprema")]
		ZPM2 = ZPMSuprema,
		[Description("Nitgen")]
		ZPM3 = ZPMNitgen,
		[Description("CAMA")]
		ZPM4 = ZPMCAMA,
		[Description("Sagem")]
		ZPM5 = ZPMSagem,
		[Description("LC")]
		LCOptics = LC,
		[Description("Suprema")]
		BioMini = Suprema,
		[Description("Suprema Verde")]
		BioMiniAdvanced = SupremaVerde,
		[Description("Innovatrics")]
		IDBio = Innovatrics,
		/// <summary>
		/// Sits at the byte maximum, clear of the implicit sequence. Default(TipoBiometria) is 0,
		/// the first member, not Nenhum.
		/// </summary>
		[Description("Nenhum")]
		Nenhum = 255
	}
}
