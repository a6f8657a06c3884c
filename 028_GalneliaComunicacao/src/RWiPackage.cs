/*
 * Models the fixed command header exchanged with the device and the codes it uses. ToByteArray
 * lays out Start, Endereco, Comando, Parametro, Tamanho, Cpf and Flag in 21 bytes. A checksum
 * follows at index 21 and End at index 22, 23 bytes in all. The constructor presets the computer
 * start byte and the 0x40 end marker, so callers set the command and its fields.
 */
using System;
using System.Linq;

namespace Galnelia.Comunicacao
{
    public class RWiPackage
    {
        public RWiPackage()
        {
            Start = (byte)Origens.START_COMPUTADOR;
            End = 0x40;
            Parametro = 0;
            Tamanho = 0;
            Cpf = 0;
            Flag = 0;
            Endereco = 0;
        }

        private const int POSISCAO_BCC = 21;

        public int Endereco { get; set; }
        public int Parametro { get; set; }
        public int Tamanho { get; set; }
        public long Cpf { get; set; }

        public enum Comandos : byte
        {
            GENERICO = 0x00,
            ENVIAR_DATA_HORA = 0x91,
            ENVIAR_HORARIO_VERAO = 0x93,
            ENVIAR_EMPREGADOR = 0xBC,
            ENVIAR_FUNCIONARIO = 0xBE,
            RECEBER_HORARIO_VERAO = 0x94,
            RECEBER_EMPREGADOR = 0xAB,
            RECEBER_MARCACOES = 0xF0,
            RECEBER_FUNCIONARIO = 0xBD,
            RECEBER_QUANTIDADE_PAPEL = 0xB0,
            RECEBER_QUANTIDADE_POUCO_PAPEL = 0xB2,
            RECEBE_DIGITAL = 0xAD,
            ENVIAR_DIGITAIS = 0xBF,
            ENVIAR_DIGITAL = ENVIAR_DIGITAIS
        }
        public byte Comando { get; set; }

        public enum Origens : byte
        {
            START_COMPUTADOR = 0x0A,
            START_DISPOSITIVO = 0x3D
        }
        public byte Start { get; set; }

        /// <summary>
        /// Several names share a value: ERRO_EXECUCAO and TODAS_TEMPLATE_USUARIO are both 0x06, and
        /// PROXIMO_PACOTE equals DADOS_OK. A received flag cannot tell these apart.
        /// </summary>
        public enum Flags : byte
        {
            ERRO_BCC = 0x01,
            SUCESSO = 0x54,
            DADOS_OK = 0x45,
            ERRO_EXECUCAO = 0x06,
            HORA_INVALIDA = 0x02,
            ERRO_DADOS = 0x96,
            ESPACO_INSUFICIENTE = 0x13,
            IDENTIFICADOR_INCONSISTENTE = 0x10,
            DOCUMENTO_NAO_ENCONTRADO = 0x08,
            UNICA_TEMPLATE_USUARIO = 0x07,
            TODAS_TEMPLATE_USUARIO = 0x06,
            PROXIMO_PACOTE = DADOS_OK,
            ALTERADO_COM_SUCESSO = 0x21,
            AVISO = 0x22,
            FIM_RECEBIMENTO_MARCACOES = 0x23,
            NAO_DISPONIVEL = 0x24,
            PERMISSAO_NEGADA = 0x25,
            FF = 0xFF
        }
        public byte Flag { get; set; }

        public byte Bcc { get; set; }

        /// <summary>
        /// Recomputed on every read by serializing the whole header and taking byte 21, so it
        /// always matches the current properties.
        /// </summary>
        public byte CheckSum
        {
            get { return ToByteArray()[POSISCAO_BCC]; }
        }

        public byte End { get; set; }

        public byte[] ToByteArray()
        {
            // Endereco, Parametro and Tamanho go out big-endian on a little-endian host. The low
            // six bytes of Cpf are not reversed, so they are sent low byte first.
            var package = new byte[] { Start }.Concat(BitConverter.GetBytes(Endereco).Reverse())
                                 .Concat(new byte[] { Comando })
                                 .Concat(BitConverter.GetBytes(Parametro).Reverse())
                                 .Concat(BitConverter.GetBytes(Tamanho).Reverse())
                                 .Concat(BitConverter.GetBytes(Cpf).Take(6).ToArray())
                                 .Concat(new byte[] { Flag });

            package = package.Concat(new byte[] { package.ToArray().CheckSum(), End });

            return package.ToArray();
        }

        /// <summary>
        /// Accepts a reply only when it echoes the expected command and carries SUCESSO, whereas
        /// RWiFrameDigital.IsValid checks for DADOS_OK.
        /// </summary>
        public bool IsValid(Comandos comando)
        {
            return (Comando == (byte)comando) && (Flag == (byte)Flags.SUCESSO);
        }

        public enum OperacaoEmpregador : byte
        {
            ADICIONAR = 0x80,
            SUBSTITUIR = 0x77,
            ADICIONAR_OU_SUBSTITUIR = 0x57
        }

        public enum OperacaoFuncionario : byte
        {
            ADICIONAR = 0x80,
            SUBSTITUIR = 0x77,
            ADICIONAR_OU_SUBSTITUIR = 0x57,
            EXCLUIR = 0x78
        }
    }
}
