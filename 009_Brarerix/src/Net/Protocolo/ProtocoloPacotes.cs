/*
 * Frames outgoing payloads and parses incoming bytes for a ClienteTCP, reporting through its own
 * events and an optional Monitor. Received chunks pass byte by byte through ProcessaByte. While
 * idle, that method treats '{' as a packet start and any other byte as a return code. While
 * receiving, it reads a protocol byte, a big-endian 16-bit length, the payload and a closing byte.
 * A one-shot 10-second timer, restarted on every packet byte, returns a stalled parse to idle.
 */
using System;
using Brarerix.Util;

namespace Brarerix.Net.Protocolo
{

	public class ProtocoloPacotes{
		private ClienteTCP cliente;

		private Monitor monitor;
		public Monitor Monitor {
			get {return monitor;}
			set {monitor=value;}
		}
		
		private System.Timers.Timer tmrPacote;

		private const byte INICIO_PACOTE=(byte)123;
		private const byte FIM_PACOTE=(byte)125;
		/// <summary>
		/// Volatile because the timer callback clears it on another thread without objLock.
		/// </summary>
		private volatile bool recebendoPacote=false;
		private short protocoloDados;
		/// <summary>
		/// bytesRecebidos counts every byte after the opening brace; bytesEsperados ends as payload
		/// length plus 4 (protocol, two length bytes, closing byte).
		/// </summary>
		private int bytesEsperados , bytesRecebidos;
		private byte[] dados;
		private int posDados;
		private object objLock;
	//Eventos

		public event PacoteRecebidoDelegate OnRecebePacote;
		public event PacoteRetornoRecebidoDelegate OnRecebeRetorno;
		public event ExcecaoDelegate OnExcecao;
		public event DesconectaDelegate OnDesconecta;

		const byte RET_ACK = 0x06;		
		const byte RET_NAK = 0x15;
		const byte RET_BSY = 0x1A;
		const byte RET_DNY = 0x1C;

		public ProtocoloPacotes(){
			cliente=new ClienteTCP();
			cliente.OnExcecao+=new ExcecaoDelegate(TratarExcecao);
			cliente.OnRecebeDados+=new RecebeDadosDelegate(RecebeDados);
			cliente.OnDesconecta+=new DesconectaDelegate(TratarDesconexao);
			CriaConfiguraTimer();
			objLock=new object();
		}

		private void CriaConfiguraTimer(){
			tmrPacote=new System.Timers.Timer();
			tmrPacote.AutoReset=false;
			tmrPacote.Interval=10000;
			tmrPacote.Elapsed+=new System.Timers.ElapsedEventHandler(TratarTimerPacote);
			tmrPacote.Enabled=false;
		}

		/*
		 * Este delegate somente será chamado quando este objeto
		 * estiver no meio do recebimento de um pacote e o timer
		 * expirar. Isto significa que alguma comunicação durante
		 * o recebimento do pacote foi perdido e o objeto ficará
		 * esperando os bytes restantes. Após o tempo expirar ele
		 * será recolocado em modo normal onde o primeiro byte recebido
		 * sera o STX do pacote ou algum byte de retorno(ACK,NAK,BSY,DNY).
		 * */
		private void TratarTimerPacote(object sender,System.Timers.ElapsedEventArgs e){
			// Returning to idle drops the partial packet, so the next byte is read as a start
			// marker or return code.
			if(recebendoPacote){
				recebendoPacote=false;
				if(monitor!=null){
					byte[] pacote=new byte[bytesRecebidos];
					Array.Copy(dados,pacote,pacote.Length);
					string msg=String.Format("ERRO: Ocorreu um timeout durante o recebimento do pacote.\r\n({0})",Conversor.ByteArrayToHexStr(pacote));
					monitor.ExibeStatus(msg);
				}
			}
		}

		private void TratarDesconexao(){
			if(OnDesconecta!=null){
				foreach(DesconectaDelegate chamada in OnDesconecta.GetInvocationList()){
					chamada.BeginInvoke(null,null);
				}
			}
		}

		private void TratarExcecao(string classeExcecao, string msgExcecao){
			if(OnExcecao!=null){
				foreach(ExcecaoDelegate chamada in OnExcecao.GetInvocationList()){
					chamada.BeginInvoke(classeExcecao,msgExcecao,null,null);
				}
			}
		}

		private void ProcessaByte(byte b){
			try{
				if(!recebendoPacote){
					//primeiro byte do pacote
					if(b==INICIO_PACOTE){
						recebendoPacote=true;
						bytesRecebidos=0;
						bytesEsperados=3;	//EstaEnviando como sendo 4 somente depois de ler o proximo byte
						posDados=0;
					}
					else{
						PacoteRetornos retorno;
						string strBytes="";
					
						// An unknown byte is reported to subscribers as NAK and shown in the
						// monitor as hex.
						switch (b) {
					    case RET_NAK:
							retorno=PacoteRetornos.NAK;
							strBytes="NAK";
							break;
						case RET_BSY:
							retorno=PacoteRetornos.BSY;
							strBytes="BSY";
							break;
						case RET_DNY:
							retorno=PacoteRetornos.DNY;
							strBytes="DNY";
							break;
						case RET_ACK:
							retorno=PacoteRetornos.ACK;
							strBytes="ACK";
							break;
						default:
							retorno=PacoteRetornos.NAK;
							strBytes=Conversor.ConvertToHex(b);
							break;
						}
						if(OnRecebeRetorno!=null){
							foreach(PacoteRetornoRecebidoDelegate chamada in OnRecebeRetorno.GetInvocationList()){
								chamada.BeginInvoke(retorno,null,null);
							}
						}
						if(monitor!=null){
							monitor.ExibePacoteRecebido(strBytes);
						}
					}
				}
				else{//recebendo pacote
					//Reinicia o timer
					try{
						tmrPacote.Stop();
						tmrPacote.Start();
					}catch(Exception exTimer){
						if(monitor!=null)
								monitor.ExibeStatus("Erro ao configurar o timer: "+exTimer.Message.ToString());
					}

					bytesRecebidos+=1;
					if(bytesRecebidos==1){
						protocoloDados=(short)b;
					}else if(bytesRecebidos==2){
						// High byte first: 0x01 then 0x02 give 256 and then 258.
						bytesEsperados=b<<8;
					}else if(bytesRecebidos==3){
						bytesEsperados+=(short)b;
						dados=new byte[bytesEsperados];
						// With a 2-byte payload the total becomes 6: bytes 4 and 5 fill dados and
						// byte 6 completes the packet, its value unchecked; length zero completes
						// on byte 4.
						bytesEsperados+=4;
					}else if(bytesRecebidos==bytesEsperados){	//fim do pacote
						recebendoPacote=false;	//lido todo o pacote reinicia o processo de leitura
						tmrPacote.Stop();
						if(OnRecebePacote!=null){
							foreach(PacoteRecebidoDelegate chamada in OnRecebePacote.GetInvocationList()){
								chamada.BeginInvoke(protocoloDados,dados,null,null);
							}
						}
						if(monitor!=null){
							monitor.ExibePacoteRecebido(dados);
						}
					}
					else dados[posDados++]=b;
				}
			}
			catch(Exception e){
				// The parser keeps its current state after a failure.
				if(OnExcecao!=null){
					TratarExcecao(e.GetType().FullName,e.Message);
				}
				if(monitor!=null){
					monitor.ExibeStatus("Monitor.ProcessaByte: "+e.Message);
				}
			}
		}

		private void RecebeDados(byte[] dados){
			// Bytes from concurrent callbacks never interleave in the shared parser state.
			lock(objLock){
				foreach(byte b in dados){
					this.ProcessaByte(b);
				}
			}
		}

		/// <summary>
		/// Only the low byte of protocoloDados and the low 16 bits of the length are kept. Protocol
		/// 2 with AA BB gives 7B 02 00 02 AA BB 7D, and null data gives five bytes with length
		/// zero.
		/// </summary>
		private byte[] Empacotar(short protocoloDados,byte[] dados){
			byte[] retorno=new byte[5+(dados!=null ? dados.Length : 0)];
			retorno[0]=Convert.ToByte('{');
			retorno[1]=(byte)protocoloDados;
			if(dados!=null){
				retorno[2]=(byte)(dados.Length>>8);
				retorno[3]=(byte)(dados.Length);
				Array.Copy(dados,0,retorno,4,dados.Length);
			}else{
				retorno[2]=0x00;
				retorno[3]=0x00;
			}
			retorno[retorno.Length-1]=Convert.ToByte('}');
			return retorno;
		}
		
		public void Conectar(string host, int porta, int timeOut){
				try{
						cliente.Conectar(host,porta,timeOut);
						// Reached only when cliente.Conectar returns without throwing.
						if(monitor!=null){
							monitor.ExibeConexaoEstabelecida(host,porta);
						}
				}catch(Exception){
					throw;
				}
		}

		public void Desconectar(){
			cliente.Desconectar();
			if(monitor!=null){
				monitor.ExibeConexaoEncerrada();
			}
		}

		public void EnviarPacote(short protocoloDados, byte[] dados){
			try{
				byte[] pacote=Empacotar(protocoloDados,dados);
				cliente.Enviar(pacote,pacote.Length);
				if(monitor!=null){
					// The monitor logs the payload, not the framed packet.
					monitor.ExibePacoteEnviado(dados);
				}
			}
			catch(Exception){
				throw;
			}
		}		
	}
}
