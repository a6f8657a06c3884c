/*
 * Checks the server for a newer exporter build and, on request, downloads and launches the
 * updater. VerificarAtualizacao fills m_versao, and BaixarAtualizacao reads the download address
 * from it, so VerificarAtualizacao must run first. The download is asynchronous: progress is
 * passed on through Progresso, and on completion the code either exits the application and starts
 * the downloaded program or logs the error through Utils.GravarErro.
 */
using ExportadorPontoWeb.DTOs;
using Newtonsoft.Json;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Reflection;
using System.Windows.Forms;

namespace ExportadorPontoWeb.Services
{
    public class AtualizacaoService
    {
        private VersaoDTO m_versao;
        private WebClient m_webClient;
        private string m_caminhoAtualizador;

        public delegate void ProgressoDownload(DownloadProgressChangedEventArgs e);
        public event ProgressoDownload Progresso;

        public bool VerificarAtualizacao()
        {
            // Any request error is thrown with its MensagemErro, so callers have to catch it.
            var retornoPontoWeb = new RequisicaoHttp { UrlServidor = Utils.CaminhoPontoWeb }.Get("Versao");

            if (retornoPontoWeb.Erro)
                throw new Exception(retornoPontoWeb.MensagemErro);

            m_versao = JsonConvert.DeserializeObject<VersaoDTO>(retornoPontoWeb.Conteudo);

            var versaoExportador = Assembly.GetExecutingAssembly().GetName().Version;
            // True only when the server's exporter version is strictly greater than the running
            // assembly's version; equal versions give false.
            return m_versao.VersaoExportador > versaoExportador;
        }

        public void BaixarAtualizacao()
        {
            m_caminhoAtualizador = Utils.CaminhoAplicacao + "atualizador";
            if (!Directory.Exists(m_caminhoAtualizador))
                Directory.CreateDirectory(m_caminhoAtualizador);
            m_caminhoAtualizador = m_caminhoAtualizador + @"\at-exportador.exe";

            // Any earlier copy is deleted so the download writes a fresh file.
            if (File.Exists(m_caminhoAtualizador))
                File.Delete(m_caminhoAtualizador);

            // A new WebClient is created on each call; its progress and completion events go to
            // the two handlers below.
            this.m_webClient = new System.Net.WebClient();
            this.m_webClient.DownloadProgressChanged += new System.Net.DownloadProgressChangedEventHandler(this.WebClientDownloadProgressChanged);
            this.m_webClient.DownloadFileCompleted += new System.ComponentModel.AsyncCompletedEventHandler(this.WebClientDownloadFileCompleted);
            this.m_webClient.DownloadFileAsync(new Uri(m_versao.CaminhoDownloadExportador), m_caminhoAtualizador);
        }

        private void IniciarAtualizacao()
        {
            // Application.Exit asks the message loops to close and returns, so the updater below
            // still gets started; disposing the Process object does not stop the program it
            // started.
            Application.Exit();

            using (var proc = new Process())
            {
                proc.StartInfo.FileName = m_caminhoAtualizador;
                proc.Start();
            }
        }

        private void WebClientDownloadFileCompleted(object sender, AsyncCompletedEventArgs e)
        {
            if (e.Error == null)
                IniciarAtualizacao();
            else
                Utils.GravarErro(e.Error);
        }

        private void WebClientDownloadProgressChanged(object sender, DownloadProgressChangedEventArgs e)
        {
            this.Progresso?.Invoke(e);
        }
    }
}
