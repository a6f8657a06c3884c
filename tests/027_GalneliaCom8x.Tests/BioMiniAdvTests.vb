Imports System.Linq

''' <summary>
''' 027's BioMiniAdv capture on the BioMiniAdv.dll stand-in (stubs/native/BioMiniAdv, loaded through the kernel32
''' stand-in): a reader is a folder per serial in this test's folder, a file "dedo" in it the finger on the sensor.
''' </summary>
Public Class BioMiniAdvTests
    Implements IDisposable

    Private ReadOnly m_pasta As String = Path.Combine(Path.GetTempPath(), "biominiadv-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly m_leitor As String = Path.Combine(m_pasta, "BM-0001")

    Public Sub New()
        Environment.SetEnvironmentVariable("BIOMINIADV_DIR", m_pasta)
        Directory.CreateDirectory(m_pasta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(m_pasta, True)
    End Sub

    <Fact>
    Public Sub CapturarPrimeiraESegundaBiometria_DevolvemImagemETemplateGuardada()
        Directory.CreateDirectory(m_leitor)
        File.WriteAllText(Path.Combine(m_leitor, "dedo"), "polegar")
        Dim leitor As New BioMiniAdv()

        Dim primeira = leitor.CapturarPrimeiraBiometria()
        Assert.False(primeira.Falha)
        Assert.Equal(New Drawing.Size(256, 288), primeira.Imagem.Size)

        Dim segunda = leitor.CapturarSegundaBiometria()
        Assert.False(segunda.Falha)
        Assert.Equal(File.ReadAllBytes(Path.Combine(m_leitor, "template1")), segunda.Template)
        Assert.Equal(384, segunda.Template.Length)
    End Sub

    <Fact>
    Public Sub CapturarPrimeiraBiometria_ImagemEhADeOndeSaiATemplate()
        Directory.CreateDirectory(m_leitor)
        File.WriteAllText(Path.Combine(m_leitor, "dedo"), "indicador")
        Dim leitor As New BioMiniAdv()

        Dim imagem = DirectCast(leitor.CapturarPrimeiraBiometria().Imagem, Drawing.Bitmap)
        Dim template = leitor.CapturarSegundaBiometria().Template

        ' The stand-in's template holds the means of the image's 16 x 12 pixel blocks, row by row.
        Dim medias = Enumerable.Range(0, 384).Select(Function(b) CByte(Enumerable.Range(0, 192).Sum(Function(p) CInt(imagem.GetPixel((b Mod 16) * 16 + p Mod 16, (b \ 16) * 12 + p \ 16).R)) \ 192))
        Assert.Equal(template, medias.ToArray())
    End Sub

    <Fact>
    Public Sub CapturarPrimeiraBiometria_FalhaComAMensagemDoCodigoDoLeitor()
        Dim semLeitor = New BioMiniAdv().CapturarPrimeiraBiometria()
        Assert.True(semLeitor.Falha)
        Assert.Equal("Não foi possível inicializar comunicação com o scanner", semLeitor.MensagemFalha)

        Directory.CreateDirectory(m_leitor)
        Dim semDedo = New BioMiniAdv().CapturarPrimeiraBiometria()
        Assert.True(semDedo.Falha)
        Assert.Equal("Houve um erro ao capturar a digital", semDedo.MensagemFalha)
    End Sub

End Class
