/*
 * Turns the fixed-width employee export file and device JSON replies into lists, and checks a
 * firmware string against a minimum version. LerFuncionariosArquivo parses each line into a
 * DadosFuncionario. ProcessarFuncionariosLidosEquipamento appends the enrollment ids from a reply
 * to a list the caller owns. VerificarVersaoFirmwareMinima accepts version 4.49 or higher. The
 * methods share no state beyond the compiled regex and the minimum version.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Newtonsoft.Json.Linq;

namespace Evo
{
    public class EnvioFuncionarioService
    {
        /// <summary>
        /// Anchored with $, so only a "vN.N" suffix at the very end of the string is read, as in
        /// "...v4.49".
        /// </summary>
        private readonly Regex m_regexVersaoFirmware = new Regex(@"v(\d+)\.(\d+)$", RegexOptions.Compiled);
        private readonly Version m_versaoFirmwareMinima = new Version(4, 49);

        public List<DadosFuncionario> LerFuncionariosArquivo()
        {
            var arquivo = Application.StartupPath + "\\fun_sai.txt";

            var listaFuncionarios = new List<DadosFuncionario>();

            using (var reader = new System.IO.StreamReader(arquivo))
            {
                while (reader.EndOfStream == false)
                {
                    var linha = reader.ReadLine();
                    // Columns are fixed: id 0-19, name 24-73, master flag 94, excluded flag 95 and
                    // password 96-101; a line shorter than 102 characters makes Substring throw.
                    var idFuncionario = linha.Substring(0, 20);
                    var nome = linha.Substring(24, 50);
                    var valorMaster = linha.Substring(94, 1);
                    var valorExcluido = linha.Substring(95, 1);
                    // The provisional number is read only from lines exactly 125 characters long;
                    // any other length gives an empty string.
                    var numeroProvisorio = linha.Length == 125 ? linha.Substring(105, 20) : "";
                    // Master is true for any flag except "N", while Excluido is true only for "E".
                    var funcionario = new DadosFuncionario
                    {
                        Nome = nome.Trim(),
                        NumeroIdentificador = idFuncionario.TirarZerosAEsquerda(),
                        NumeroProvisorio = numeroProvisorio.TirarZerosAEsquerda(),
                        Master = valorMaster != "N",
                        Excluido = valorExcluido == "E"
                    };

                    int senha;
                    // A non-numeric password field, such as blanks, leaves Senha at its default.
                    if (int.TryParse(linha.Substring(96, 6), out senha))
                        funcionario.Senha = senha;

                    listaFuncionarios.Add(funcionario);
                }
            }

            return listaFuncionarios;
        }

        public void ProcessarFuncionariosLidosEquipamento(JObject json, List<String> pessoasEquipamento)
        {
            // Each enrollid is read as a long, so leading zeros are already gone before
            // TirarZerosAEsquerda runs.
            var responseEnrollid = json["record"].ToArray()
                .Select(x => x.Value<long>("enrollid").ToString().TirarZerosAEsquerda()).ToList();
            pessoasEquipamento.AddRange(responseEnrollid);
        }

        public bool VerificarVersaoFirmwareMinima(string firmware)
        {
            var match = m_regexVersaoFirmware.Match(firmware);
            if (!match.Success)
                return false;

            // The parts compare as integers, not decimals: "v4.5" gives 4.5, which is below 4.49
            // because 5 < 49, so it is rejected.
            var uVersao = new Version(int.Parse(match.Groups[1].Value), int.Parse(match.Groups[2].Value));
            return uVersao >= m_versaoFirmwareMinima;
        }
    }
}
