/*
 * Checks the packed-BCD and hex helpers of Conversor: each byte holds two decimal digits, most
 * significant byte first unless the flag asks for the reverse, and hex text is uppercase with dots
 * between bytes.
 */
using Brarerix.Util;
using Xunit;

namespace Brarerix.Tests
{
    public class ConversorTests
    {
        [Fact]
        public void InttoBcd_DoisDigitosPorByte_MaisSignificativoPrimeiroPorPadrao()
        {
            Assert.Equal(new byte[] { 0x00, 0x12, 0x34 }, Conversor.InttoBcd(1234, 3));
            // With the flag set, the same three bytes come back in reverse order, least
            // significant first.
            Assert.Equal(new byte[] { 0x34, 0x12, 0x00 }, Conversor.InttoBcd(1234, 3, true));
            // digits beyond 2*bytes are dropped
            Assert.Equal(new byte[] { 0x23, 0x45 }, Conversor.InttoBcd(12345, 2));

            byte[] dest = { 0xFF, 0xFF, 0xFF, 0xFF };
            // This overload writes two bytes into the given array at index 1 and leaves the 0xFF
            // bytes on either side untouched.
            Conversor.InttoBcd(59, 2, dest, 1);
            Assert.Equal(new byte[] { 0xFF, 0x00, 0x59, 0xFF }, dest);
        }

        [Fact]
        public void BcdToInt_LeAsDuasOrdens_ESoOsOitoPrimeirosBytes()
        {
            Assert.Equal(1234L, Conversor.BcdToInt(new byte[] { 0x00, 0x12, 0x34 }));
            Assert.Equal(1234L, Conversor.BcdToInt(new byte[] { 0x34, 0x12 }, true));
            Assert.Equal((byte)47, Conversor.BcdToInt((byte)0x47));
            byte[] nove = { 0x01, 0x02, 0x03, 0x04, 0x05, 0x06, 0x07, 0x08, 0x99 };
            // Only the first eight bytes are read: 01 02 … 08 gives 0102030405060708, and the
            // trailing 0x99 is ignored.
            Assert.Equal(102030405060708L, Conversor.BcdToInt(nove));
        }

        [Fact]
        public void Hex_BytesMaiusculosSeparadosPorPonto_VetorVazioDaTextoVazio()
        {
            Assert.Equal("0A.FF.10", Conversor.ByteArrayToHexStr(new byte[] { 0x0A, 0xFF, 0x10 }));
            Assert.Equal("", Conversor.ByteArrayToHexStr(new byte[0]));
            Assert.Equal("1C", Conversor.ConvertToHex(0x1C));
        }
    }
}
