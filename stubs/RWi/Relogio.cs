// Stand-in for the RW time clocks (RWi Point Line, RW Blue 671): answers the driver's 23-byte packets (RWiPackage: start, address,
// command, parameter, size, CPF, flag, BCC = XOR of the first 21 bytes, end 0x40) and the records that follow them, each block
// AES-ECB encrypted with the clock's key and filled with 0xFF, on 127.0.0.1. A packet or record whose checksum does not match is
// answered with the ERRO_BCC flag. Each clock's state (clock offset, daylight saving, employer, employees, templates, punch records with
// NSR, paper) lives in files under $RWI_DIR/<ip>_<port>/.
// Usage: RWi <port> <key, 32 hex digits> [ip=127.0.0.1] | marcar <ip>_<port> <PIS or CPF> | papel <ip>_<port> <paper mm> <low-paper mm>
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Security.Cryptography;
using System.Threading;
using Galnelia.Comunicacao;
using C = Galnelia.Comunicacao.RWiPackage.Comandos;
using F = Galnelia.Comunicacao.RWiPackage.Flags;

namespace RWi
{
    public static class Relogio
    {
        const int REGISTRO = 91, EMPREGADOR = 262, ROLO = 300000, POUCO_PAPEL = 30000, TICKET = 72;

        /// <summary>What one connection is in the middle of: the operation announced for an employee, a list or page being sent, a template's owner.</summary>
        class Sessao
        {
            public byte Operacao;
            public List<byte[]> Registros = new List<byte[]>();
            public List<byte[]> Marcacoes = new List<byte[]>();
            public int Pagina = 10;
            public long DocumentoDigital;
        }

        static readonly object s_trava = new object();

        static string Arquivo(string endereco, string nome)
        {
            string pasta = Path.Combine(Environment.GetEnvironmentVariable("RWI_DIR") ?? "RWi", endereco);
            Directory.CreateDirectory(pasta);
            return Path.Combine(pasta, nome);
        }

        static string[] Linhas(string endereco, string nome) => File.Exists(Arquivo(endereco, nome)) ? File.ReadAllLines(Arquivo(endereco, nome)) : new string[0];

        static long Bcd(byte[] bytes, int inicio, int quantidade) =>
            bytes.Skip(inicio).Take(quantidade).Aggregate(0L, (n, b) => n * 100 + 10 * (b >> 4) + (b & 15));

        static int Inteiro(byte[] b, int i) => (b[i] << 24) | (b[i + 1] << 16) | (b[i + 2] << 8) | b[i + 3];

        static byte Xor(IEnumerable<byte> bytes) => bytes.Aggregate((byte)0, (a, b) => (byte)(a ^ b));

        static byte[] Cifra(byte[] chave, byte[] dados, bool cifrar)
        {
            using (var aes = Aes.Create())
            {
                aes.Key = chave;
                aes.Mode = CipherMode.ECB;
                aes.Padding = PaddingMode.None;
                var bloco = dados.Concat(Enumerable.Repeat((byte)0xFF, (16 - dados.Length % 16) % 16)).ToArray();
                using (var t = cifrar ? aes.CreateEncryptor() : aes.CreateDecryptor())
                    return t.TransformFinalBlock(bloco, 0, bloco.Length);
            }
        }

        static byte[] Pacote(C comando, F flag, int parametro = 0, int tamanho = 0) =>
            new RWiPackage { Start = (byte)RWiPackage.Origens.START_DISPOSITIVO, Comando = (byte)comando, Flag = (byte)flag, Parametro = parametro, Tamanho = tamanho }.ToByteArray();

        /// <summary>The clock's time: the host's plus the offset the last date/time sent left.</summary>
        static DateTime Agora(string endereco) => DateTime.Now.AddSeconds(Linhas(endereco, "relogio.txt").Select(double.Parse).FirstOrDefault());

        static List<byte[]> Funcionarios(string endereco) => Linhas(endereco, "funcionarios.txt").Select(Convert.FromBase64String).ToList();

        static long Documento(byte[] registro) => Bcd(registro, 52, 6);

        /// <summary>The employees the clock holds, as "document name".</summary>
        public static List<string> Pessoas(string endereco) =>
            Funcionarios(endereco).Select(f => Documento(f) + " " + System.Text.Encoding.ASCII.GetString(f, 0, 52).TrimEnd('\0')).ToList();

        /// <summary>The template the clock holds for a document, or null.</summary>
        public static byte[] Digital(string endereco, long documento) =>
            Linhas(endereco, "digitais.txt").Where(l => l.StartsWith(documento + ";")).Select(l => Convert.FromBase64String(l.Split(';')[1])).FirstOrDefault();

        /// <summary>Records a punch of the employee with this document; returns its NSR.</summary>
        public static int Marcar(string endereco, long documento)
        {
            lock (s_trava)
            {
                int nsr = Linhas(endereco, "marcacoes.txt").Length + 1;
                File.AppendAllLines(Arquivo(endereco, "marcacoes.txt"), new[] { nsr + ";" + documento + ";" + Agora(endereco).ToString("yyyyMMddHHmm") });
                var papel = Papel(endereco);
                Papel(endereco, papel[0] - TICKET, papel[1]);
                return nsr;
            }
        }

        /// <summary>Sets the paper left on the roll and the low-paper mark, in millimetres (a new roll until then; each punch prints a ticket).</summary>
        public static void Papel(string endereco, int papel, int pouco) => File.WriteAllLines(Arquivo(endereco, "papel.txt"), new[] { papel.ToString(), pouco.ToString() });

        static int[] Papel(string endereco) => File.Exists(Arquivo(endereco, "papel.txt")) ? Linhas(endereco, "papel.txt").Select(int.Parse).ToArray() : new[] { ROLO, POUCO_PAPEL };

        static int BE(int valor, int i) => (valor >> (8 * (3 - i))) & 0xFF;

        /// <summary>Punch records as the driver reads them: position, NSR, document (5 bytes), day, month, year (high byte first), hour, minute.</summary>
        static List<byte[]> Marcacoes(string endereco) => Linhas(endereco, "marcacoes.txt").Select(l => l.Split(';')).Select(c =>
        {
            int nsr = int.Parse(c[0]);
            long documento = long.Parse(c[1]);
            var hora = DateTime.ParseExact(c[2], "yyyyMMddHHmm", null);
            return Enumerable.Range(0, 4).Select(i => (byte)BE(nsr, i)).Concat(Enumerable.Range(0, 4).Select(i => (byte)BE(nsr, i)))
                .Concat(Enumerable.Range(0, 5).Select(i => (byte)(documento >> (8 * (4 - i)))))
                .Concat(new[] { (byte)hora.Day, (byte)hora.Month, (byte)(hora.Year >> 8), (byte)hora.Year, (byte)hora.Hour, (byte)hora.Minute }).ToArray();
        }).ToList();

        static int Nsr(byte[] marcacao) => (marcacao[4] << 24) | (marcacao[5] << 16) | (marcacao[6] << 8) | marcacao[7];

        /// <summary>Answers one packet (and the record that came with it); null when the packet asks for no answer.</summary>
        static byte[] Responder(string endereco, Sessao sessao, byte[] chave, byte[] p, byte[] registro)
        {
            var comando = (C)p[5];
            var flag = (F)p[20];
            int parametro = Inteiro(p, 6), tamanho = Inteiro(p, 10);
            byte[] Um(byte[] pacote) => Cifra(chave, pacote, true);
            byte[] Dois(byte[] pacote, byte[] seguinte) => Um(pacote).Concat(Cifra(chave, seguinte, true)).ToArray();

            switch (comando)
            {
                case C.ENVIAR_DATA_HORA:
                    try
                    {
                        var hora = new DateTime(parametro & 0xFFF, (parametro >> 12) & 0xF, parametro >> 16, tamanho & 0xFF, (tamanho >> 8) & 0xFF, tamanho >> 16);
                        File.WriteAllText(Arquivo(endereco, "relogio.txt"), Math.Round((hora - DateTime.Now).TotalSeconds).ToString());
                        return Um(Pacote(comando, F.SUCESSO));
                    }
                    catch (ArgumentOutOfRangeException) { return Um(Pacote(comando, F.HORA_INVALIDA)); }

                case C.ENVIAR_HORARIO_VERAO:
                    // Year 0xFFF marks daylight saving off; the clock answers it as 0xFFF.
                    File.WriteAllLines(Arquivo(endereco, "verao.txt"), (parametro & 0xFFF) == 0xFFF ? new string[0] : new[] { parametro.ToString(), tamanho.ToString() });
                    return Um(Pacote(comando, F.SUCESSO));

                case C.RECEBER_HORARIO_VERAO:
                    var verao = Linhas(endereco, "verao.txt").Select(int.Parse).DefaultIfEmpty(0xFFF).ToList();
                    return Um(Pacote(comando, F.SUCESSO, verao[0], verao.Count > 1 ? verao[1] : 0xFFF));

                case C.ENVIAR_EMPREGADOR when flag != F.PROXIMO_PACOTE:
                    return Um(Pacote(comando, F.SUCESSO));

                case C.ENVIAR_EMPREGADOR:
                    File.WriteAllText(Arquivo(endereco, "empregador.txt"), Convert.ToBase64String(registro.Take(EMPREGADOR).ToArray()));
                    return Um(Pacote(comando, F.PROXIMO_PACOTE));

                case C.RECEBER_EMPREGADOR:
                    var empregador = Linhas(endereco, "empregador.txt").Select(Convert.FromBase64String).FirstOrDefault();
                    return empregador == null ? Um(Pacote(comando, F.DOCUMENTO_NAO_ENCONTRADO))
                        : Dois(Pacote(comando, F.SUCESSO), Pacote(comando, F.SUCESSO, 1, empregador.Length).Concat(empregador).ToArray());

                case C.ENVIAR_FUNCIONARIO when flag != F.PROXIMO_PACOTE:
                    sessao.Operacao = (byte)flag;
                    return Um(Pacote(comando, F.SUCESSO));

                case C.ENVIAR_FUNCIONARIO:
                    {
                        var novo = registro.Take(REGISTRO).ToArray();
                        var lista = Funcionarios(endereco);
                        int indice = lista.FindIndex(f => Documento(f) == Documento(novo));
                        if (sessao.Operacao == (byte)RWiPackage.OperacaoFuncionario.EXCLUIR)
                        {
                            if (indice < 0) return Um(Pacote(comando, F.DOCUMENTO_NAO_ENCONTRADO));
                            lista.RemoveAt(indice);
                        }
                        else if (indice >= 0) lista[indice] = novo;
                        else lista.Add(novo);
                        File.WriteAllLines(Arquivo(endereco, "funcionarios.txt"), lista.Select(Convert.ToBase64String));
                        return Um(Pacote(comando, F.PROXIMO_PACOTE));
                    }

                case C.RECEBER_FUNCIONARIO when flag == F.PROXIMO_PACOTE:
                    // The next-record request echoes the position of the record last sent; a confirmation packs total and count
                    // in its halves ("count of total"), and ends the transfer unanswered.
                    if (parametro >> 16 != 0 || parametro >= sessao.Registros.Count) return null;
                    return Um(Pacote(comando, F.PROXIMO_PACOTE, parametro + 1, REGISTRO).Concat(sessao.Registros[parametro]).ToArray());

                case C.RECEBER_FUNCIONARIO:
                    {
                        // Without a filter the whole staff; with one, the employee whose document's BCD digits fill bytes 6 to 11.
                        var lista = Funcionarios(endereco);
                        if (parametro != 0 || tamanho != 0) lista = lista.Where(f => Documento(f) == Bcd(p, 6, 6)).ToList();
                        if (parametro != 0 || tamanho != 0)
                            if (lista.Count == 0) return Um(Pacote(comando, F.DOCUMENTO_NAO_ENCONTRADO));
                        sessao.Registros = lista;
                        if (lista.Count == 0) return Um(Pacote(comando, F.SUCESSO));
                        return Dois(Pacote(comando, F.SUCESSO, lista.Count), Pacote(comando, F.SUCESSO, 1, REGISTRO).Concat(lista[0]).ToArray());
                    }

                case C.RECEBER_MARCACOES when flag == F.PROXIMO_PACOTE:
                    // A page header carries "total << 16 | sent"; the next-page request echoes it, the closing confirmation has
                    // sent == total in both halves and is not answered.
                    if (parametro >> 16 == (parametro & 0xFFFF)) return null;
                    return PaginaMarcacoes(sessao, F.PROXIMO_PACOTE, parametro & 0xFFFF, Um);

                case C.RECEBER_MARCACOES:
                    {
                        // From the NSR in the parameter on, in pages of as many records as the size field asks.
                        sessao.Marcacoes = Marcacoes(endereco).Where(m => Nsr(m) >= parametro).ToList();
                        sessao.Pagina = tamanho > 0 ? tamanho : sessao.Pagina;
                        if (sessao.Marcacoes.Count == 0) return Um(Pacote(comando, F.FIM_RECEBIMENTO_MARCACOES));
                        return Um(Pacote(comando, F.SUCESSO, sessao.Marcacoes.Count)).Concat(PaginaMarcacoes(sessao, F.SUCESSO, 0, Um)).ToArray();
                    }

                case C.RECEBER_QUANTIDADE_PAPEL:
                case C.RECEBER_QUANTIDADE_POUCO_PAPEL:
                    var papel = Papel(endereco);
                    return Um(Pacote(comando, F.SUCESSO, comando == C.RECEBER_QUANTIDADE_PAPEL ? papel[0] : papel[1]));

                case C.ENVIAR_DIGITAL when flag != F.PROXIMO_PACOTE:
                    // The owner's document travels as BCD digits in the CPF field.
                    sessao.DocumentoDigital = Bcd(p, 14, 6);
                    return Um(Pacote(comando, Funcionarios(endereco).Any(f => Documento(f) == sessao.DocumentoDigital) ? F.ALTERADO_COM_SUCESSO : F.DOCUMENTO_NAO_ENCONTRADO));

                case C.ENVIAR_DIGITAL:
                    var digitais = Linhas(endereco, "digitais.txt").Where(l => !l.StartsWith(sessao.DocumentoDigital + ";")).ToList();
                    digitais.Add(sessao.DocumentoDigital + ";" + Convert.ToBase64String(registro));
                    File.WriteAllLines(Arquivo(endereco, "digitais.txt"), digitais);
                    return Um(Pacote(comando, F.ALTERADO_COM_SUCESSO));

                case C.RECEBE_DIGITAL when flag == F.PROXIMO_PACOTE || flag == F.DADOS_OK:
                    return Um(Pacote(comando, flag));

                case C.RECEBE_DIGITAL:
                    {
                        // A template comes as a second block: a header whose parameter holds "1 of 1" templates, then the template.
                        var digital = Digital(endereco, Bcd(p, 6, 6));
                        if (digital == null) return Um(Pacote(comando, F.DOCUMENTO_NAO_ENCONTRADO));
                        return Dois(Pacote(comando, F.SUCESSO), Pacote(comando, F.DADOS_OK, 0x00010001, digital.Length).Concat(digital).ToArray());
                    }

                default:
                    return Um(Pacote(comando, F.ERRO_EXECUCAO));
            }
        }

        static byte[] PaginaMarcacoes(Sessao sessao, F flag, int enviadas, Func<byte[], byte[]> cifrar)
        {
            var pagina = sessao.Marcacoes.Skip(enviadas).Take(sessao.Pagina).ToList();
            var dados = pagina.SelectMany(m => m).ToArray();
            int total = sessao.Marcacoes.Count, ate = enviadas + pagina.Count;
            return cifrar(Pacote(C.RECEBER_MARCACOES, flag, (total << 16) | ate, dados.Length).Concat(dados).ToArray());
        }

        static byte[] Ler(Stream fluxo, int quantidade)
        {
            var bytes = new byte[quantidade];
            for (int lido = 0, n; lido < quantidade; lido += n)
                if ((n = fluxo.Read(bytes, lido, quantidade - lido)) <= 0) return null;
            return bytes;
        }

        static int Blocos(int tamanho) => (tamanho + 15) / 16 * 16;

        static void Atender(TcpClient cliente, string endereco, byte[] chave)
        {
            var sessao = new Sessao();
            using (cliente)
            using (var fluxo = cliente.GetStream())
            {
                try
                {
                    byte[] bloco;
                    while ((bloco = Ler(fluxo, 32)) != null)
                    {
                        var p = Cifra(chave, bloco, false);
                        byte[] registro = null;
                        bool conferido = Xor(p.Take(21)) == p[21] && p[22] == 0x40;
                        var comando = (C)p[5];
                        int tamanho = Inteiro(p, 10);
                        if (conferido && (F)p[20] == F.PROXIMO_PACOTE && (comando == C.ENVIAR_FUNCIONARIO || comando == C.ENVIAR_EMPREGADOR))
                        {
                            // The record, the 6 CPF bytes and a checksum over them and the packet's BCC and end byte.
                            var r = Cifra(chave, Ler(fluxo, Blocos(tamanho + 1)), false).Take(tamanho + 1).ToArray();
                            conferido = Xor(r.Take(tamanho).Concat(new[] { p[21], p[22] })) == r[tamanho];
                            registro = r;
                        }
                        else if (conferido && (F)p[20] == F.PROXIMO_PACOTE && comando == C.ENVIAR_DIGITAL)
                        {
                            // A template block: a 23-byte header, the template (size field) and a checksum from byte 21 on.
                            var todo = p.Concat(Cifra(chave, Ler(fluxo, Blocos(23 + tamanho + 1) - 32), false)).Take(23 + tamanho + 1).ToArray();
                            conferido = Xor(todo.Skip(21).Take(todo.Length - 22)) == todo[todo.Length - 1];
                            registro = todo.Skip(23).Take(tamanho).ToArray();
                        }
                        byte[] resposta;
                        lock (s_trava)
                            resposta = conferido ? Responder(endereco, sessao, chave, p, registro) : Cifra(chave, Pacote(comando, F.ERRO_BCC), true);
                        if (resposta != null) fluxo.Write(resposta, 0, resposta.Length);
                    }
                }
                catch (IOException) { }
            }
        }

        /// <summary>A clock listening on ip:porta with its communication key (32 hex digits); its state is keyed by that address.</summary>
        public static TcpListener Ouvir(int porta, string chave, string ip = "127.0.0.1")
        {
            var bytes = Enumerable.Range(0, chave.Length / 2).Select(i => Convert.ToByte(chave.Substring(2 * i, 2), 16)).ToArray();
            var ouvinte = new TcpListener(IPAddress.Parse(ip), porta);
            ouvinte.Start();
            string endereco = ip + "_" + porta;
            new Thread(() => { while (true) { var c = ouvinte.AcceptTcpClient(); new Thread(() => Atender(c, endereco, bytes)) { IsBackground = true }.Start(); } }) { IsBackground = true }.Start();
            return ouvinte;
        }

        public static int Main(string[] args)
        {
            if (args.Length == 3 && args[0] == "marcar")
            {
                Console.WriteLine(Marcar(args[1], long.Parse(args[2])));
                return 0;
            }
            if (args.Length == 4 && args[0] == "papel")
            {
                Papel(args[1], int.Parse(args[2]), int.Parse(args[3]));
                return 0;
            }
            string ip = args.Length > 2 ? args[2] : "127.0.0.1";
            Ouvir(int.Parse(args[0]), args[1], ip);
            Console.WriteLine("RWi em {0}:{1}", ip, args[0]);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
