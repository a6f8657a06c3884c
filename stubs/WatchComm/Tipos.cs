// Stand-in for the clock maker's WatchComm SDK: its enums, messages and records, with the member names that 021 and 032 use
// (where the two spell a value differently, the second name is an alias of the same number).
using System;

namespace org.cesar.dmplight.watchComm.api
{
    public enum WatchProtocolType
    {
        PROTOCOL_MODEL_910, PROTOCOL_MODEL_910_V2, PROTOCOL_MODEL_909, PROTOCOL_MODEL_568, REP_3ID, REP_LI, Mini_64_REP,
        PrintPointIIType, PrintPointIIITypeMXP, REPPrintPointIIITypeMXP
    }

    public enum WatchConnectionType { Cable, RepTcpipConnectionServer }

    public class WatchProtocol
    {
        public WatchProtocolType Type { get; internal set; }
    }

    /// <summary>Address of the clock; the timeout is kept for the connection it makes.</summary>
    public class TCPComm
    {
        public string Ip { get; }
        public int Port { get; }
        public int TimeOut { get; private set; }

        public TCPComm(string ip, int port)
        {
            Ip = ip;
            Port = port;
        }

        public void SetTimeOut(int milissegundos) => TimeOut = milissegundos;
    }

    public class DeviceConnectionException : Exception
    {
        public DeviceConnectionException(string message) : base(message) { }
    }
}

namespace org.cesar.dmplight.watchComm.business
{
    public enum EmployeerType { EmployeerTypeCNPJ = 1, EmployeerTypeCPF = 2, CNPJ = 1, CPF = 2 }

    public enum MRPStateType
    {
        MRPStateTypeNormal, MRPStateTypeInitializing, MRPStateTypeError, MRPStateTypeWithoutEmployer, MRPStayeTypeWithoutReal,
        CL_MCS_NORMAL = 0, CL_MCS_MRPInitializing = 1, CL_MCS_MRPError = 2, CL_MRP_NO_EMPLOYER = 3, CL_MRP_NO_ACTIVATION = 4
    }

    public enum REPStateType { REPStateTypeNormal, REPStateTypeMaintenance, Normal = 0, Maintenance = 1 }

    public enum BobbinStateType
    {
        BobbinStateTypeNormal, BobbinStateTypeSmallPaper, BobbinStateTypeVerySmallPaper, BobbinStateTypeWithoutPaper,
        BobbinOK = 0, BobbinLittlePaper = 1, BobbinNoPaper = 3
    }

    public enum AlimentationType { AlimentationTypeAC, AlimentationTypeBattery, AC = 0, Bateria = 1 }
    public enum AFDGenerationType { AFDGenerationNo, AFDGenerationYes, Enabled = 1 }
    public enum RIMGenerationType { RIMGenerationNo, RIMGenerationYes, Enabled = 1 }
    public enum InquiryFingerPrintType { InquiryFingerPrintTypeAll, All = 0 }
    public enum InquiryCredentialListSearchType { InquiryCredentialListSearchTypeAll, ReadAll = 0 }
    public enum ParcialConfigurationType { ADV_TimeStartDate, ADV_AdvanceSize, ADV_PaperCut }

    public enum EConfigurationType
    {
        DST_TimeStartDate, PRN_AdvanceSize, PRN_PaperCut,
        AuthEnabled_Keyboard_Cracha_Biometria, Auth_Keyboard_Cracha_Biometria_Access, Auth_Keyboard_Cracha_Biometria_Authentication,
        AuthEnabled_Card_Cracha_Biometria, Auth_Card_Cracha_Biometria_Access, Auth_Card_Cracha_Biometria_Authentication,
        AUTH_BiometricModule_Type, AuthEnabled_Identification_Biometric, AUTH_Identification_Biometric_Set_Authentication_Type
    }

    public enum EfingerPrintSensor { EfingerPrintSensorDigitalPersona = 1, EfingerPrintSensorSuprema = 2 }
    public enum EBiometricSensorType { EBiometricSensorTypeNoSensor, EBiometricSensorTypeDigitalPersona, EBiometricSensorTypeSuprema }
    public enum EFirmwareType { EFirmwareTypeMiniREPDigitalPersona, EFirmwareTypeMiniREPSuprema }

    public enum EFingerPrintType
    {
        EFingerPrintTypeLeftFront1 = 1, EFingerPrintTypeLeftFront2, EFingerPrintTypeLeftFront3, EFingerPrintTypeRightFront4, EFingerPrintTypeRightFront5,
        EFingerPrintTypeRightFront6, EFingerPrintTypeLeftLat7, EFingerPrintTypeLeftLat8, EFingerPrintTypeRightLat9, EFingerPrintTypeRightLat10,
        LeftThumb = 1, LeftIndicator = 2, LeftTop = 3, RightThumb = 4, RightIndicator = 5, RightTop = 6,
        LeftLittle = 7, LeftRing = 8, RightLittle = 9, RightRing = 10
    }

    /// <summary>One record of the clock's MRP (its AFD line): NSR with nine digits.</summary>
    public class MRPRecord
    {
        public string NSR { get; set; }
    }

    /// <summary>A marking point (AFD type 3).</summary>
    public class MRPRecord_RegistrationMarkingPoint : MRPRecord
    {
        public DateTime DateTimeMarkingPoint { get; set; }
        public string Pis { get; set; }
    }
}

namespace org.cesar.dmplight.watchComm.impl.printpoint
{
    // The numbers follow the order of 028's WatchCommConfiguracao enums, which 032 converts to and from.
    public enum EPrintPointAdvanceSizeType
    {
        EPrintPointAdvanceSizeTypeShort, EPrintPointAdvanceSizeTypeMedium, EPrintPointAdvanceSizeTypeLarge,
        Short = 0, Average = 1, Long = 2
    }

    public enum EPrintPointCutType { EPrintPointCutTypeCOC, EPrintPointCutTypeTC, PartialCut = 0, TotalCut = 1 }
    public enum EPrintPointAccessType { EPrintPointAccessTypeCredential, EPrintPointAccessTypePIS, Credenciais = 0 }

    public enum EPrintPointAuthenticationType
    {
        EPrintPointAuthenticationTypeNo, EPrintPointAuthenticationTypeOnlyPassword, EPrintPointAuthenticationTypeOnlyBio,
        EPrintPointAuthenticationTypeBioPasswordOr, EPrintPointAuthenticationTypeBioPlus,
        NaoPossuiAutenticacao = 0, ApenasSenha = 1, ApenasBiometria = 2, BiometriaOuSenha = 3, BiometriaeSenha = 4
    }

    public enum EPrintPointBiometricAuthenticationType
    {
        EPrintPointBiometricAuthenticationTypeFull, EPrintPointBiometricAuthenticationTypePartial, AllTime = 0, PartialTime = 1
    }

    public enum EPrintPointAuthenticationTypeIdentification
    {
        EPrintPointAuthenticationTypeIdentificationNo, EPrintPointAuthenticationTypeIdentificationOnlyPassword,
        NaoPedeAutenticacao = 0, ApenasSenha = 1
    }

    public enum EPrintPointSmartCardUseType
    {
        EPrintPointSmartCardUseTypeNo, EPrintPointSmartCardUseTypeReadID, EPrintPointSmartCardUseTypeReadRegistration,
        DoNotUse = 0, UseForCardID = 1, UseForRegistrationNumber = 2
    }

    public enum EPrintPointEncryptionType
    {
        EPrintPointEncryptionTypeNO, EPrintPointEncryptionType8Cipher, EPrintPointEncryptionType12Cipher,
        NoCryptography = 0, CriptographyWith8Digits = 1, CriptographyWith12Digits = 2
    }

    public enum EPrintPointPersonalizationType
    {
        EPrintPointPersonalizationTypeNO, EPrintPointPersonalizationTypeMegaPoint, EPrintPointPersonalizationTypeMicroPoint,
        DoNotUse = 0, Megapoint = 1, Micropoint = 2
    }
}

namespace org.cesar.dmplight.watchComm.impl.printpoint.business
{
    using org.cesar.dmplight.watchComm.business;
    using org.cesar.dmplight.watchComm.impl.printpoint;

    /// <summary>The clock's status. Its fixed part (readers, serials, capacities, printer) is stored with the clock.</summary>
    public class PrintPointStatusMessage
    {
        public DateTime DataAndTime { get; set; }
        public DateTime DSTStart { get; set; }
        public DateTime DSTEnd { get; set; }
        public bool Enabled_2Of5Intercalary { get; set; }
        public bool Enabled_2of5Dimep { get; set; }
        public bool Enabled_3Of9 { get; set; }
        public bool Enabled_MagneticDIMEP { get; set; }
        public bool Enabled_ABA { get; set; }
        public bool Enabled_Wiegand26Bits { get; set; }
        public bool Enabled_Wiegand35Bits { get; set; }
        public bool Enabled_SpecialWiegand32Bits { get; set; }
        public EPrintPointSmartCardUseType SmartCardUseType { get; set; }
        public int SmartCardSector { get; set; }
        public int SmartCardBlock { get; set; }
        public int SmartCardOffSet { get; set; }
        public int SmartCardDigitsNumber { get; set; }
        public string Format_2Of5Intercalary { get; set; }
        public string Format_2of5Dimep { get; set; }
        public string Format_3Of9 { get; set; }
        public string Format_MagneticDIMEP { get; set; }
        public string Format_ABA { get; set; }
        public string Format_Wiegand26Bits { get; set; }
        public string Format_Wiegand35Bits { get; set; }
        public string Format_Wiegand37Bits { get; set; }
        public string Format_SmartCard { get; set; }
        public EPrintPointEncryptionType EncryptionType { get; set; }
        public string Vector1 { get; set; }
        public string Vector2 { get; set; }
        public string Checker1 { get; set; }
        public string Checker2 { get; set; }
        public bool SpecialFormatMagneticDimep1 { get; set; }
        public bool SpecialFormatABA1 { get; set; }
        public EPrintPointPersonalizationType PersonalizationType { get; set; }
        public int PersonalizationDigitsNumber { get; set; }
        public int PersonalizationCode { get; set; }
        public bool Card_Enabled { get; set; }
        public EPrintPointAccessType Card_AccessType { get; set; }
        public EPrintPointAuthenticationType Card_AuthenticationType { get; set; }
        public bool KeyBoard_Enabled { get; set; }
        public EPrintPointAccessType KeyBoard_AccessType { get; set; }
        public EPrintPointAuthenticationType KeyBoard_AuthenticationType { get; set; }
        public bool Identification_Enabled { get; set; }
        public EPrintPointAuthenticationTypeIdentification Identification_AuthenticationTypeIdentification { get; set; }
        public EPrintPointBiometricAuthenticationType Authentication { get; set; }
        public int EmployeesCapacity { get; set; }
        public int EmployeesOccupation { get; set; }
        public int CredentialsCapacity { get; set; }
        public int CredentialsOccupation { get; set; }
        public int BiometricModuleCapacity { get; set; }
        public int FingerPrintCapacity { get; set; }
        public int FingerPrintOccupation { get; set; }
        public int MRPOccupationInClustersPercentage { get; set; }
        public string FinallyNSR { get; set; }
        public string TotalRecordsPoint { get; set; }
        public string RecordsPointToCollect { get; set; }
        public int MasterCapacity { get; set; }
        public int MasterOccupation { get; set; }
        public string SerialNumber { get; set; }
        public string SerialNumberPlate { get; set; }
        public string MRPSerialNumber { get; set; }
        public string MRPSealNumber { get; set; }
        public string FirmwareVersion { get; set; }
        public string MRPFirmwareVersion { get; set; }
        public string MACAddress { get; set; }
        public EPrintPointAdvanceSizeType PrinterAdvanceSize { get; set; }
        public EPrintPointCutType PrinterCutType { get; set; }
        public BobbinStateType BobbinState { get; set; }
        public MRPStateType MRPState { get; set; }
        public REPStateType REPState { get; set; }
        public bool InMaintenance { get; set; }
        public bool HasMarkingPoints { get; set; }
        public bool HasNewFingerprints { get; set; }
        public AFDGenerationType AFDGeneration { get; set; }
        public RIMGenerationType RIMGeneration { get; set; }
        public AlimentationType AlimentationType { get; set; }
        public EBiometricSensorType BiometricSensor { get; set; }
        public EFirmwareType FirmwareType { get; set; }
    }

    public class PrintPointLiStatusMessage
    {
        public int RecordsCapacity { get; set; }
        public int RecordsTotal { get; set; }
        public int FingerprintCapacity { get; set; }
        public int FingerprintOccupation { get; set; }
        public int UsersCapacity { get; set; }
        public int UserOccupation { get; set; }
        public int MasterOccupation { get; set; }
        public int PasswordOccupation { get; set; }
        public string FirmwareVersion { get; set; }
        public string MRPVersion { get; set; }
    }

    public class PrintPointEmployerMessage
    {
        public EmployeerType EmployerType { get; set; }
        public string CPF_CNPJ { get; set; }
        public string CEI { get; set; }
        public string Name { get; set; }
        public string Address { get; set; }
    }
}

namespace org.cesar.dmplight.watchComm.impl.printpoint
{
    using org.cesar.dmplight.watchComm.business;

    public class PrintPointEmployee
    {
        public string Pis { get; set; }
        public string Name { get; set; }
        /// <summary>"0" when the employee has no password.</summary>
        public string Password { get; set; }
    }

    /// <summary>An employee of a REP LI, which numbers its users.</summary>
    public class PrintPointLiEmployee : PrintPointEmployee
    {
        public int EmployeeID { get; set; }
    }

    public class PrintPointCredential
    {
        public string Credential { get; set; }
        public string Pis { get; set; }
    }

    public class PrintPointFingerPrintMessage
    {
        public string PIS { get; set; }
        public string FingerPrint { get; set; }
        public EFingerPrintType FingerprintTypeOne { get; set; }
        public EFingerPrintType FingerprintTypeTwo { get; set; }
        public EfingerPrintSensor FingerPrintSensor { get; set; }
    }
}
