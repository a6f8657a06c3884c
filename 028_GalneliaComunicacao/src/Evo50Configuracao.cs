/*
 * Stores an Evo50 device's serial number and time zone id as one "serial|zone" line and reads it
 * back. ConsistirDados keeps the separator out of the serial so that reading the line back yields
 * the same two fields.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace Galnelia.Comunicacao
{
    public class Evo50Configuracao
    {
        public string NumeroSerial { get; set; }
        public int FusoHorarioId { get; set; } = ModuloGeral.ID_FUSO_HORARIO_BRASILIA;

        private const char SEPARADOR = '|';

        public static string ConverterConfiguracao(Evo50Configuracao dadosConfiguracao)
        {
            var linha = string.Join(SEPARADOR.ToString(), new List<string>
            {
               dadosConfiguracao.NumeroSerial,
               dadosConfiguracao.FusoHorarioId.ToString(),
            });
            return linha;
        }

        public static Evo50Configuracao ConverterConfiguracao(string configuracao)
        {
            Evo50Configuracao dados = new Evo50Configuracao();

            // Null or empty input returns the default zone id with no serial.
            if (string.IsNullOrEmpty(configuracao))
            {
                return dados;
            }

            var partes = new Queue<string>(configuracao.Split(SEPARADOR).ToList());
            dados.NumeroSerial = partes.Dequeue();

            // A line without '|' sets only the serial and keeps the default zone; int.Parse throws
            // on a zone that is not numeric.
            if (partes.Count > 0)
            {
                dados.FusoHorarioId = int.Parse(partes.Dequeue());
            }

            return dados;
        }

        public static List<Erro> ConsistirDados(Evo50Configuracao dadosConfiguracao)
        {
            List<Erro> erros = new List<Erro>();

            // Up to 50 characters and never '|', which would shift the zone into another field.
            if (string.IsNullOrWhiteSpace(dadosConfiguracao.NumeroSerial) || dadosConfiguracao.NumeroSerial.Contains(SEPARADOR.ToString()) || dadosConfiguracao.NumeroSerial.Length > 50)
            {
                erros.Add(new Erro("numeroSerial", "Preencha o número serial corretamente."));
            }

            return erros;
        }
    }
}
