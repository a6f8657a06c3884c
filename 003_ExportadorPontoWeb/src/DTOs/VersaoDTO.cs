/*
 * Pairs a download path with a System.Version, which compares numerically, so 1.10 > 1.9.
 */
using System;

namespace ExportadorPontoWeb.DTOs
{
    public class VersaoDTO
    {
        public string CaminhoDownloadExportador { get; set; }
        public Version VersaoExportador { get; set; }
    }
}
