/*
 * Converts attendance records from a device JSON reply into DadosRegistro items and appends them
 * to a punch file. ProcessarRegistrosRecebidos fills a list the caller owns, and
 * GravarArquivoBatidas writes such a list out.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace Evo
{
    public class RecebimentoRegistroService
    {
        public void ProcessarRegistrosRecebidos(JObject json, List<DadosRegistro> registros)
        {
            // A time in any layout other than yyyy-MM-dd HH:mm:ss throws FormatException, and
            // because ToList finishes before AddRange, nothing from that reply is added.
            var response = json["record"].ToArray()
                .Select(x => new DadosRegistro
                {
                    NumeroIdentificador = x.Value<long>("enrollid").ToString().PreencherZerosAEsquerda(),
                    DataHora = DateTime.ParseExact(
                        x.Value<string>("time"),
                        "yyyy-MM-dd HH:mm:ss",
                        CultureInfo.InvariantCulture)
                }).ToList();
            registros.AddRange(response);
        }
        public void GravarArquivoBatidas(List<DadosRegistro> listaRegistros, string caminhoArquivo)
        {
            // The true argument opens the file in append mode, so existing punches are kept and a
            // missing file is created.
            using (var arquivoBatidas = new StreamWriter(caminhoArquivo, true))
            {
                foreach (var registro in listaRegistros)
                {
                    // The id and the DateTime's current-culture text are joined with no separator.
                    arquivoBatidas.WriteLine(registro.NumeroIdentificador + registro.DataHora);
                }
            }
        }
    }
}
