// Stand-in for the Garvedex REP terminals (Prisma, Primme Ponto, Hexa, Ponto E and the 671 models): what they add to the 8x terminal
// of Garvedex8x.cs, on the same state folder: the employer (EE/RE), the serial (RQ "NS"), the paper roll (RQ "BOB": one ticket is
// printed a punch; "PP" paper low), the MRP's state (RQ "MRP": in error until it holds an employer) and whether the clock is blocked
// (RQ "TP": no employer or no paper); a state answers "H" when it holds, "D" when not. People are users keyed by PIS (CPF on the 671
// models); a punch is an event whose card field holds that key (Garvedex8x marcar <ip>_<port> <PIS>). The model it plays (027's
// ModeloEquipamento number, set by Garvedex8x modelo <ip>_<port> <n>) shapes "BOB": the tickets alone on the Super Fácil models and
// where none is set, "tickets[metres left[roll metres" (a ticket 0.1 m, '.' the decimal mark) on the others.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;

namespace Garvedex8x
{
    public static class Rep
    {
        public const int CAPACIDADE_BOBINA = 3000, POUCO_PAPEL = CAPACIDADE_BOBINA / 10;
        static readonly string[] SUPER_FACIL = { "2", "3", "6" };
        const string DOCUMENTO_INVALIDO = "30", TIPO_DOCUMENTO_INVALIDO = "31";

        public static void Registrar(Dictionary<string, Comando> comandos)
        {
            comandos["EE"] = GravarEmpregador;
            comandos["RE"] = (t, v, d) => t.Lista("empregador").Select(e => new Resposta(string.Join("[", e))).FirstOrDefault() ?? new Resposta(null, Servidor.NAO_EXISTE);
            var status = comandos["RQ"];
            comandos["RQ"] = (t, v, d) =>
                d == "NS" ? new Resposta("NS]" + Serial(t)) :
                d == "BOB" ? new Resposta("BOB]" + Bobina(t) + Metros(t)) :
                d == "PP" ? new Resposta("PP]" + Sinal(Bobina(t) <= POUCO_PAPEL)) :
                d == "MRP" ? new Resposta("MRP]" + Sinal(!t.Lista("empregador").Any())) :
                d == "TP" ? new Resposta("TP]" + Sinal(Bobina(t) <= 0 || !t.Lista("empregador").Any())) :
                status(t, v, d);
        }

        /// <summary>The tickets left on the roll.</summary>
        static int Bobina(Terminal t) => Math.Max(0, CAPACIDADE_BOBINA - t.Lista("eventos").Count);

        /// <summary>"[metres left[roll metres" on the models that answer them; "" on the Super Fácil ones or with no model set.</summary>
        static string Metros(Terminal t) =>
            !t.Valores("rep").TryGetValue("MODELO", out string modelo) || SUPER_FACIL.Contains(modelo) ? "" :
            string.Format(CultureInfo.InvariantCulture, "[{0:0.0}[{1}", Bobina(t) / 10.0, CAPACIDADE_BOBINA / 10);

        static string Sinal(bool ativo) => ativo ? "H" : "D";

        /// <summary>"type[document[CEI[name[place": type 1 is a CNPJ of 14 digits, 2 a CPF of 11; otherwise error 31 (type) or 30 (document).</summary>
        static Resposta GravarEmpregador(Terminal t, string versao, string dados)
        {
            var campos = dados.Split('[');
            if (campos.Length != 5 || (campos[0] != "1" && campos[0] != "2")) return new Resposta(null, TIPO_DOCUMENTO_INVALIDO);
            if (!campos[1].All(char.IsDigit) || campos[1].Length != (campos[0] == "1" ? 14 : 11)) return new Resposta(null, DOCUMENTO_INVALIDO);
            t.Gravar("empregador", new[] { campos });
            return new Resposta();
        }

        /// <summary>The serial in the terminal's "rep" file; the first time, one made from its address.</summary>
        static string Serial(Terminal t)
        {
            var rep = t.Valores("rep");
            if (!rep.TryGetValue("SERIAL", out string serial))
            {
                rep["SERIAL"] = serial = new string(Path.GetFileName(t.Pasta).Where(char.IsDigit).ToArray()).PadLeft(17, '0');
                t.Gravar("rep", rep);
            }
            return serial;
        }
    }
}
