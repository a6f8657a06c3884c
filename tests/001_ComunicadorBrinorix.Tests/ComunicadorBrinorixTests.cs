using System;
using System.Collections;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using BrarerixClock;
using ComunicadorBrinorix.Classes;
using Xunit;

namespace ComunicadorBrinorix.Tests
{
    /// <summary>Runs the command line as Program.Main does, against the clock stand-in on 127.0.0.1 (state in a temp folder).</summary>
    public class ComunicadorBrinorixTests
    {
        /// <summary>
        /// One folder per test run, shared by every test in the class; the "N" format gives 32 hex
        /// digits with no dashes, so the name holds no separators.
        /// </summary>
        static readonly string Pasta = Path.Combine(Path.GetTempPath(), "brinorix-" + Guid.NewGuid().ToString("N"));
        /// <summary>
        /// Assigned once in the static constructor and already in the /ip option form, host:port,
        /// so tests can paste it straight after /net.
        /// </summary>
        static readonly string Ip;

        /// <summary>
        /// Runs once before the first test; the environment variables are set before the listener
        /// starts, so anything in this process that reads them later sees folders under Pasta.
        /// </summary>
        static ComunicadorBrinorixTests()
        {
            // The pen folder exists from the start; the eject test removes it and plugs it back in
            // with Relogio.PenDrive.
            Directory.CreateDirectory(Pasta + "/pen");
            Environment.SetEnvironmentVariable("BRARERIX_CLOCK_DIR", Pasta + "/clock");
            Environment.SetEnvironmentVariable("BRARERIX_PENDRIVE", Pasta + "/pen");
            // Two employees, one per line as number;name; several tests send this file and some
            // compare the clock's answer against it.
            File.WriteAllText(Pasta + "/func.txt", "12345678919;Ana Souza\n17000000005;Bruno Lima\n");
            // Next's upper bound is exclusive, so the port is at most 31999, below the Int16 limit
            // of 32767.
            int porta = new Random().Next(20000, 32000);   // the 373 strategy reads the port as an Int16
            Relogio.Ouvir(porta);
            Ip = "/ip127.0.0.1:" + porta;
        }

        /// <summary>A path as the calling software writes it (with '\').</summary>
        static string P(string nome = null) => (nome == null ? Pasta : Pasta + "/" + nome).Replace('/', '\\');

        /// <summary>
        /// Reads with the '/' path directly, not through P, because it runs on the test side.
        /// </summary>
        static string Ler(string nome) => File.ReadAllText(Pasta + "/" + nome);

        /// <summary>
        /// Returns the exit code the command line would give; 0 is success in every test below.
        /// </summary>
        static int Executar(params string[] args) => new TratarParametros(args).ExecutarComunicador();

        /// <summary>Command, /WEB (no message boxes), then the options.</summary>
        static int Web(string comando, string opcoes, params string[] mais) => Executar(new[] { comando, "/WEB" }.Concat(opcoes.Split(' ')).Concat(mais).ToArray());

        /// <summary>
        /// Each case pairs a 17-character serial with the model VerificaTipoEquipamento must
        /// return; a letter in the serial and some leading digit groups give Invalido.
        /// </summary>
        [Theory]
        [InlineData("00008002430000001", (int)TipoEquipamento.BrinorixREPII)]
        [InlineData("00008999020000001", (int)TipoEquipamento.BrinorixREPII)]
        [InlineData("00008003900000001", (int)TipoEquipamento.BrinorixREP3)]
        [InlineData("00008000200000001", (int)TipoEquipamento.BrinorixREP)]
        [InlineData("00008001000000001", (int)TipoEquipamento.Invalido)]
        [InlineData("00373000170000001", (int)TipoEquipamento.BrinorixREPII)]
        [InlineData("00373000500000001", (int)TipoEquipamento.Brinorix373)]
        [InlineData("12345000000000001", (int)TipoEquipamento.BrinorixREPII)]
        [InlineData("23456000000000001", (int)TipoEquipamento.BrinorixREP3)]
        [InlineData("00000000000000001", (int)TipoEquipamento.BrinorixREP3)]
        [InlineData("00009002430000001", (int)TipoEquipamento.Invalido)]
        [InlineData("0000A002430000001", (int)TipoEquipamento.Invalido)]
        public void Serial_define_o_modelo(string serial, int modelo)
        {
            // Only VerificaTipoEquipamento is used, so the constructor gets null instead of an
            // argument array.
            Assert.Equal((TipoEquipamento)modelo, new TratarParametros(null).VerificaTipoEquipamento(serial));
        }

        [Theory]
        [InlineData(16006, "/c")]
        [InlineData(16004, "/c /WEB")]
        [InlineData(16004, "/c /WEB x/NR00008002430000001")]
        [InlineData(16005, "/c /WEB /NR123")]
        [InlineData(16005, "/c /WEB /NR00008001000000001")]
        [InlineData(16006, "/x /WEB /NR00008002430000001")]
        [InlineData(16006, "/rr /WEB /NR00008002430000001")]
        [InlineData(16006, "/c /WEB /NR00008002430000001 /net /s12")]
        [InlineData(16006, "/c /WEB /NR00008002430000001 /to61")]
        [InlineData(16006, "/c /WEB /NR00008003900000002 /net /s12345678")]
        [InlineData(16006, "/gb /WEB /NR00373000500000042")]
        [InlineData(16006, "/c /WEB /NR00373000500000042 /net /ip300.1.1.1 /s1234")]
        public void Argumentos_invalidos_dao_o_codigo_de_saida(int codigo, string args)
        {
            // Splitting on single spaces makes each token one argument, as a shell would pass it.
            Assert.Equal(codigo, Executar(args.Split(' ')));
        }

        [Fact]
        public void Aspas_juntam_um_caminho_com_espacos()
        {
            // GetParametros fills this list instead of returning one.
            var lista = new ArrayList();
            // The two tokens "\tmp\a (with its opening quote) and b" (with its closing quote) must
            // come back as one item, \tmp\a b, joined with a single space and without the quotes.
            new TratarParametros(null).GetParametros(new[] { "/c", "\"\\tmp\\a", "b\"", "/NR1" }, lista);
            Assert.Equal(new[] { "/c", "\\tmp\\a b", "/NR1" }, lista.Cast<string>());
        }

        [Theory]
        [InlineData("00373000500000042", "0042", "/s1234")]
        [InlineData("00008002430000011", "00008002430000011", "/s4321")]
        [InlineData("00008003900000012", "00008003900000012", "/s12345678 /cpf12345678909")]
        [InlineData("00008000200000013", "00008000200000013", "/s5555")]
        public void Atualizar_e_coletar_por_modelo(string serial, string chave, string senha)
        {
            // /to1 is in the options, so it goes with both the update and the collection.
            string opcoes = string.Format("/NR{0} /net {1} {2} /to1", serial, Ip, senha);
            // Sends func.txt so the clock knows the employee whose punch is added next.
            Assert.Equal(0, Web("/a", opcoes, P("func.txt")));
            Assert.True(Relogio.Marcar(chave, "17000000005"));
            Assert.Equal(0, Web("/c", opcoes, P(), serial + ".afd"));
            // The first 18 characters of the collected file must end in "3" followed by today's
            // date as ddMMyyyy (9 characters).
            Assert.EndsWith("3" + DateTime.Now.ToString("ddMMyyyy"), Ler(serial + ".afd").Substring(0, 18));
            // The last record ends in "0" followed by the 11-digit number the punch was made with.
            Assert.EndsWith("017000000005", Ler(serial + ".afd").Trim());
        }

        [Fact]
        public void Relogio_ajustado_e_lido()
        {
            string opcoes = "/NR00008002430000021 /net " + Ip + " /s4321";
            // The date and time contain a space, so they are passed as one argument through mais
            // and not through the space-split options.
            Assert.Equal(0, Web("/er", opcoes, "/dh01/02/2024 10:20:30", "/to1"));
            // The file is read from the current directory; its "caminhoModoWeb:" line names the
            // folder where /rr writes its answer as serial.txt.
            string ativa = Path.Combine(Directory.GetCurrentDirectory(), "ativamodoweb.txt");
            File.WriteAllText(ativa, "caminhoModoWeb:" + P());
            // The finally block removes the file even when the assertion fails, so no other test
            // runs with that folder set.
            try { Assert.Equal(0, Web("/rr", opcoes)); }
            finally { File.Delete(ativa); }
            // Only "10:2" of the minutes is checked, so the read still matches after seconds have
            // passed since the clock was set.
            Assert.Contains("01/02/2024 10:2", Ler("00008002430000021.txt"));
            // REP (CKREP1.exe): /web<dir> writes the answer in <dir>.
            Assert.Equal(0, Web("/rr", "/NR00008000200000024 /net " + Ip + " /s5555", "/web" + Pasta));
            // This clock was not set, so the read is expected to start with today's date.
            Assert.StartsWith("Data e hora do equipamento: " + DateTime.Now.ToString("dd/MM/yyyy"), Ler("00008000200000024.txt"));

            // 373: the date read is shown in FExibirMensagem.
            string o373 = "/NR00373000500000022 /net " + Ip + " /s1234";
            Assert.Equal(0, Web("/er", o373));
            // Keeps the last text seen in an FExibirMensagem; it stays null if no such form opens.
            string mostrado = null;
            // Turns message forms back on for the run without /WEB, where the 373 read shows its
            // result on screen.
            TratarParametros.exibirAlertas = true;
            // A Windows Forms timer ticks on the UI thread while messages are pumped, which lets
            // it close the forms the command opens and keeps the test from waiting on a click.
            using (var timer = new Timer { Interval = 300, Enabled = true })
            {
                // The list is copied before the loop because closing a form changes
                // Application.OpenForms; a form that is not an FExibirMensagem leaves the captured
                // text as it was.
                timer.Tick += (s, e) => { foreach (Form f in Application.OpenForms.Cast<Form>().ToList()) { mostrado = (f as FExibirMensagem)?.lblDataHora.Text ?? mostrado; f.Close(); } };
                Assert.Equal(0, Executar(o373.Split(' ').Prepend("/rr").ToArray()));
            }
            // Date plus hour is checked, so the minutes may differ between the read and the
            // assertion.
            Assert.StartsWith(DateTime.Now.ToString("dd/MM/yyyy HH"), mostrado);
        }

        [Fact]
        public void Biometria_backup_e_restauracao()
        {
            // Two lines of number;template text; both round trips below must return the same text.
            File.WriteAllText(Pasta + "/dig.bio", "12345678919;A1B2C3\n17000000005;D4E5F6\n");
            string rep3 = "/NR00008003900000031 /net " + Ip + " /s12345678 /cpf12345678909";
            // /r sends the file to the clock, /b writes the clock's copy to rep3.bio; trimming
            // ignores a trailing newline.
            Assert.Equal(0, Web("/r", rep3, P(), "dig.bio"));
            Assert.Equal(0, Web("/b", rep3, P(), "rep3.bio"));
            Assert.Equal(Ler("dig.bio").Trim(), Ler("rep3.bio").Trim());
            string o373 = "/NR00373000500000032 /net " + Ip + " /s1234";
            // The 373 model uses /gbr and /gbb for the same send and backup.
            Assert.Equal(0, Web("/gbr", o373, P(), "dig.bio"));
            Assert.Equal(0, Web("/gbb", o373, P(), "373.bio"));
            Assert.Equal(Ler("dig.bio").Trim(), Ler("373.bio").Trim());
            // /gb with /to1 and no file must also finish with 0.
            Assert.Equal(0, Web("/gb", o373, "/to1"));
        }

        [Fact]
        public void Rep3_autonomia_da_bobina_e_lista_de_funcionarios()
        {
            string opcoes = "/NR00008003900000041 /net " + Ip + " /s12345678 /cpf12345678909";
            // /to1 is placed before the file path here; the order of options does not change the
            // result.
            Assert.Equal(0, Web("/a", opcoes, "/to1", P("func.txt")));
            Relogio.Marcar("00008003900000041", "12345678919");
            // /ab writes its answer to the folder given after /web, as serial.txt.
            Assert.Equal(0, Web("/ab", opcoes, "/web" + P()));
            Assert.Equal("Autonomia da bobina: 2999 tíquetes", Ler("00008003900000041.txt"));
            Assert.Equal(0, Web("/l", opcoes, "/to1", P(), "lista.usu"));
            // The list comes back with the platform line ending, so the \n of func.txt is replaced
            // before comparing.
            Assert.Equal(Ler("func.txt").Replace("\n", Environment.NewLine), Ler("lista.usu"));
        }

        [Fact]
        public void RepII_script_e_sincronizacao()
        {
            string opcoes = "/NR00008002430000051 /net " + Ip + " /s4321 /to1";
            Assert.Equal(0, Web("/a", opcoes, P("func.txt")));
            // /gs reads the clock's list as number;name lines into s.sin.
            Assert.Equal(0, Web("/gs", opcoes, P(), "s.sin"));
            Assert.Contains("17000000005;Bruno Lima", Ler("s.sin"));
            // The script is overwritten with a single renamed employee.
            File.WriteAllText(Pasta + "/s.sin", "12345678919;Ana S. Lima\n");
            Assert.Equal(0, Web("/si", opcoes, P(), "s.sin"));
            Assert.Equal(0, Web("/gs", opcoes, P(), "s2.sin"));
            // After /si the second read holds only that line, so Bruno is gone from the clock.
            Assert.Equal("12345678919;Ana S. Lima", Ler("s2.sin").Trim());
        }

        [Fact]
        public void RepII_pelo_pen_drive()
        {
            // No /net in the options, so the commands go through the pen-drive folder.
            string opcoes = "/NR00008002430000061 /to1";
            Assert.Equal(0, Web("/a", opcoes, P("func.txt")));
            // PenDrive is called before and after the punch so the folder first holds the update
            // and then the clock's new records.
            Relogio.PenDrive("00008002430000061", Pasta + "/pen");
            Assert.True(Relogio.Marcar("00008002430000061", "12345678919"));
            Relogio.PenDrive("00008002430000061", Pasta + "/pen");
            Assert.Equal(0, Web("/c", opcoes, P(), "usb.afd"));
            Assert.EndsWith("012345678919", Ler("usb.afd").Trim());
        }

        [Theory]
        [InlineData("00008002430000081")]
        [InlineData("00008003900000082")]
        [InlineData("00008000200000083")]
        public void Coleta_pelo_pen_drive_com_e_ejeta_o_pen_drive(string serial)
        {
            // For the REP model the /web folder is where CKREP1.exe writes its answer.
            string opcoes = "/NR" + serial + " /web" + Pasta;   // not "/web\...": Mono drops the backslashes of an unquoted argument on its way to CKREP1.exe
            Assert.Equal(0, Web("/a", opcoes, P("func.txt")));
            Relogio.PenDrive(serial, Pasta + "/pen");
            Assert.True(Relogio.Marcar(serial, "12345678919"));
            Relogio.PenDrive(serial, Pasta + "/pen");
            // /e is given before the folder and file.
            Assert.Equal(0, Web("/c", opcoes, "/e", P(), serial + ".afd"));
            Assert.EndsWith("012345678919", Ler(serial + ".afd").Trim());
            // Ejected: gone for the next pen-drive command until it is plugged again.
            Assert.False(Directory.Exists(Pasta + "/pen"));
            // Pasta is static, so every case of this theory shares the same pen folder.
            Assert.NotEqual(0, Web("/c", opcoes, P(), serial + ".afd"));   // 16002; only its low byte from CKREP1.exe
            // Plugging the folder back in lets the next case of the theory, and later tests, find
            // it.
            Relogio.PenDrive(serial, Pasta + "/pen");
        }

        [Fact]
        public void Falhas_no_equipamento_dao_16002()
        {
            File.WriteAllText(Pasta + "/pis.txt", "12345678901;PIS errado\n");
            // This serial's clock answers only with /s1111 in the cases below.
            string opcoes = "/NR00008002430000071 /net " + Ip;
            // The same clock answers with 0 under /s1111 and 16002 under /s2222.
            Assert.Equal(0, Web("/er", opcoes + " /s1111"));
            Assert.Equal(16002, Web("/er", opcoes + " /s2222"));
            // The PIS in pis.txt is refused by the clock, and the update gives 16002 as well.
            Assert.Equal(16002, Web("/a", opcoes + " /s1111 /pis", P("pis.txt")));
            Assert.Equal(16002, Web("/er", "/NR00373000500000072 /net /ip127.0.0.1:1 /s1234"));
        }
    }
}
