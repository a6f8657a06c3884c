/*
 * Talks to network modules over UDP through one broadcast-enabled UdpClient, using port 32767 when
 * 0 is given. Each operation sends a one-letter command to the broadcast address or to one host:
 * 'X', 'U', 'L' plus a password, 'O' or 'E'. It then polls for a reply until the TimeCount limit,
 * pumping Windows Forms messages while it waits. Replies to 'X' are slash-separated ASCII fields
 * that TibboInfo parses. ListarModulos listens for the whole period and raises OnModuloLocalizado
 * for each matching reply, while BuscaModulo returns the first match. Both share a busy flag, so a
 * search started during another is refused at once. Login, Logout and Reboot decode the first
 * character of the reply.
 */
using System;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Windows.Forms;

using UtlTimeCount = Brarerix.Util.TimeCount;

namespace Brarerix.Net
{


	public class Tibbo
	{
		/// <summary>
		/// Every method reads from this one socket, so a datagram still queued from an earlier
		/// command is seen by the next read.
		/// </summary>
		private UdpClient client;
		private int udpPort;
		/// <summary>
		/// Set by ListarModulos and BuscaModulo. A second search that starts while one runs, for
		/// example one re-entered from a UI event during DoEvents, returns at once.
		/// </summary>
		private bool busy = false;

		public event ModuloLocalizadoDelegate OnModuloLocalizado;

		public Tibbo(int udpPort)
		{
			client = new UdpClient();
			client.EnableBroadcast = true;

			if (udpPort == 0)
				this.udpPort = 32767;
			else
				this.udpPort = udpPort;
		}

		#region Métodos internos

        /// <summary>
        /// A substring match: true if any list entry occurs anywhere in the reply. An empty entry
        /// matches every reply, because IndexOf("") returns 0.
        /// </summary>
        private bool VerificaProdutoLista(string produto, string[] lista)
        {
            foreach (string i in lista)
            {
                if (produto.IndexOf(i) >= 0)
                    return true;
            }

            return false;
        }

		/// <summary>
		/// The reply must split into exactly six fields, and the equipment number is fields 4 and 5
		/// joined. For example, "a/b/c/d/12/34" matches "1234", while a reply with seven fields
		/// never matches.
		/// </summary>
		private bool VerificaNumeroEquipamento(string[] produto, string numeroEquipamento)
		{
			if (produto.Length != 6)
			{
				return false;
			}

			if (produto[4] + produto[5] == numeroEquipamento)
			{
				return true;
			}

			return false;
		}

		#endregion
        
		#region Métodos Públicos

		/// <summary>
		/// Broadcasts 'X' and keeps listening for the full tempoBusca milliseconds, not stopping at
		/// the first reply. A null or empty product list accepts every reply. Handlers are started
		/// asynchronously, so they can still be running after this method returns.
		/// </summary>
		public void ListarModulos(int tempoBusca, string[] codProduto)
		{
			if (busy == true)
			{
				return;
			}

			busy = true;

			try
			{
				byte[] broadcast		= new byte[1];
                byte[] receiveBytes;
				IPEndPoint broadcastUdp	= new IPEndPoint(IPAddress.Parse("255.255.255.255"), udpPort);
				ASCIIEncoding encoding	= new ASCIIEncoding();
				string retorno			= "";

                UtlTimeCount timeCount = new UtlTimeCount();

				try
				{
					broadcast[0] = Convert.ToByte('X');
					client.Send(broadcast, 1, broadcastUdp);

                    timeCount.Inicializar();					
                    
                    // Each VerificarTimeOut call sleeps 1 ms, so the loop polls at most about once
                    // per millisecond, in addition to DoEvents.
                    while (timeCount.VerificarTimeOut(tempoBusca) == false)
					{
						if (client.Available > 0)
						{	
                            // Receive overwrites broadcastUdp with the sender's endpoint. That is
                            // how TibboInfo gets each module's own address.
                            receiveBytes    = client.Receive(ref broadcastUdp);			
                            retorno			= encoding.GetString(receiveBytes);

                            if ((codProduto == null) || (codProduto.Length == 0) || VerificaProdutoLista(retorno, codProduto))
                            {
                                TibboInfo tibbo = new TibboInfo(broadcastUdp, retorno);

                                if (OnModuloLocalizado != null)
                                {
                                    //separar as threads, alguns módulos dão atraso na resposta atrapalhando o controle de falhas de busca
                                    foreach (ModuloLocalizadoDelegate chamada in OnModuloLocalizado.GetInvocationList()) chamada.BeginInvoke(tibbo,null, null);
                                }
                            }
						}
						else
                        {
                            Application.DoEvents(); 
                        }
				    }
                }

				//Se ocorrer erro a exceção deve ser lançada para o procedimento que tentou buscar tomar providêncais
				catch(Exception)
				{
					throw;
				}
			}

			finally
			{
				busy = false;
			}
		}

		/// <summary>
		/// Same as the other overload, but a reply must also pass VerificaNumeroEquipamento.
		/// Replies that do not split into exactly six fields are skipped.
		/// </summary>
		public void ListarModulos(int tempoBusca, string[] codProduto, string numeroEquipamento)
		{
			if (busy == true)
			{
				return;
			}

			busy = true;

			try
			{
				byte[] broadcast		= new byte[1];
                byte[] receiveBytes;
				IPEndPoint broadcastUdp	= new IPEndPoint(IPAddress.Parse("255.255.255.255"), udpPort);
				ASCIIEncoding encoding	= new ASCIIEncoding();
				string retorno			= "";

                UtlTimeCount timeCount = new UtlTimeCount();

				try
				{
					broadcast[0] = Convert.ToByte('X');
					client.Send(broadcast, 1, broadcastUdp);

					timeCount.Inicializar();

                    while (timeCount.VerificarTimeOut(tempoBusca) == false)
					{
						if (client.Available > 0)
						{	
							receiveBytes	= client.Receive(ref broadcastUdp);			
							retorno			= encoding.GetString(receiveBytes);

							if (codProduto == null || codProduto.Length == 0 || VerificaProdutoLista(retorno, codProduto))
							{
								if (VerificaNumeroEquipamento(retorno.Split('/'), numeroEquipamento))
								{
									TibboInfo tibbo = new TibboInfo(broadcastUdp, retorno);

									if (OnModuloLocalizado != null)
									{
										foreach (ModuloLocalizadoDelegate chamada in OnModuloLocalizado.GetInvocationList()) chamada.BeginInvoke(tibbo, null, null);
									}
								}
							}
						}
						else
						{
                            Application.DoEvents();
						}
				    }
                }

				//Se ocorrer erro a exceção deve ser lançada para o procedimento que tentou buscar tomar providêncais
				catch(Exception)
				{
					throw;		
				}
			}

			finally
			{
				busy = false;
			}	
		}
        
        
		/// <summary>
		/// Returns RETORNO_OK with the first reply whose equipment number matches, or the first
		/// reply of any kind when numeroEquipamento is null or empty. On timeout it returns
		/// RETORNO_ERRO, and while another search runs it returns RETORNO_BUSY. tibboInfo stays
		/// null unless the result is OK.
		/// </summary>
		public int BuscaModulo(int tempoBusca, string numeroEquipamento, out TibboInfo tibboInfo)
		{
			tibboInfo = null;

			if (busy == true)
			{
				return TibboRetorno.RETORNO_BUSY;
			}
			
			busy = true;

			try
			{
				byte[] broadcast		= new byte[1];
				IPEndPoint broadcastUdp	= new IPEndPoint(IPAddress.Parse("255.255.255.255"), udpPort);
				ASCIIEncoding encoding	= new ASCIIEncoding();
                byte[] receiveBytes;
				string retorno			= "";

                UtlTimeCount timeCount = new UtlTimeCount();

			    try
			    {
				    broadcast[0] = Convert.ToByte('X');
				    client.Send(broadcast, 1, broadcastUdp);

				    timeCount.Inicializar();

                    while (timeCount.VerificarTimeOut(tempoBusca) == false)
				    {
					    if (client.Available > 0)
					    {	
						    receiveBytes	= client.Receive(ref broadcastUdp);			
						    retorno			= encoding.GetString(receiveBytes);

						    // A reply with the wrong number is skipped, and listening continues
						    // for the rest of the time limit.
						    if ((numeroEquipamento != null && numeroEquipamento.Length != 0 && VerificaNumeroEquipamento(retorno.Split('/'), numeroEquipamento) == false))
							    continue;

						    TibboInfo tibbo = new TibboInfo(broadcastUdp, retorno);
						    tibboInfo		= tibbo;

						    return TibboRetorno.RETORNO_OK;
					    }
					    else
					    {
                            Application.DoEvents();
					    }
				    }
				
				    return TibboRetorno.RETORNO_ERRO;
                }
                    
				//Se ocorrer erro a exceção deve ser lançada para o procedimento que tentou buscar tomar providêncais
				catch(Exception)
				{
					throw;		
				}			
			}

			finally
			{
				// The finally runs on both the OK and the ERRO return, so busy is cleared. The
				// RETORNO_BUSY path returns before the try and leaves the other search's flag
				// alone.
				busy = false;
			}
		}

		/// <summary>
		/// Sends 'X' to the given host, which may be a unicast address. The first datagram that
		/// arrives is accepted, whatever its sender.
		/// </summary>
		public int BuscaModulo(string host, int tempoBusca, out TibboInfo tibboInfo)
		{
			tibboInfo = null;

			if (busy == true)
			{
				return TibboRetorno.RETORNO_BUSY;
			}
			
			busy = true;

			try
			{
                byte[] broadcast		= new byte[1];
                byte[] receiveBytes;
				IPEndPoint broadcastUdp = new IPEndPoint(IPAddress.Parse(host), udpPort);
				ASCIIEncoding encoding	= new ASCIIEncoding();

				string retorno			= "";

                UtlTimeCount timeCount = new UtlTimeCount();

			    try
			    {
				    broadcast[0] = Convert.ToByte('X');
				    client.Send(broadcast, 1, broadcastUdp);

				    timeCount.Inicializar();					

                    while (timeCount.VerificarTimeOut(tempoBusca) == false)
				    {
					    if (client.Available > 0)
					    {	
						    receiveBytes	= client.Receive(ref broadcastUdp);			
						    retorno			= encoding.GetString(receiveBytes);

						    TibboInfo tibbo = new TibboInfo(broadcastUdp, retorno);
						    tibboInfo		= tibbo;

						    return TibboRetorno.RETORNO_OK;
					    }
					    else
					    {
                            Application.DoEvents();
					    }
				    }
				
				    return TibboRetorno.RETORNO_ERRO;
                }
                    
				//Se ocorrer erro a exceção deve ser lançada para o procedimento que tentou buscar tomar providêncais
				catch(Exception)
				{
					throw;		
				}			
			}

			finally
			{
				busy = false;
			}
		}

        /// <summary>
        /// Sends 'X' to host and turns the reply's connection flag into Aberta or Fechada. It
        /// returns SemResposta on timeout. This method does not check or set busy. The TibboInfo is
        /// built with the queried endpoint, not the sender's.
        /// </summary>
        public StatusConexaoTibbo ObterStatusConexaoModulo(string host,int timeOut)
		{
			IPEndPoint ipEndPoint	= new IPEndPoint(IPAddress.Parse(host), udpPort);
			ASCIIEncoding encoding	= new ASCIIEncoding();
			byte[] broadcastBytes   = new byte[1];
			UtlTimeCount timeCount  = new UtlTimeCount();
            string retorno			= "";

			broadcastBytes[0] = Convert.ToByte('X');

			timeCount.Inicializar();
			//Faz.Enviar.Broadcast:
			client.Send(broadcastBytes, broadcastBytes.Length, ipEndPoint);

			//'Aguarda.Retorno:
			while(timeCount.VerificarTimeOut(timeOut) == false)
			{
				if (client.Available > 0)
			    {	 
                    IPEndPoint remetente = new IPEndPoint(IPAddress.Any, 0);
                    byte[] receiveBytes = client.Receive(ref remetente);
                    if (!remetente.Address.Equals(ipEndPoint.Address) && !IPAddress.Broadcast.Equals(ipEndPoint.Address))
                        continue;
                    retorno = encoding.GetString(receiveBytes);
					//'Obtém.Tipo.Conexão

                    TibboInfo tibbo = new TibboInfo(ipEndPoint, retorno);

                    if (tibbo.StatusConexao == "Aberta")
						return StatusConexaoTibbo.Aberta;
					else 
						return StatusConexaoTibbo.Fechada;
			    } 
                else 
                {
                    Application.DoEvents();
                }
			}

			//Fim:
            return StatusConexaoTibbo.SemResposta;
        }

        /// <summary>
        /// Sends 'U' and returns the first slash-separated field of the reply without its first
        /// character. For example, "Qabc/def" gives "abc". It returns "" on timeout. An empty first
        /// field throws ArgumentOutOfRangeException from Substring.
        /// </summary>
        public string ObterIPModuloConectado(string host,int timeOut)
        { 
				IPEndPoint ipEndPoint	= new IPEndPoint(IPAddress.Parse(host), udpPort);
                ASCIIEncoding encoding	= new ASCIIEncoding();
                byte[] broadcastBytes   = new byte[1];
                UtlTimeCount timeCount  = new UtlTimeCount();
				string retorno			= "";            
            
                broadcastBytes[0] = Convert.ToByte('U');

				timeCount.Inicializar();
				//Faz.Enviar.Broadcast:
				client.Send(broadcastBytes, broadcastBytes.Length, ipEndPoint);

				//'Aguarda.Retorno:
				while(timeCount.VerificarTimeOut(timeOut) == false)
				{
					if (client.Available > 0)
					{	 
						IPEndPoint remetente = new IPEndPoint(IPAddress.Any, 0);
						byte[] receiveBytes = client.Receive(ref remetente);
						if (!remetente.Address.Equals(ipEndPoint.Address) && !IPAddress.Broadcast.Equals(ipEndPoint.Address))
							continue;
						retorno = encoding.GetString(receiveBytes);
						//'Obtém.IP.Modulo.Conectado

                        string[] result;

                        result = retorno.Split('/');

								return result[0].Substring(1);
					} 
                    else 
                    {
                        Application.DoEvents();
                    }
				}

				//Fim:
                return "";
            }

		/// <summary>
		/// Sends 'L' followed by the password; a null password sends just "L". A reply starting
		/// with 'A', 'R' or 'D' ends the wait. Any other first character is ignored and the wait
		/// continues. An empty datagram throws IndexOutOfRangeException when its first character is
		/// read.
		/// </summary>
		public RetornoLoginTibbo Login(string host, string senha, int timeOut)
		{
			ASCIIEncoding encoding	= new ASCIIEncoding();
			IPEndPoint ipEndPoint	= new IPEndPoint(IPAddress.Parse(host), udpPort);
			UtlTimeCount timeCount	= new UtlTimeCount();

			senha = 'L' + senha;
			byte[] sendBytes = encoding.GetBytes(senha);

			client.Send(sendBytes, sendBytes.Length, ipEndPoint);

			timeCount.Inicializar();

            while (timeCount.VerificarTimeOut(timeOut) == false)
			{
				if (client.Available > 0)
				{	 
                    IPEndPoint remetente = new IPEndPoint(IPAddress.Any, 0);
                    byte[] receiveBytes = client.Receive(ref remetente);
                    if (!remetente.Address.Equals(ipEndPoint.Address) && !IPAddress.Broadcast.Equals(ipEndPoint.Address))
                        continue;

					//Se retornar LA o login ativou o modo de configuração com sucesso!				
                    switch (encoding.GetString(receiveBytes)[0])
                    {
                        case 'A': //Aceito.Ativando:
                            return RetornoLoginTibbo.OK;
                        case 'R': //Rejeitado...Homem.Ocupado:
                            return RetornoLoginTibbo.Ocupado;
                        case 'D': //Rejeitado.Senha:
                            return RetornoLoginTibbo.SenhaInvalida;
                    }
				}
				else
				{
                    Application.DoEvents();
				}
			}

			return RetornoLoginTibbo.SemResposta;
		}

		/// <summary>
		/// Unlike Login, a reply with any other first character ends the wait at once with
		/// SemResposta.
		/// </summary>
		public RetornoLogoutTibbo Logout(string host, int timeOut)
		{				
			ASCIIEncoding encoding	= new ASCIIEncoding();
			IPEndPoint ipEndPoint	= new IPEndPoint(IPAddress.Parse(host), udpPort);
			UtlTimeCount timeCount	= new UtlTimeCount();

			byte[] sendBytes = encoding.GetBytes("O");

			client.Send(sendBytes, sendBytes.Length, ipEndPoint);

			timeCount.Inicializar();	
			
            while (timeCount.VerificarTimeOut(timeOut) == false)
			{
				if (client.Available > 0)
				{	 
                    IPEndPoint remetente = new IPEndPoint(IPAddress.Any, 0);
                    byte[] receiveBytes = client.Receive(ref remetente);
                    if (!remetente.Address.Equals(ipEndPoint.Address) && !IPAddress.Broadcast.Equals(ipEndPoint.Address))
                        continue;

                    switch (encoding.GetString(receiveBytes)[0])
                    {
                        //Aceito.Desativando:
                        case 'A':
						    return RetornoLogoutTibbo.OK;
                        //Rejeitado.Existe operação em andamento:
                        case 'D':
						    return RetornoLogoutTibbo.Rejeitado;
                        default:
                            return RetornoLogoutTibbo.SemResposta;
                    }
                }
				else
				{
                    Application.DoEvents();
				}
			}

			return RetornoLogoutTibbo.SemResposta;
		}	

		/// <summary>
		/// Like Login: replies whose first character is neither 'A' nor 'D' are ignored until the
		/// time limit.
		/// </summary>
		public RetornoRebootTibbo Reboot(string host, int timeOut)
		{
			ASCIIEncoding encoding	= new ASCIIEncoding();
			IPEndPoint ipEndPoint	= new IPEndPoint(IPAddress.Parse(host), udpPort);
			UtlTimeCount timeCount	= new UtlTimeCount();

			byte[] sendBytes = encoding.GetBytes("E");

			client.Send(sendBytes, sendBytes.Length, ipEndPoint);

			timeCount.Inicializar();

            while (timeCount.VerificarTimeOut(timeOut) == false)
			{
				if (client.Available > 0)
				{	 
                    IPEndPoint remetente = new IPEndPoint(IPAddress.Any, 0);
                    byte[] receiveBytes = client.Receive(ref remetente);
                    if (!remetente.Address.Equals(ipEndPoint.Address) && !IPAddress.Broadcast.Equals(ipEndPoint.Address))
                        continue;

                    switch (encoding.GetString(receiveBytes)[0])
                    {
                        //Aceito.Reiniciando:
                        case 'A':
                            return RetornoRebootTibbo.OK;
                        case 'D':
						    return RetornoRebootTibbo.Rejeitado;
                    }
				}
				else
				{
                    Application.DoEvents(); 
				}
			}

			return RetornoRebootTibbo.SemResposta;
        }

		#endregion
    }

	/// <summary>
	/// Parses one slash-separated reply. It needs at least six fields, a numeric field 1 and a
	/// field 2 of at least five characters. Otherwise the constructor throws
	/// IndexOutOfRangeException or FormatException.
	/// </summary>
	public class TibboInfo
	{
		private string ip;
		private int porta;
		private string numeroEquipamento;
		private string statusIP;
		private string statusConexao;
		private string modoOperacao;
		private string macAddress;
				
        /// <summary>
        /// Field 2 is read by position. Character 3 gives the IP mode, and character 4 being 'C'
        /// means the connection is open. Character 2 being 'E' means error mode. Otherwise, if
        /// character 1 is '*', character 0 being 'N' means normal mode and anything else means
        /// update mode. Character 1 not being '*' means configuration mode. For example, "N*xIC"
        /// gives "DHCP ativo", "Aberta" and "Normal".
        /// </summary>
        public TibboInfo(IPEndPoint remoteEndPoint, string pacote)
		{
			string[] _pacote = pacote.Split('/');

            
			// The IP comes from the endpoint passed in, not from the reply text.
			this.ip = remoteEndPoint.Address.ToString();
			this.porta = Convert.ToInt32(_pacote[1]);
			
			switch(_pacote[2][3])
			{
				case 'I':
					this.statusIP = "DHCP ativo";
					break;
				case 'M':
					this.statusIP = "IP fixo";
					break;
				default:
					this.statusIP = "Não obtido";
					break;
			}

			if(_pacote[2][4] == 'C')
				this.statusConexao = "Aberta";
			else
				this.statusConexao = "Fechada";

			// Fields 4 and 5 are joined, the same rule VerificaNumeroEquipamento uses.
			this.numeroEquipamento = _pacote[4] + _pacote[5];
			
			if(_pacote[2][2] == 'E')
			{
				this.modoOperacao = "Modo de Erro";
			}
			else if(_pacote[2][1] == '*')
			{
				if(_pacote[2][0] != 'N')
					this.modoOperacao = "Modo de Atualização";
				else
					this.modoOperacao = "Normal";
			}
			else 
				this.modoOperacao = "Modo de Configuração";
		}
		
		public string IP
		{
			get { return(this.ip); }
		}

		public int Porta
		{
			get { return(this.porta); }
		}

		public string NumeroEquipamento
		{
			get { return(this.numeroEquipamento); }
		}

		public string StatusIP
		{
			get { return(this.statusIP); }
		}

		public string StatusConexao
		{
			get { return(this.statusConexao); }
		}

		public string ModoOperacao
		{
			get { return(this.modoOperacao); }
			set { this.modoOperacao = value; }
		}

		/// <summary>
		/// The constructor leaves this null; only the setter fills it.
		/// </summary>
		public string MacAddress
		{
			get { return(this.macAddress); }
			set { this.macAddress = value; }
		}
    }
}
