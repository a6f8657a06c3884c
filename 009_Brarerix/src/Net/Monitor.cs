/*
 * Records connection and traffic notices under one lock. Each Exibe method returns at once when
 * Ativo is false. Otherwise it advances a shared sequence counter, builds a timestamped line and
 * appends it to the log file when CaminhoNomeLog is set. It then starts every subscriber of the
 * matching event asynchronously. Writing reopens the file through CriarAbrirArquivo for each line,
 * and write errors go to OnExcecao instead of the caller.
 */
using System;
using System.Text;
using System.IO;
using Brarerix.Util;

namespace Brarerix.Net
{

	public class Monitor{
		//
		//Informações do arquivo:
		//
		/// <summary>
		/// define o caminho completo para o arquivo que armazena o Log do Mobile.
		/// </summary>
		public string CaminhoNomeLog {
			get {return caminhoNomeLog;}
			set {caminhoNomeLog=value;}
		}
		/// <summary>
		/// Armazena o Nome Completo para o Arquivo que Guardara o Log.
		/// </summary>
		private string caminhoNomeLog="";
		//
		//Eventos
		//
		public event ExcecaoDelegate OnExcecao;
		/// <summary>
		/// Sequence number shared by every kind of entry; it only advances while the monitor is
		/// active.
		/// </summary>
		private uint idPacote;
		private bool ativo=true;						//define quando o monitor pode gravar a informação recebida.
		private FileStream fileLog;			//Arquivo que guardará o Log das ações do Monitor.
		/// <summary>
		/// Guards idPacote, the file handle and event firing; GravarInfoLog takes it again inside
		/// the Exibe methods, which works because lock is re-entrant on one thread.
		/// </summary>
		private object objLock;
		
		public bool Ativo {
			get {return ativo;}
			set {ativo=value;}
		}

		public Monitor(){
			objLock=new object();
		}

		public event MonitorPacoteDelegate OnRecebeDados;

		public event MonitorPacoteDelegate OnEnviaDados;

		public event MonitorConexaoEstabelecidaDelegate OnConexaoEstabelecida;

		public event MonitorConexaoEncerradaDelegate OnConexaoEncerrada;

		public event MonitorPacoteDelegate OnStatus;

		internal void ExibePacoteRecebido(string dados){
			lock(objLock){
				if(!ativo) return;
				DateTime agora=DateTime.Now;
				idPacote++;
				// The third field is the millisecond part: Ticks/10000 gives total milliseconds
				// and %1000 keeps the last three digits, so 12345678 ms yields 678, and D3 pads 7
				// to 007.
				string msg=String.Format("{0:00000}::{1:HH:mm:sss:}{2:D3}<<{3}",idPacote,agora,((agora.Ticks/10000)%1000),dados);
				//Grava no arquivo de log
				if(!String.IsNullOrEmpty(CaminhoNomeLog))
					GravarInfoLog(msg);
				// BeginInvoke returns without waiting, so handlers don't run under the lock; they
				// receive a fresh DateTime.Now, not the logged time.
				if(OnRecebeDados!=null)
					foreach(MonitorPacoteDelegate chamada in OnRecebeDados.GetInvocationList()) chamada.BeginInvoke(idPacote,DateTime.Now,dados,null,null);
			}
		}

		internal void ExibePacoteRecebido(byte[] pacote){
			ExibePacoteRecebido(Conversor.ByteArrayToHexStr(pacote));
		}

		internal void ExibePacoteEnviado(string dados){
			lock(objLock){
				if(!ativo) return;
				idPacote++;
				DateTime agora=DateTime.Now;
				string msg=String.Format("{0:00000}::{1:yyyy/M/d HH:mm:ss:fff:}{2:D3}>>{3}",idPacote,agora,((agora.Ticks/10000)%1000),dados);
				//grava no arquivo de log
				if(!String.IsNullOrEmpty(CaminhoNomeLog))
					GravarInfoLog(msg);
				if(OnEnviaDados!=null)
					foreach(MonitorPacoteDelegate chamada in OnEnviaDados.GetInvocationList()) chamada.BeginInvoke(idPacote,DateTime.Now,dados,null,null);
			}
		}

		internal void ExibePacoteEnviado(byte[] pacote){
			// A null packet is reported as an empty string instead of being converted.
			if(pacote!=null)
				ExibePacoteEnviado(Conversor.ByteArrayToHexStr(pacote));
			else
				ExibePacoteEnviado("");
		}

		internal void ExibeStatus(string dados){
			lock(objLock){
				if(!ativo) return;
				idPacote++;
				DateTime agora=DateTime.Now;
				string msg=String.Format("{0:00000}::{1:HH:mm:sss}{2:D3}::{3}",idPacote,agora,((agora.Ticks/10000)%1000),dados);
				//Grava no arquivo de log
				if(!String.IsNullOrEmpty(CaminhoNomeLog))
					GravarInfoLog(msg);
				if(OnStatus!=null)
					foreach(MonitorPacoteDelegate chamada in OnStatus.GetInvocationList()) chamada.BeginInvoke(idPacote,DateTime.Now,dados,null,null);
			}
		}

		internal void ExibeConexaoEstabelecida(string host, int porta){
			lock(objLock){
				if(!ativo) return;
				idPacote++;
				DateTime agora=DateTime.Now;
				string msg=String.Format("Conectado em {0}:{1} {2:HH:mm:sss:}{3:D3}",host,porta,agora,((agora.Ticks/10000)%1000));
				//Grava no arquivo de log
				if(!String.IsNullOrEmpty(CaminhoNomeLog))
					GravarInfoLog(msg);
				if(OnConexaoEstabelecida!=null)
					foreach(MonitorConexaoEstabelecidaDelegate chamada in OnConexaoEstabelecida.GetInvocationList()) chamada.BeginInvoke(DateTime.Now,host,porta,null,null);
			}
		}

		internal void ExibeConexaoEncerrada(){
			lock(objLock){
				if(!ativo) return;
				idPacote++;
				DateTime agora=DateTime.Now;
				string msg=String.Format("Desconectado {0:HH:mm:sss:}{1:D3}",agora,((agora.Ticks/10000)%1000));
				//Grava no arquivo de log
				if(!String.IsNullOrEmpty(CaminhoNomeLog))
					GravarInfoLog(msg);
				if(OnConexaoEncerrada!=null)
					foreach(MonitorConexaoEncerradaDelegate chamada in OnConexaoEncerrada.GetInvocationList()) chamada.BeginInvoke(DateTime.Now,null,null);
			}
		}

		/// <summary>
		/// Closes any earlier handle, then an existing file is opened for readFile, appended to
		/// without forceCreate, or truncated with it; otherwise it is opened or created. Throws
		/// MonitorException when the path is empty or its directory is missing.
		/// </summary>
		private void CriarAbrirArquivo(bool forceCreate, bool readFile){
			try{
				if(fileLog!=null)
					fileLog.Close();
				string fullPath=Path.GetDirectoryName(caminhoNomeLog);
				if(String.IsNullOrEmpty(caminhoNomeLog) || (!Directory.Exists(fullPath))){
					MonitorException ex=new MonitorException("O caminho esta vazio ou não existe.");
					throw ex;
				}
				if(readFile)
					fileLog=new FileStream(caminhoNomeLog,FileMode.Open);
				else if(File.Exists(caminhoNomeLog) && forceCreate==false)
					fileLog=new FileStream(caminhoNomeLog,FileMode.Append);
				else if(forceCreate==true)
					fileLog=new FileStream(caminhoNomeLog,FileMode.Truncate);
				else fileLog=new FileStream(caminhoNomeLog,FileMode.OpenOrCreate);
			}
			catch(Exception){			
				throw;
			}
		}

		internal void GravarInfoLog(string mensagem){
			lock(objLock){
				string data="";
				try{
					// Reopened for every line, so a new CaminhoNomeLog takes effect on the next
					// entry.
					this.CriarAbrirArquivo(false,false);
					data+=mensagem;
					if(fileLog.CanWrite){
						StreamWriter sw=new StreamWriter(fileLog,Encoding.Unicode);
						// The break goes before the entry and only when the file holds data, so
						// there is no leading or trailing blank line.
						if(fileLog.Length>0) data="\r\n"+data;
						sw.Write(data);
						sw.Flush();
					}
					else{						
						MonitorException ex=new MonitorException("Não foi permitido efetuar gravações no arquivo de Log do monitor.");
						throw ex;
					}
				}catch(Exception e){
					if(OnExcecao!=null){
						foreach(ExcecaoDelegate chamada in OnExcecao.GetInvocationList()) chamada.BeginInvoke(e.GetType().FullName,e.Message,null,null);
					}				
				}
			}
		}

	}

}
