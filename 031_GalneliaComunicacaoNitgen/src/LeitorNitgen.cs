/*
 * Drives a fingerprint reader through the NBioBSP SDK. It checks whether a device can be opened,
 * and it captures one fingerprint, optionally matching it against a stored template, before
 * returning the template, quality score and a JPEG image. The public CapturarDigital creates fresh
 * handles and an exporter, then runs the private steps in a fixed order: the capture fills the two
 * handle fields, the optional match reads the captured handle, and the template, quality and image
 * readers all work from those same handles. Every SDK error becomes a LeitorBiometricoException
 * carrying the SDK's error description, so any failed step stops the whole capture.
 */
using Newtonsoft.Json;
using NITGEN.SDK.NBioBSP;
using System;
using System.Runtime.InteropServices;

namespace Galnelia.Comunicacao.Nitgen
{
    public class LeitorNitgen
    {
        /// <summary>
        /// Handle to the captured fingerprint record; written by the private capture step and read
        /// by template export, matching and the quality header.
        /// </summary>
        private NBioAPI.Type.HFIR m_ponteiroDadosCaptura = null;
        /// <summary>
        /// Handle handed to the capture call as audit data and later turned into a raw image by
        /// ExtrairImagem.
        /// </summary>
        private NBioAPI.Type.HFIR m_ponteiroBiometria = null;

        #region Serviço de Conversão de Imagem do Nitgen [DLL]
        /// <summary>
        /// Native converter from a raw image buffer to JPEG, writing into a caller-supplied buffer
        /// and reporting the written length through nJpgBufLen.
        /// </summary>
        [DllImport("NImgConv.dll", EntryPoint = "NBioAPI_ImgConvRawToJpgBuf")]
        private static extern uint NBioAPI_ImgConvRawToJpgBuf(
        Byte[] lpRawBuffer,
        UInt32 nWidth,
        UInt32 nHeight,
        int nQuality,
        Byte[] lpJpgBuffer,
        out int nJpgBufLen);
        #endregion

        private NBioAPI m_hamsterNitgen
        {
            get;
            set;
        }

        private NBioAPI.Export m_exportarBiometria
        {
            get;
            set;
        }

        public LeitorNitgen()
        {
            m_hamsterNitgen = new NBioAPI();
        }

        /// <summary>
        /// Opens and at once closes the device with automatic device selection; the result is only
        /// whether the open succeeded, and the close result is ignored.
        /// </summary>
        public bool BuscarEstadoConexaoHamster()
        {
            bool conexaoPossivel = m_hamsterNitgen.OpenDevice(NBioAPI.Type.DEVICE_ID.AUTO) == NBioAPI.Error.NONE;
            m_hamsterNitgen.CloseDevice(NBioAPI.Type.DEVICE_ID.AUTO);

            return conexaoPossivel;
        }

        /// <summary>
        /// Only the first entry of templateComparar is used, and null or empty means no match
        /// check. A mismatch throws before any data is gathered, so a result comes back only for a
        /// matching or unchecked finger.
        /// </summary>
        public DadosPessoaBiometria CapturarDigital(params Byte[][] templateComparar)
        {
            // New handles and a new exporter on each call, so nothing from an earlier capture is
            // carried over.
            m_ponteiroDadosCaptura = new NBioAPI.Type.HFIR();
            m_ponteiroBiometria = new NBioAPI.Type.HFIR();
            m_exportarBiometria = new NBioAPI.Export(m_hamsterNitgen);

            DadosPessoaBiometria dados = new DadosPessoaBiometria { Tipo = TipoBiometria.FingerPrint };

            CapturarDigital();
            // Must run after the capture, because matching reads the captured handle.
            CompararTemplateDigitais(templateComparar);

            dados.Template = ObterTemplateParaSalvar();
            dados.Qualidade = ExtrairQualidadeDigital();
            dados.Imagem = ExtrairImagem();

            return dados;
        }

        private Byte[] ExtrairImagem()
        {
            uint Ret;
            NBioAPI.Export.EXPORT_AUDIT_DATA exportData;

            Ret = m_exportarBiometria.NBioBSPToImage(m_ponteiroBiometria, out exportData);
            if (Ret != NBioAPI.Error.NONE)
                throw new LeitorBiometricoException("Não foi possível obter a imagem do hamster. (" + NBioAPI.Error.GetErrorDescription(Ret) + ")");

            byte[] jpgBuffer = new byte[179999];
            Int32 jpgbufferlen;
            // Converts the first image of the first audit entry, using the width and height the
            // export reported, at JPEG quality 75.
            Ret = NBioAPI_ImgConvRawToJpgBuf(
                exportData.AuditData[0].Image[0].Data,
                exportData.ImageWidth,
                exportData.ImageHeight,
                75,
                jpgBuffer,
                out jpgbufferlen);

            if (Ret != NBioAPI.Error.NONE)
                throw new LeitorBiometricoException("Não foi possível obter a imagem do hamster. (" + NBioAPI.Error.GetErrorDescription(Ret) + ")");

            return jpgBuffer;
        }

        private byte[] ObterTemplateParaSalvar()
        {
            uint Ret;
            NBioAPI.Export.EXPORT_DATA ExportData;

            // Exports the capture in FIM01_HV format, the same format CompararTemplateDigitais
            // imports, so a saved template can later be sent back for matching.
            Ret = m_exportarBiometria.NBioBSPToFDx(m_ponteiroDadosCaptura, out ExportData, NBioAPI.Type.MINCONV_DATA_TYPE.MINCONV_TYPE_FIM01_HV);
            if (Ret != NBioAPI.Error.NONE)
                throw new LeitorBiometricoException("Não foi possível obter a template da digital capturada. (" + NBioAPI.Error.GetErrorDescription(Ret) + ")");

            // Only the first template of the first finger is kept.
            return ExportData.FingerData[0].Template[0].Data;
        }

        private void CompararTemplateDigitais(byte[][] templateComparar)
        {
            // Null and empty arrays both mean there is nothing to compare.
            if ((templateComparar?.Length ?? 0) < 1)
                return;

            uint Ret;

            NBioAPI.Type.HFIR hDigitalCompare;
            // Imports the stored template as a verify-purpose record so it can be matched against
            // the new capture.
            Ret = m_exportarBiometria.FDxToNBioBSP(templateComparar[0], NBioAPI.Type.MINCONV_DATA_TYPE.MINCONV_TYPE_FIM01_HV, NBioAPI.Type.FIR_PURPOSE.VERIFY, out hDigitalCompare);
            if (Ret != NBioAPI.Error.NONE)
                throw new LeitorBiometricoException("Não foi possível comparar as digitais capturadas. (" + NBioAPI.Error.GetErrorDescription(Ret) + ")");

            bool Result;
            Ret = m_hamsterNitgen.VerifyMatch(m_ponteiroDadosCaptura, hDigitalCompare, out Result, null);
            // An SDK error during matching is reported with the same message as a mismatch.
            if (Ret != NBioAPI.Error.NONE || !Result)
                throw new LeitorBiometricoException("As digitais não conferem.");
        }

        private void CapturarDigital()
        {
            // The invisible style keeps the SDK from showing its own capture window.
            NBioAPI.Type.WINDOW_OPTION WindowOption = new NBioAPI.Type.WINDOW_OPTION()
            {
                Option2 = new NBioAPI.Type.WINDOW_OPTION_2(),
                WindowStyle = NBioAPI.Type.WINDOW_STYLE.INVISIBLE
            };

            uint Ret = m_hamsterNitgen.OpenDevice(NBioAPI.Type.DEVICE_ID.AUTO);
            if (Ret != NBioAPI.Error.NONE)
                throw new LeitorBiometricoException("Não foi possível inicializar a comunicação com o leitor biométrico. (" + NBioAPI.Error.GetErrorDescription(Ret) + ")");

            // Waits on the reader; on success it fills m_ponteiroDadosCaptura, and
            // m_ponteiroBiometria receives the audit data.
            Ret = m_hamsterNitgen.Capture(NBioAPI.Type.FIR_PURPOSE.VERIFY, out m_ponteiroDadosCaptura, -1, m_ponteiroBiometria, WindowOption);
            if (Ret != NBioAPI.Error.NONE)
                throw new LeitorBiometricoException("Houve um erro ao capturar a digital. (" + NBioAPI.Error.GetErrorDescription(Ret) + ")");

            // A failed close also aborts the call, even though the fingerprint was already
            // captured.
            Ret = m_hamsterNitgen.CloseDevice(NBioAPI.Type.DEVICE_ID.AUTO);
            if (Ret != NBioAPI.Error.NONE)
                throw new LeitorBiometricoException("Não foi possível finalizar a comunicação com o leitor biométrico. (" + NBioAPI.Error.GetErrorDescription(Ret) + ")");
        }

        private int ExtrairQualidadeDigital()
        {
            uint Ret;
            NBioAPI.Type.FIR_HEADER Header;
            // The quality score is read from the header of the captured record, not computed from
            // the image.
            Ret = m_hamsterNitgen.GetHeaderFromHandle(m_ponteiroDadosCaptura, out Header);
            if (Ret != NBioAPI.Error.NONE)
                throw new LeitorBiometricoException("Não foi possível verificar a qualidade da template capturada. (" + NBioAPI.Error.GetErrorDescription(Ret) + ")");

            return Header.Quality;
        }
    }
}
