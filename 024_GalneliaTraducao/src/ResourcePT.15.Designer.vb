Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    Partial Friend Class ResourcePT
        
        '''<summary>
        '''  Looks up a localized string similar to Dados duplicados: Já existe um Auditor com este número..
        '''</summary>
        Friend Shared ReadOnly Property P13595() As String
            Get
                Return ResourceManager.GetString("P13595", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Regra ID.
        '''</summary>
        Friend Shared ReadOnly Property P13596() As String
            Get
                Return ResourceManager.GetString("P13596", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Você não possui acesso a uma ou mais pontos utilizados nesta regra de avançada..
        '''</summary>
        Friend Shared ReadOnly Property P13597() As String
            Get
                Return ResourceManager.GetString("P13597", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados duplicados: Já existe um afastamento para o funcionário.
        '''</summary>
        Friend Shared ReadOnly Property P13598() As String
            Get
                Return ResourceManager.GetString("P13598", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não Informado: o Desbloqueio na Demissão somente pode ser selecionado quando a Data de Desligamento do Funcionário não estiver Bloqueada.
        '''</summary>
        Friend Shared ReadOnly Property P13599() As String
            Get
                Return ResourceManager.GetString("P13599", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis para atualização: O Afastamento selecionado não foi encontrado!.
        '''</summary>
        Friend Shared ReadOnly Property P136() As String
            Get
                Return ResourceManager.GetString("P136", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis para inclusão: Existe(m) Inclusão(ões) Parametrizada(s) desativada(s) e/ou sem acesso para o seu usuário..
        '''</summary>
        Friend Shared ReadOnly Property P1360() As String
            Get
                Return ResourceManager.GetString("P1360", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não Informado: o Desbloqueio na Demissão somente pode ser selecionado quando o Funcionário possuir Demissão Bloqueada.
        '''</summary>
        Friend Shared ReadOnly Property P13600() As String
            Get
                Return ResourceManager.GetString("P13600", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Rotina ID.
        '''</summary>
        Friend Shared ReadOnly Property P13601() As String
            Get
                Return ResourceManager.GetString("P13601", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Você não possui acesso a uma ou mais pontos utilizados nesta rotina de avançada..
        '''</summary>
        Friend Shared ReadOnly Property P13602() As String
            Get
                Return ResourceManager.GetString("P13602", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Empresa.
        '''</summary>
        Friend Shared ReadOnly Property P13603() As String
            Get
                Return ResourceManager.GetString("P13603", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à uma ou mais Empresas utilizadas na Configuração da Inclusão de seu tipo..
        '''</summary>
        Friend Shared ReadOnly Property P13604() As String
            Get
                Return ResourceManager.GetString("P13604", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Todos os Funcionários.
        '''</summary>
        Friend Shared ReadOnly Property P13605() As String
            Get
                Return ResourceManager.GetString("P13605", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à todos os Funcionários, i.e., o seu usuário não possui acesso a um ou mais funcionários de uma ou mais Empresas utilizadas na Configuração da Inclusão..
        '''</summary>
        Friend Shared ReadOnly Property P13606() As String
            Get
                Return ResourceManager.GetString("P13606", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Apenas um Funcionário<br/><br/> O Funcionário escolhido não possui acesso.
        '''</summary>
        Friend Shared ReadOnly Property P13607() As String
            Get
                Return ResourceManager.GetString("P13607", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Folha de Pagamento Efetivada.
        '''</summary>
        Friend Shared ReadOnly Property P13608() As String
            Get
                Return ResourceManager.GetString("P13608", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à Empresa utilizada na Folha de Pagamento Efetivada..
        '''</summary>
        Friend Shared ReadOnly Property P13609() As String
            Get
                Return ResourceManager.GetString("P13609", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Rotina Cadastros.
        '''</summary>
        Friend Shared ReadOnly Property P1361() As String
            Get
                Return ResourceManager.GetString("P1361", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Recurso indispónivel: A Rotina não possui todos os Pontos Obrigatórios..
        '''</summary>
        Friend Shared ReadOnly Property P13610() As String
            Get
                Return ResourceManager.GetString("P13610", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Seu usuário não tem permissão de Escrever em um ou mais pontos obrigatórios..
        '''</summary>
        Friend Shared ReadOnly Property P13611() As String
            Get
                Return ResourceManager.GetString("P13611", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Inclusão:&lt;br/&gt;. Você não possui acesso a um ou mais pontos que devem ser zerados..
        '''</summary>
        Friend Shared ReadOnly Property P13612() As String
            Get
                Return ResourceManager.GetString("P13612", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Inclusão:&lt;br/&gt;. Você não possui acesso a um ou mais pontos usados nas Condições e/ou Agregados..
        '''</summary>
        Friend Shared ReadOnly Property P13613() As String
            Get
                Return ResourceManager.GetString("P13613", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Regra ID:.
        '''</summary>
        Friend Shared ReadOnly Property P13614() As String
            Get
                Return ResourceManager.GetString("P13614", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso a uma ou mais pontos utilizados nesta regra de avançada..
        '''</summary>
        Friend Shared ReadOnly Property P13615() As String
            Get
                Return ResourceManager.GetString("P13615", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Rotina ID:.
        '''</summary>
        Friend Shared ReadOnly Property P13616() As String
            Get
                Return ResourceManager.GetString("P13616", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à uma ou mais Empresas referenciadas nas rotinas de avançada..
        '''</summary>
        Friend Shared ReadOnly Property P13617() As String
            Get
                Return ResourceManager.GetString("P13617", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: A Rotina de avançada selecionada não existe..
        '''</summary>
        Friend Shared ReadOnly Property P13618() As String
            Get
                Return ResourceManager.GetString("P13618", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Regra ID:.
        '''</summary>
        Friend Shared ReadOnly Property P13619() As String
            Get
                Return ResourceManager.GetString("P13619", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Rotina Cartões.
        '''</summary>
        Friend Shared ReadOnly Property P1362() As String
            Get
                Return ResourceManager.GetString("P1362", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à uma ou mais Empresas referenciadas nas rotinas de avançada..
        '''</summary>
        Friend Shared ReadOnly Property P13620() As String
            Get
                Return ResourceManager.GetString("P13620", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Buscar Funcionários, somente Demitidos:<br/><br/>Sem Acesso - você não possui &quot;inserir&quot; em Demissão;.
        '''</summary>
        Friend Shared ReadOnly Property P13621() As String
            Get
                Return ResourceManager.GetString("P13621", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Buscar Funcionários, somente Não Demitidos:<br/><br/>Sem Acesso - você não possui &quot;inserir&quot; em Contratação ou &quot;inserir&quot; em Afastamentos.
        '''</summary>
        Friend Shared ReadOnly Property P13622() As String
            Get
                Return ResourceManager.GetString("P13622", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Buscar Funcionários, Demitidos, Não demitidos:<br/><br/>Sem Acesso - pelo menos uma das seguinte condições são aplicáveis:&lt;/li&gt;&lt;li&gt;Empresa grupo específica sem acesso;&lt;br/&gt;&lt;li&gt;Funcionário específico sem acesso;&lt;br/&gt;&lt;li&gt;Contexto sem acesso a &quot;inserir&quot; em Demissão e/ou Contratação e/ou Afastamentos.
        '''</summary>
        Friend Shared ReadOnly Property P13623() As String
            Get
                Return ResourceManager.GetString("P13623", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;b&gt;Situação do Arquivo da Folha de Pagamento: Incompleta&lt;/b&gt;&lt;br/&gt;&lt;br/&gt;Você não possui acesso a uma ou mais Empresas referenciadas no Arquivo da Folha de Pagamento..
        '''</summary>
        Friend Shared ReadOnly Property P13624() As String
            Get
                Return ResourceManager.GetString("P13624", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso:&lt;br/&gt;&lt;br/&gt;Você não possui acesso a uma ou mais Empresas referenciadas nas Regras de Apuração..
        '''</summary>
        Friend Shared ReadOnly Property P13625() As String
            Get
                Return ResourceManager.GetString("P13625", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso por Empresa:&lt;br/&gt;Você não possui acesso a uma ou mais Empresas referenciadas nas Contabilizações. .
        '''</summary>
        Friend Shared ReadOnly Property P13626() As String
            Get
                Return ResourceManager.GetString("P13626", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Recurso Indisponível: A Contabilização possui valor fixo/rateio e Você não tem acesso de leitura ao Plano de Contas..
        '''</summary>
        Friend Shared ReadOnly Property P13627() As String
            Get
                Return ResourceManager.GetString("P13627", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Cálculo Inválido ou não satisfaz os Tipos de Averbação referenciados na Contabilização..
        '''</summary>
        Friend Shared ReadOnly Property P13628() As String
            Get
                Return ResourceManager.GetString("P13628", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso a um ou mais pontos de gestão utilizados nas Regras de Apuração..
        '''</summary>
        Friend Shared ReadOnly Property P13629() As String
            Get
                Return ResourceManager.GetString("P13629", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Recurso Indisponível: A Regra de Apuração possui valor fixo/rateio e Você não tem acesso de leitura ao Plano de Contas.. 
        '''</summary>
        Friend Shared ReadOnly Property P1363() As String
            Get
                Return ResourceManager.GetString("P1363", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso em Leitura em um ou mais pontos de gestão utilizados pela Regra de Apuração..
        '''</summary>
        Friend Shared ReadOnly Property P13630() As String
            Get
                Return ResourceManager.GetString("P13630", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados inválidos: Se a Contabilização possui valores em Pontos, só pode haver valores em Contas..
        '''</summary>
        Friend Shared ReadOnly Property P13631() As String
            Get
                Return ResourceManager.GetString("P13631", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados inválidos: Se a Contabilização possui valores em Contas, só pode haver valores em Pontos..
        '''</summary>
        Friend Shared ReadOnly Property P13632() As String
            Get
                Return ResourceManager.GetString("P13632", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso em Leitura a um ou mais pontos de gestão utilizados na Contabilização..
        '''</summary>
        Friend Shared ReadOnly Property P13633() As String
            Get
                Return ResourceManager.GetString("P13633", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direto de Acesso: Você não possui acesso à Origem/Destino informada na Contabilização..
        '''</summary>
        Friend Shared ReadOnly Property P13634() As String
            Get
                Return ResourceManager.GetString("P13634", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Tipos de Averbações não satisfaz a Origem/Destino e Agregação ou Adicionais do Funcionário..
        '''</summary>
        Friend Shared ReadOnly Property P13635() As String
            Get
                Return ResourceManager.GetString("P13635", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Limite de dias não foi configurado..
        '''</summary>
        Friend Shared ReadOnly Property P13636() As String
            Get
                Return ResourceManager.GetString("P13636", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso em Leitura em um ou mais dos Pontos utilizados Recibarios..
        '''</summary>
        Friend Shared ReadOnly Property P13637() As String
            Get
                Return ResourceManager.GetString("P13637", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso a uma ou mais Empresas referenciadas nos Recibos Padrões de Recebimentos..
        '''</summary>
        Friend Shared ReadOnly Property P13638() As String
            Get
                Return ResourceManager.GetString("P13638", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados inválidos: Recibo padrão de recebimentos possuir escopo pessoal e a Empresa possuir escopo importado..
        '''</summary>
        Friend Shared ReadOnly Property P13639() As String
            Get
                Return ResourceManager.GetString("P13639", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Calendário.
        '''</summary>
        Friend Shared ReadOnly Property P1364() As String
            Get
                Return ResourceManager.GetString("P1364", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à Empresa utilizada no Cálculo Referência..
        '''</summary>
        Friend Shared ReadOnly Property P13640() As String
            Get
                Return ResourceManager.GetString("P13640", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Recurso de Dispositivo Móvel não configurado ..
        '''</summary>
        Friend Shared ReadOnly Property P13641() As String
            Get
                Return ResourceManager.GetString("P13641", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: O Local de Trabalho não está configurado para capturar Batimentos Clock..
        '''</summary>
        Friend Shared ReadOnly Property P13642() As String
            Get
                Return ResourceManager.GetString("P13642", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados inválidos: Ajustes da Equipe não possui um funcionário para capturar o batimento Batimentos Mobile..
        '''</summary>
        Friend Shared ReadOnly Property P13643() As String
            Get
                Return ResourceManager.GetString("P13643", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Máscara do Endereço. 
        '''</summary>
        Friend Shared ReadOnly Property P13644() As String
            Get
                Return ResourceManager.GetString("P13644", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to  Direito de Acesso: Você não possui acesso à um ou mais Centros de Custo's utilizados no Cálculo Referência..
        '''</summary>
        Friend Shared ReadOnly Property P13645() As String
            Get
                Return ResourceManager.GetString("P13645", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to  Direito de Acesso: Você não possui acesso à um ou mais Locais de Trabalho utilizado no Cálculo Referência..
        '''</summary>
        Friend Shared ReadOnly Property P13646() As String
            Get
                Return ResourceManager.GetString("P13646", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to  Direito de Acesso: Você não possui acesso à um ou mais Estabelecimentos utilizado no Cálculo Referência..
        '''</summary>
        Friend Shared ReadOnly Property P13647() As String
            Get
                Return ResourceManager.GetString("P13647", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: O Template Auditor está associado à uma desativada.
        '''</summary>
        Friend Shared ReadOnly Property P13648() As String
            Get
                Return ResourceManager.GetString("P13648", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso ao um ou mais Centro de Custo's utilizado no Template Auditor Centro de Custo..
        '''</summary>
        Friend Shared ReadOnly Property P13649() As String
            Get
                Return ResourceManager.GetString("P13649", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso ao um ou mais Local's de Trabalho utilizado no Template Auditor Local de Trabalho..
        '''</summary>
        Friend Shared ReadOnly Property P1365() As String
            Get
                Return ResourceManager.GetString("P1365", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso ao um ou mais Estabelecimento's utilizado no Template Auditor Estabelecimento..
        '''</summary>
        Friend Shared ReadOnly Property P13650() As String
            Get
                Return ResourceManager.GetString("P13650", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Nenhum Equipamento com método  de captura solicitado. 
        '''</summary>
        Friend Shared ReadOnly Property P13651() As String
            Get
                Return ResourceManager.GetString("P13651", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Um ou mais Empresas Grupo não possuirem Reconhecimento por Face habilitado nos Equipamentos associados..
        '''</summary>
        Friend Shared ReadOnly Property P13652() As String
            Get
                Return ResourceManager.GetString("P13652", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Um ou mais Equipamentos associados não permitem que manutenção aos dados de Reconhecimento por Face..
        '''</summary>
        Friend Shared ReadOnly Property P13653() As String
            Get
                Return ResourceManager.GetString("P13653", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Duplicados: Já existe um(a) Inclusão de Funcionário com o Código Matricula informado.
        '''</summary>
        Friend Shared ReadOnly Property P13654() As String
            Get
                Return ResourceManager.GetString("P13654", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to  Valor não permitido: PIS não pode ser igual a 00000000000.
        '''</summary>
        Friend Shared ReadOnly Property P13655() As String
            Get
                Return ResourceManager.GetString("P13655", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis para Gerar Resumo por Empresa: A Inclusão de Funcionário teve PIS alterado que provocou uma movimentação na Empresa..
        '''</summary>
        Friend Shared ReadOnly Property P13656() As String
            Get
                Return ResourceManager.GetString("P13656", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Código da Região não pode ser vazio..
        '''</summary>
        Friend Shared ReadOnly Property P13657() As String
            Get
                Return ResourceManager.GetString("P13657", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Código da Região já cadastrado. Informe o próximo disponível para continuar..
        '''</summary>
        Friend Shared ReadOnly Property P13658() As String
            Get
                Return ResourceManager.GetString("P13658", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Esse recurso está suspenso por questões de segurança..
        '''</summary>
        Friend Shared ReadOnly Property P13659() As String
            Get
                Return ResourceManager.GetString("P13659", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor(es) inválido do(s) círculo&lt;br/&gt;&lt;br/&gt;O Nome não pode conter acentos, barra &quot;/&quot;, underline &quot;_&quot; *,:&lt;;&gt;{}[]+=°(). 
        '''</summary>
        Friend Shared ReadOnly Property P1366() As String
            Get
                Return ResourceManager.GetString("P1366", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dispositivo endereçado com IP cadastrado em uma inclusão..
        '''</summary>
        Friend Shared ReadOnly Property P13660() As String
            Get
                Return ResourceManager.GetString("P13660", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: O Funcionário selecionado está bloqueado..
        '''</summary>
        Friend Shared ReadOnly Property P13661() As String
            Get
                Return ResourceManager.GetString("P13661", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados inválidos: Lançamento automático de Abono é obrigatória e deve ser somente de Jornada - HD..
        '''</summary>
        Friend Shared ReadOnly Property P13662() As String
            Get
                Return ResourceManager.GetString("P13662", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Lançamento automático de Atraso e Lançamento automático de Saída Antecipada são telas incompatíveis e não podem possuir Códigos iguais..
        '''</summary>
        Friend Shared ReadOnly Property P13663() As String
            Get
                Return ResourceManager.GetString("P13663", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Opção de Favorito não está disponível, uma vez que Não é Informação Básica..
        '''</summary>
        Friend Shared ReadOnly Property P13664() As String
            Get
                Return ResourceManager.GetString("P13664", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não Informado: Período de Ponto não foi Selecionado..
        '''</summary>
        Friend Shared ReadOnly Property P13665() As String
            Get
                Return ResourceManager.GetString("P13665", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Duplicados: Já existe uma Inclusão associada ao Afastamento Selecionado para a Data e o Funcionário Informado..
        '''</summary>
        Friend Shared ReadOnly Property P13666() As String
            Get
                Return ResourceManager.GetString("P13666", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor Duplicado: Já existe uma Incidência Adicional cadastrada com o Tipo selecionado.
        '''</summary>
        Friend Shared ReadOnly Property P13667() As String
            Get
                Return ResourceManager.GetString("P13667", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Inválida: O valor da Data Inicial se encontra dentro de um Período de Ponto Efetivado..
        '''</summary>
        Friend Shared ReadOnly Property P13668() As String
            Get
                Return ResourceManager.GetString("P13668", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Inválidos: Saldo de Folgas não pode ser editado somente na inclusão..
        '''</summary>
        Friend Shared ReadOnly Property P13669() As String
            Get
                Return ResourceManager.GetString("P13669", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Horário não participa da Rotina Auditoria..
        '''</summary>
        Friend Shared ReadOnly Property P1367() As String
            Get
                Return ResourceManager.GetString("P1367", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to A Opção de Tolerância máxima somente pode ser selecionada quando a Opção de Tolerância dentro do Dia estiver marcada..
        '''</summary>
        Friend Shared ReadOnly Property P13670() As String
            Get
                Return ResourceManager.GetString("P13670", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não Informado: Localização negada..
        '''</summary>
        Friend Shared ReadOnly Property P13671() As String
            Get
                Return ResourceManager.GetString("P13671", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não Informado: Você não permitiu o uso de Câmera no aplicativo..
        '''</summary>
        Friend Shared ReadOnly Property P13672() As String
            Get
                Return ResourceManager.GetString("P13672", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: O Dispositivo Móvel não possui uma Empresa configurada..
        '''</summary>
        Friend Shared ReadOnly Property P13673() As String
            Get
                Return ResourceManager.GetString("P13673", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Duplicados: Já existe um &quot;De-Para&quot; com o Fator e a Incidência Informados..
        '''</summary>
        Friend Shared ReadOnly Property P13674() As String
            Get
                Return ResourceManager.GetString("P13674", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Duplicados: Já existe um &quot;De-Para&quot; com a Incidência de Incidência Informada..
        '''</summary>
        Friend Shared ReadOnly Property P13675() As String
            Get
                Return ResourceManager.GetString("P13675", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Funcionário Desligado: Você não possui &quot;Inserir&quot; nas Funções Manutenção de Demissão e/ou Desligamento..
        '''</summary>
        Friend Shared ReadOnly Property P13676() As String
            Get
                Return ResourceManager.GetString("P13676", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Típo de Local de Trabalho não foi selecionado. 
        '''</summary>
        Friend Shared ReadOnly Property P13677() As String
            Get
                Return ResourceManager.GetString("P13677", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados em Uso: O Dispositivo encontra-se associado à um Local de Trabalho.
        '''</summary>
        Friend Shared ReadOnly Property P13678() As String
            Get
                Return ResourceManager.GetString("P13678", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: Não pode ser maior ou igual a Tolerância entre Saídas Antecipadas.
        '''</summary>
        Friend Shared ReadOnly Property P13679() As String
            Get
                Return ResourceManager.GetString("P13679", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados not found: The mobile device does not have, at least, one pattern authorized..
        '''</summary>
        Friend Shared ReadOnly Property P1368() As String
            Get
                Return ResourceManager.GetString("P1368", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: Não pode ser maior ou igual a Tolerância entre Atrasos.
        '''</summary>
        Friend Shared ReadOnly Property P13680() As String
            Get
                Return ResourceManager.GetString("P13680", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor duplicado: IP já cadastrado nesta empresa..
        '''</summary>
        Friend Shared ReadOnly Property P13681() As String
            Get
                Return ResourceManager.GetString("P13681", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Duplicados: Já existe um Batimento com o Dispositivo, Data e Hora informados..
        '''</summary>
        Friend Shared ReadOnly Property P13682() As String
            Get
                Return ResourceManager.GetString("P13682", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Insuficientes: não há informações Marca D&apos;água para selecionar..
        '''</summary>
        Friend Shared ReadOnly Property P13683() As String
            Get
                Return ResourceManager.GetString("P13683", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Duplicados: Já existe um Funcionário atribuído a este dispositivo, Escala, e Data informados..
        '''</summary>
        Friend Shared ReadOnly Property P13684() As String
            Get
                Return ResourceManager.GetString("P13684", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Duplicados: Já existe uma Integração de Dispositivos com este Código.
        '''</summary>
        Friend Shared ReadOnly Property P13685() As String
            Get
                Return ResourceManager.GetString("P13685", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Selecionados: Sem o Tempo de Permanência a Contabilização não é gerada.
        '''</summary>
        Friend Shared ReadOnly Property P13686() As String
            Get
                Return ResourceManager.GetString("P13686", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Não há Pontos configurados na Geração de Interface..
        '''</summary>
        Friend Shared ReadOnly Property P13687() As String
            Get
                Return ResourceManager.GetString("P13687", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Inválida: é maior que a Data final. 
        '''</summary>
        Friend Shared ReadOnly Property P13688() As String
            Get
                Return ResourceManager.GetString("P13688", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Encontrados: Template Auditor de Equipe associado não possui Email Equipe.
        '''</summary>
        Friend Shared ReadOnly Property P13689() As String
            Get
                Return ResourceManager.GetString("P13689", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados acima do limite permitido !&lt;br&gt; Campo Observação, máximo 81 caracteres..
        '''</summary>
        Friend Shared ReadOnly Property P1369() As String
            Get
                Return ResourceManager.GetString("P1369", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: A Empresa selecionada para as Regras de Rateio não habilitado Rateio..
        '''</summary>
        Friend Shared ReadOnly Property P13690() As String
            Get
                Return ResourceManager.GetString("P13690", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados de Empréstimos não coincidem..
        '''</summary>
        Friend Shared ReadOnly Property P13691() As String
            Get
                Return ResourceManager.GetString("P13691", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: As datas não estão propícias..
        '''</summary>
        Friend Shared ReadOnly Property P13692() As String
            Get
                Return ResourceManager.GetString("P13692", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Alimentador de Folha não possui Escala.
        '''</summary>
        Friend Shared ReadOnly Property P13693() As String
            Get
                Return ResourceManager.GetString("P13693", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Duplicados: Já existe um Lote de Ajuste Automático para a Empresa e Período de PontoInformados..
        '''</summary>
        Friend Shared ReadOnly Property P13694() As String
            Get
                Return ResourceManager.GetString("P13694", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Intítulo não pode ser vazio..
        '''</summary>
        Friend Shared ReadOnly Property P13695() As String
            Get
                Return ResourceManager.GetString("P13695", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data início ao Lote passou..
        '''</summary>
        Friend Shared ReadOnly Property P13696() As String
            Get
                Return ResourceManager.GetString("P13696", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: O Tempo de espara não pode ser igual ou maior do que 7 dias..
        '''</summary>
        Friend Shared ReadOnly Property P13697() As String
            Get
                Return ResourceManager.GetString("P13697", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Configurados: Arquivos de réplica não estão configurados..
        '''</summary>
        Friend Shared ReadOnly Property P13698() As String
            Get
                Return ResourceManager.GetString("P13698", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Arquivos de Réplica não está configurado..
        '''</summary>
        Friend Shared ReadOnly Property P13699() As String
            Get
                Return ResourceManager.GetString("P13699", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Um ou mais dos Funcionários associados à Dependência estão com demissão bloqueada e não podem se desassociar da mesma..
        '''</summary>
        Friend Shared ReadOnly Property P137() As String
            Get
                Return ResourceManager.GetString("P137", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Arquivos de Réplica não está configurado..
        '''</summary>
        Friend Shared ReadOnly Property P1370() As String
            Get
                Return ResourceManager.GetString("P1370", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: A Assinatura Digital não está configurada..
        '''</summary>
        Friend Shared ReadOnly Property P13700() As String
            Get
                Return ResourceManager.GetString("P13700", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: A Tarefa de Órgão Planejador selecionado está associada a um Processo..
        '''</summary>
        Friend Shared ReadOnly Property P13701() As String
            Get
                Return ResourceManager.GetString("P13701", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: O Órgão Planejador não possui nenhuma Tarefa associada a ele..
        '''</summary>
        Friend Shared ReadOnly Property P13702() As String
            Get
                Return ResourceManager.GetString("P13702", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Empresa Grupo não pode ser Vazio..
        '''</summary>
        Friend Shared ReadOnly Property P13703() As String
            Get
                Return ResourceManager.GetString("P13703", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Órgão Planejador não pode ser Vazio..
        '''</summary>
        Friend Shared ReadOnly Property P13704() As String
            Get
                Return ResourceManager.GetString("P13704", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data não informada, está Vazia..
        '''</summary>
        Friend Shared ReadOnly Property P13705() As String
            Get
                Return ResourceManager.GetString("P13705", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data se encontra Viciada: Prévia indisponível..
        '''</summary>
        Friend Shared ReadOnly Property P13706() As String
            Get
                Return ResourceManager.GetString("P13706", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Insuficientes para Gerar Orçamento do Processo: A Tarefa de Órgão Planejador selecionado não possui nenhuma Tarefa associada a ele..
        '''</summary>
        Friend Shared ReadOnly Property P13707() As String
            Get
                Return ResourceManager.GetString("P13707", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data previsão não ser maior que Data final..
        '''</summary>
        Friend Shared ReadOnly Property P13708() As String
            Get
                Return ResourceManager.GetString("P13708", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Configurados: A Tarefa Planejadora não possui Template Auditor Associado..
        '''</summary>
        Friend Shared ReadOnly Property P13709() As String
            Get
                Return ResourceManager.GetString("P13709", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Grupo de Job Oracle não pode ser Vazio..
        '''</summary>
        Friend Shared ReadOnly Property P1371() As String
            Get
                Return ResourceManager.GetString("P1371", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Inicial está bloqueada pela Data de Virada..
        '''</summary>
        Friend Shared ReadOnly Property P13710() As String
            Get
                Return ResourceManager.GetString("P13710", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Encontrados: Etapa não pode ser Vazio..
        '''</summary>
        Friend Shared ReadOnly Property P13711() As String
            Get
                Return ResourceManager.GetString("P13711", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Previsão está menor que a Máxima Permitida pela Tarefa selecionada..
        '''</summary>
        Friend Shared ReadOnly Property P13712() As String
            Get
                Return ResourceManager.GetString("P13712", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Não há uma Etapa selecionada..
        '''</summary>
        Friend Shared ReadOnly Property P13713() As String
            Get
                Return ResourceManager.GetString("P13713", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: A Etapa já finalizada..
        '''</summary>
        Friend Shared ReadOnly Property P13714() As String
            Get
                Return ResourceManager.GetString("P13714", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Encontrados: Qualificadora obrigatória não preenchida..
        '''</summary>
        Friend Shared ReadOnly Property P13715() As String
            Get
                Return ResourceManager.GetString("P13715", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Não foram encontradas Qualificadoras Habilitadas para o Processo selecionado..
        '''</summary>
        Friend Shared ReadOnly Property P13716() As String
            Get
                Return ResourceManager.GetString("P13716", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Um ou mais Processos possui a Qualificadora&apos;.
        '''</summary>
        Friend Shared ReadOnly Property P13717() As String
            Get
                Return ResourceManager.GetString("P13717", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Informados: Data Inicial está Vazio..
        '''</summary>
        Friend Shared ReadOnly Property P13718() As String
            Get
                Return ResourceManager.GetString("P13718", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado indisponível: O Recurso selecionado não foi encontrado!.
        '''</summary>
        Friend Shared ReadOnly Property P13719() As String
            Get
                Return ResourceManager.GetString("P13719", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado inválido de Hierarquia de Acesso: Círculo Usuário não existe mais..
        '''</summary>
        Friend Shared ReadOnly Property P1372() As String
            Get
                Return ResourceManager.GetString("P1372", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Informados: Data Final está Vazio..
        '''</summary>
        Friend Shared ReadOnly Property P13720() As String
            Get
                Return ResourceManager.GetString("P13720", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado indisponível: Qualificadora/Linha de Pedido/Recurso/Etapa já está cadastrado(a)..
        '''</summary>
        Friend Shared ReadOnly Property P13721() As String
            Get
                Return ResourceManager.GetString("P13721", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Configurados: A Tarefa Planejador não possui Template Auditor Associado..
        '''</summary>
        Friend Shared ReadOnly Property P13722() As String
            Get
                Return ResourceManager.GetString("P13722", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado Inválido: Uma ou mais Empresas possui o Escopo Importado..
        '''</summary>
        Friend Shared ReadOnly Property P13723() As String
            Get
                Return ResourceManager.GetString("P13723", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado Inválido: Uma ou mais Empresas possui o Escopo Empresa Estendida..
        '''</summary>
        Friend Shared ReadOnly Property P13724() As String
            Get
                Return ResourceManager.GetString("P13724", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado Inválido: Uma ou mais Empresas possui o Escopo Empresa Dependente..
        '''</summary>
        Friend Shared ReadOnly Property P13725() As String
            Get
                Return ResourceManager.GetString("P13725", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado Inválido: Uma ou mais Empresas não estão no Escopo Importado..
        '''</summary>
        Friend Shared ReadOnly Property P13726() As String
            Get
                Return ResourceManager.GetString("P13726", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Não é possível exibir a tarefa pois o template associado incompatível..
        '''</summary>
        Friend Shared ReadOnly Property P13727() As String
            Get
                Return ResourceManager.GetString("P13727", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado Inválido: Uma ou mais Empresas não estão no Escopo Estendida..
        '''</summary>
        Friend Shared ReadOnly Property P13728() As String
            Get
                Return ResourceManager.GetString("P13728", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor em tela está revogado: o escopo do cargo Auditor foi alterado após a abertura da tela.
        '''</summary>
        Friend Shared ReadOnly Property P13729() As String
            Get
                Return ResourceManager.GetString("P13729", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Duplicados: Já existe uma Transferência de Funcionário com a Data Para e Empresa Para informados..
        '''</summary>
        Friend Shared ReadOnly Property P1373() As String
            Get
                Return ResourceManager.GetString("P1373", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à uma ou mais Empresas utilizadas no Template Referência..
        '''</summary>
        Friend Shared ReadOnly Property P13730() As String
            Get
                Return ResourceManager.GetString("P13730", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Inválida: Durante a geração de estágio o Template Auditor da Tarefa não possui nenhum recurso associado ou Todos os recursos associados à Tarefa são Concluídos ou Cancelados..
        '''</summary>
        Friend Shared ReadOnly Property P13731() As String
            Get
                Return ResourceManager.GetString("P13731", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Usuário já Gravou o Planejamento Realizado..
        '''</summary>
        Friend Shared ReadOnly Property P13732() As String
            Get
                Return ResourceManager.GetString("P13732", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Informações desatualizadas! Foram efetuadas alterações nos dados do Planejamento Realizado iniciado nesta tela. (ver detalhes).
        '''</summary>
        Friend Shared ReadOnly Property P13733() As String
            Get
                Return ResourceManager.GetString("P13733", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Documento inválido: Somente é possível baixar documentos768 Kb..
        '''</summary>
        Friend Shared ReadOnly Property P13734() As String
            Get
                Return ResourceManager.GetString("P13734", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to O recurso já foi incluído..
        '''</summary>
        Friend Shared ReadOnly Property P13735() As String
            Get
                Return ResourceManager.GetString("P13735", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to O processo no qual a tarefa planejadora está associada foi excluído do sistema..
        '''</summary>
        Friend Shared ReadOnly Property P13736() As String
            Get
                Return ResourceManager.GetString("P13736", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Não foi possível excluir o processo em questão, pois ele já está associado a uma tarefa de Órgão Planejador..
        '''</summary>
        Friend Shared ReadOnly Property P13737() As String
            Get
                Return ResourceManager.GetString("P13737", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Edição da Data Fim Prevista não permitida..
        '''</summary>
        Friend Shared ReadOnly Property P13738() As String
            Get
                Return ResourceManager.GetString("P13738", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Edição da Data Prevista Início não permitida..
        '''</summary>
        Friend Shared ReadOnly Property P13739() As String
            Get
                Return ResourceManager.GetString("P13739", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Recurso de Configurações Regionais Clock Servidor/PoD não está configurada..
        '''</summary>
        Friend Shared ReadOnly Property P1374() As String
            Get
                Return ResourceManager.GetString("P1374", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à uma ou mais Empresas referenciadas na Regra do Monitoramento..
        '''</summary>
        Friend Shared ReadOnly Property P13740() As String
            Get
                Return ResourceManager.GetString("P13740", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Inicial é inferior à Data Inicial do Período de Ponto..
        '''</summary>
        Friend Shared ReadOnly Property P13741() As String
            Get
                Return ResourceManager.GetString("P13741", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Final é superior à Data Final do Período de Ponto..
        '''</summary>
        Friend Shared ReadOnly Property P13742() As String
            Get
                Return ResourceManager.GetString("P13742", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Inicial está posterior à Data Final..
        '''</summary>
        Friend Shared ReadOnly Property P13743() As String
            Get
                Return ResourceManager.GetString("P13743", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: O Grupo de Regras Monitoramento associado não possui nenhuma Regra..
        '''</summary>
        Friend Shared ReadOnly Property P13744() As String
            Get
                Return ResourceManager.GetString("P13744", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Insuficientes: Quantidade máxima inferior à quantidade de participantes do grupo..
        '''</summary>
        Friend Shared ReadOnly Property P13745() As String
            Get
                Return ResourceManager.GetString("P13745", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Equipamento não informado: configuração tem carga automática ativado..
        '''</summary>
        Friend Shared ReadOnly Property P13746() As String
            Get
                Return ResourceManager.GetString("P13746", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Método de Captura não possui cadastro de física cadastrada..
        '''</summary>
        Friend Shared ReadOnly Property P13747() As String
            Get
                Return ResourceManager.GetString("P13747", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Usuário já Gravou a lista de participantes..
        '''</summary>
        Friend Shared ReadOnly Property P13748() As String
            Get
                Return ResourceManager.GetString("P13748", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponível: Um ou mais funcionários selecionados estão com o campo PIS com dados inconsistentes..
        '''</summary>
        Friend Shared ReadOnly Property P13749() As String
            Get
                Return ResourceManager.GetString("P13749", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Regra de Monitoramento não permite edição..
        '''</summary>
        Friend Shared ReadOnly Property P1375() As String
            Get
                Return ResourceManager.GetString("P1375", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Quantidade limitada ao número de funcionários à selecionar. 
        '''</summary>
        Friend Shared ReadOnly Property P13750() As String
            Get
                Return ResourceManager.GetString("P13750", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: A opção &quot;Todos&quot; não incluem os funcionários sem matricula..
        '''</summary>
        Friend Shared ReadOnly Property P13751() As String
            Get
                Return ResourceManager.GetString("P13751", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à uma ou mais Empresas utilizadas para selecionar o Processo da Prévia de Orçamento..
        '''</summary>
        Friend Shared ReadOnly Property P13752() As String
            Get
                Return ResourceManager.GetString("P13752", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Data Inválida..
        '''</summary>
        Friend Shared ReadOnly Property P13753() As String
            Get
                Return ResourceManager.GetString("P13753", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Período de Pontuação: Não iniciado..
        '''</summary>
        Friend Shared ReadOnly Property P13754() As String
            Get
                Return ResourceManager.GetString("P13754", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: Data superior à Data Final do Evento..
        '''</summary>
        Friend Shared ReadOnly Property P13755() As String
            Get
                Return ResourceManager.GetString("P13755", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não informado: Data vazia..
        '''</summary>
        Friend Shared ReadOnly Property P13756() As String
            Get
                Return ResourceManager.GetString("P13756", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: Data anterior à Data Inicial do Evento..
        '''</summary>
        Friend Shared ReadOnly Property P13757() As String
            Get
                Return ResourceManager.GetString("P13757", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Um ou mais funcionários selecionados estão com dados inconsistentes no sistema.
        '''</summary>
        Friend Shared ReadOnly Property P13758() As String
            Get
                Return ResourceManager.GetString("P13758", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido do(s) círculo&lt;br/&gt;&lt;br/&gt;O Código só aceita dígitos e letras..
        '''</summary>
        Friend Shared ReadOnly Property P13759() As String
            Get
                Return ResourceManager.GetString("P13759", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Regra de Acumuladores não possui Ponto de Gestão associado..
        '''</summary>
        Friend Shared ReadOnly Property P1376() As String
            Get
                Return ResourceManager.GetString("P1376", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não informado: Mês da Virada vazio..
        '''</summary>
        Friend Shared ReadOnly Property P13760() As String
            Get
                Return ResourceManager.GetString("P13760", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: Mês da Virada não selecionado..
        '''</summary>
        Friend Shared ReadOnly Property P13761() As String
            Get
                Return ResourceManager.GetString("P13761", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Informados: Contabilização Só de Transferências sem Origens de Centro de Custos..
        '''</summary>
        Friend Shared ReadOnly Property P13762() As String
            Get
                Return ResourceManager.GetString("P13762", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não Encontrados: Ponto de Gestão deve ser configurado no Cálculo da Tarefa..
        '''</summary>
        Friend Shared ReadOnly Property P13763() As String
            Get
                Return ResourceManager.GetString("P13763", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Não foram definidos os Processo(s)/Tarefa(s) para verificação da rateabilidade..
        '''</summary>
        Friend Shared ReadOnly Property P13764() As String
            Get
                Return ResourceManager.GetString("P13764", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Cálculo de Processo não tem permissão apontamento..
        '''</summary>
        Friend Shared ReadOnly Property P13765() As String
            Get
                Return ResourceManager.GetString("P13765", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Linha de pedido não encontrada e não pode ser utilizada no Cálculo..
        '''</summary>
        Friend Shared ReadOnly Property P13766() As String
            Get
                Return ResourceManager.GetString("P13766", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Não é Saída ou Existe uma rateio em que o número de elementos rateados é superior à quantidade máxima definida..
        '''</summary>
        Friend Shared ReadOnly Property P13767() As String
            Get
                Return ResourceManager.GetString("P13767", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Uma ou mais Regras Apurações não são Tipo Sincronizada..
        '''</summary>
        Friend Shared ReadOnly Property P13768() As String
            Get
                Return ResourceManager.GetString("P13768", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Margem Percentual é inválida..
        '''</summary>
        Friend Shared ReadOnly Property P13769() As String
            Get
                Return ResourceManager.GetString("P13769", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: As Condições/Agregados possuem valores omissos. É necessário preenchimento dos dados obrigatórios para a definição dos Pedidos..
        '''</summary>
        Friend Shared ReadOnly Property P1377() As String
            Get
                Return ResourceManager.GetString("P1377", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Salvar as Condições e os Agregados como Parâmetros..
        '''</summary>
        Friend Shared ReadOnly Property P13770() As String
            Get
                Return ResourceManager.GetString("P13770", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Pedido de Aquisição não pode ser programado..
        '''</summary>
        Friend Shared ReadOnly Property P13771() As String
            Get
                Return ResourceManager.GetString("P13771", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Minutante específico não encontrado, ou linha do pedido deste minutante sem qualificação com ontologia deste minutante..
        '''</summary>
        Friend Shared ReadOnly Property P13772() As String
            Get
                Return ResourceManager.GetString("P13772", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: O Pedido selecionado não possui linhas pendentes.
        '''</summary>
        Friend Shared ReadOnly Property P13773() As String
            Get
                Return ResourceManager.GetString("P13773", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Anterior Atual: O Pedido já foi Iniciado.
        '''</summary>
        Friend Shared ReadOnly Property P13774() As String
            Get
                Return ResourceManager.GetString("P13774", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Duplicado: Já existe uma linha com os dados informados. Favor modificar as informações fornecidas..
        '''</summary>
        Friend Shared ReadOnly Property P13775() As String
            Get
                Return ResourceManager.GetString("P13775", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso ao Órgão Planejador que o Processo está associado..
        '''</summary>
        Friend Shared ReadOnly Property P13776() As String
            Get
                Return ResourceManager.GetString("P13776", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Sem permissão: Usuário não possui permissão em pelo menos uma Rubrica habilitada.
        '''</summary>
        Friend Shared ReadOnly Property P13777() As String
            Get
                Return ResourceManager.GetString("P13777", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor da Linha do Pedido deve ter a mesma &apos;Moeda da Venda&apos;.
        '''</summary>
        Friend Shared ReadOnly Property P13778() As String
            Get
                Return ResourceManager.GetString("P13778", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Inconsistentes: Ontologia não informada para adicionar qualificadoras..
        '''</summary>
        Friend Shared ReadOnly Property P13779() As String
            Get
                Return ResourceManager.GetString("P13779", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Rotina indisponível: Pontos &apos;Debita Falta, Horas Extras 1, Horas Extras 2 e Horas Extras 3&apos; estão vazios. Necessário o preenchimento para poder salvar..
        '''</summary>
        Friend Shared ReadOnly Property P1378() As String
            Get
                Return ResourceManager.GetString("P1378", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Cálculo não possui qualificadoras com seleção múltipla.
        '''</summary>
        Friend Shared ReadOnly Property P13780() As String
            Get
                Return ResourceManager.GetString("P13780", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Linha associada ao Pedido de Aquisição não existe mais..
        '''</summary>
        Friend Shared ReadOnly Property P13781() As String
            Get
                Return ResourceManager.GetString("P13781", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Pedido de aquisição associado à Linha do Pedido não encontrado..
        '''</summary>
        Friend Shared ReadOnly Property P13782() As String
            Get
                Return ResourceManager.GetString("P13782", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Usuário sem permissão: para pelo menos uma observação por tiposRubricas permitidas..
        '''</summary>
        Friend Shared ReadOnly Property P13783() As String
            Get
                Return ResourceManager.GetString("P13783", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Funcionário não define a realocação..
        '''</summary>
        Friend Shared ReadOnly Property P13784() As String
            Get
                Return ResourceManager.GetString("P13784", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Na relação de cálculo possui regra com cálculo diário..
        '''</summary>
        Friend Shared ReadOnly Property P13785() As String
            Get
                Return ResourceManager.GetString("P13785", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não informados: Tarefa Insumo está vazia..
        '''</summary>
        Friend Shared ReadOnly Property P13786() As String
            Get
                Return ResourceManager.GetString("P13786", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Não é recurso válido para associar insumo da linha do pedido..
        '''</summary>
        Friend Shared ReadOnly Property P13787() As String
            Get
                Return ResourceManager.GetString("P13787", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: A Tarefa selecionada não possui insumo na Araquitetura de Etapas associada..
        '''</summary>
        Friend Shared ReadOnly Property P13788() As String
            Get
                Return ResourceManager.GetString("P13788", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Está associado à alguma tarefa..
        '''</summary>
        Friend Shared ReadOnly Property P13789() As String
            Get
                Return ResourceManager.GetString("P13789", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Rotina indisponível: A Maquete selecionada está inativa..
        '''</summary>
        Friend Shared ReadOnly Property P1379() As String
            Get
                Return ResourceManager.GetString("P1379", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Um dos funcionários selecionados está bloqueado..
        '''</summary>
        Friend Shared ReadOnly Property P13790() As String
            Get
                Return ResourceManager.GetString("P13790", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Limite menor ou igual a Data Atual não pode ser adicionada a Perícia..
        '''</summary>
        Friend Shared ReadOnly Property P13791() As String
            Get
                Return ResourceManager.GetString("P13791", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Envio de Aviso inválido: Somente é possível enviar aviso após a adição da requisição.
        '''</summary>
        Friend Shared ReadOnly Property P13792() As String
            Get
                Return ResourceManager.GetString("P13792", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não informados: Validação ou Cancelamento exige que seja informada a Data Fim Real (ou Ação Corretiva).
        '''</summary>
        Friend Shared ReadOnly Property P13793() As String
            Get
                Return ResourceManager.GetString("P13793", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: A data real da etapa precisa ser maior ou igual à data real do estágio: .
        '''</summary>
        Friend Shared ReadOnly Property P13794() As String
            Get
                Return ResourceManager.GetString("P13794", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados inválidos - Data Real de Início precisa ser menor do que Data Real de Término..
        '''</summary>
        Friend Shared ReadOnly Property P13795() As String
            Get
                Return ResourceManager.GetString("P13795", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Qualificação selecionada já existe e não pode ser cadastrada novamente..
        '''</summary>
        Friend Shared ReadOnly Property P13796() As String
            Get
                Return ResourceManager.GetString("P13796", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Pedido cancelado&lt;br&gt;&lt;br&gt;Somente é permitido Replanejar esta linha. O próprio Usuário deve Replanejar ou desbloquear esta linha do pedido cancelado para cancelá-la..
        '''</summary>
        Friend Shared ReadOnly Property P13797() As String
            Get
                Return ResourceManager.GetString("P13797", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: O Pedido selecionado não pode ser alterado.
        '''</summary>
        Friend Shared ReadOnly Property P13798() As String
            Get
                Return ResourceManager.GetString("P13798", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data final deve ser maior que a data de inicío..
        '''</summary>
        Friend Shared ReadOnly Property P13799() As String
            Get
                Return ResourceManager.GetString("P13799", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso à uma ou mais Empresas referenciadas nas Regras de Exceção..
        '''</summary>
        Friend Shared ReadOnly Property P138() As String
            Get
                Return ResourceManager.GetString("P138", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Horário associado na Escala não permite a execução na Marcação Prévia..
        '''</summary>
        Friend Shared ReadOnly Property P1380() As String
            Get
                Return ResourceManager.GetString("P1380", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não Aceito: A Data Real precisa estar dentro da data de Início e Fim da Etapa.
        '''</summary>
        Friend Shared ReadOnly Property P13800() As String
            Get
                Return ResourceManager.GetString("P13800", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não Aceito: A Data Prevista precisa estar dentro da data de Início e Fim da Tarefa.
        '''</summary>
        Friend Shared ReadOnly Property P13801() As String
            Get
                Return ResourceManager.GetString("P13801", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor duplicado: Já existe uma Observação com esse código contextualizado..
        '''</summary>
        Friend Shared ReadOnly Property P13802() As String
            Get
                Return ResourceManager.GetString("P13802", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Somente é possível cancelar linhas com o status de Pedido Bloqueado ou Programação Atrasada..
        '''</summary>
        Friend Shared ReadOnly Property P13803() As String
            Get
                Return ResourceManager.GetString("P13803", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Não é possível liberar linhas com Planejamento..
        '''</summary>
        Friend Shared ReadOnly Property P13804() As String
            Get
                Return ResourceManager.GetString("P13804", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Participante não possui cadastro.
        '''</summary>
        Friend Shared ReadOnly Property P13805() As String
            Get
                Return ResourceManager.GetString("P13805", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Usuário não encontrado. Verifique se ele está nos filtros de busca dessa tela e tente novamente.&lt;br&gt;&lt;br&gt; Isto pode ocorrer devido a eventos como, contratação de novo funcionário, alterações no Cargo de Auditor, Mudança de Empresa ou alterações no Usuário do Funcionário..
        '''</summary>
        Friend Shared ReadOnly Property P13806() As String
            Get
                Return ResourceManager.GetString("P13806", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Busca a associação: Você não tem permissão de Leitura da Rotina referência dos Pontos utilizados no(s) filtro(s) de usuário..
        '''</summary>
        Friend Shared ReadOnly Property P13807() As String
            Get
                Return ResourceManager.GetString("P13807", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não informados: Você não informou a Iniciativa..
        '''</summary>
        Friend Shared ReadOnly Property P13808() As String
            Get
                Return ResourceManager.GetString("P13808", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados duplicados: Já existe um Estado Americano com a UF informada..
        '''</summary>
        Friend Shared ReadOnly Property P13809() As String
            Get
                Return ResourceManager.GetString("P13809", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados duplicados: Está associada à outro código da etapa..
        '''</summary>
        Friend Shared ReadOnly Property P1381() As String
            Get
                Return ResourceManager.GetString("P1381", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: A Data Real do estágio precisa estar dentro do período de execução da sua respectiva tarefa%0d%0aA Data precisa ter no mínimo a Data Real de Início e no máximo a Data Real de Fim das tarefas associada..
        '''</summary>
        Friend Shared ReadOnly Property P13810() As String
            Get
                Return ResourceManager.GetString("P13810", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor não Aceito: A Data Prevista é maior que a Data Prevista da Etapa em tela. Corrija esta data antes de salvar a tarefa.
        '''</summary>
        Friend Shared ReadOnly Property P13811() As String
            Get
                Return ResourceManager.GetString("P13811", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Não foi definido um template para a estrutura do pedido..
        '''</summary>
        Friend Shared ReadOnly Property P13812() As String
            Get
                Return ResourceManager.GetString("P13812", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Não foi selecionado um município..
        '''</summary>
        Friend Shared ReadOnly Property P13813() As String
            Get
                Return ResourceManager.GetString("P13813", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Acesso não permitido: confere apenas as tarefas que estão em status: Não iniciada..
        '''</summary>
        Friend Shared ReadOnly Property P13814() As String
            Get
                Return ResourceManager.GetString("P13814", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados e Configurações Regionais indisponíveis: Não há informações do(s) User PC..
        '''</summary>
        Friend Shared ReadOnly Property P13815() As String
            Get
                Return ResourceManager.GetString("P13815", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de acesso negado: não é possível desabilitar o Parâmetro de automatizar a simulação de perícia..
        '''</summary>
        Friend Shared ReadOnly Property P13816() As String
            Get
                Return ResourceManager.GetString("P13816", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor duplicado: Já existe um Feriado com a Data Inicial e Final informada..
        '''</summary>
        Friend Shared ReadOnly Property P13817() As String
            Get
                Return ResourceManager.GetString("P13817", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Não há Template Auditor do Estágio associado ao Cargo do Auditor do Estágio..
        '''</summary>
        Friend Shared ReadOnly Property P13818() As String
            Get
                Return ResourceManager.GetString("P13818", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Não foi encontrado qualquer associação para a URL informada..
        '''</summary>
        Friend Shared ReadOnly Property P13819() As String
            Get
                Return ResourceManager.GetString("P13819", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados e Configurações Regionais indisponíveis: Não foi definido um usuário para executar o acesso automático à prévia de Folha de Pagamento..
        '''</summary>
        Friend Shared ReadOnly Property P1382() As String
            Get
                Return ResourceManager.GetString("P1382", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Seu usuário ou Círculo Usuário e/ou Círculo Grupo não tem mais o direito de visualizar a  Prévia de Folha de Pagamento..
        '''</summary>
        Friend Shared ReadOnly Property P13820() As String
            Get
                Return ResourceManager.GetString("P13820", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Machado da Prévia de Folha de Pagamento. Efetue nova Atualização para Disparar os E-mails aos destinatários..
        '''</summary>
        Friend Shared ReadOnly Property P13821() As String
            Get
                Return ResourceManager.GetString("P13821", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido no(s) Parâmetro: A Data Final não pode ser menor que a data de Início..
        '''</summary>
        Friend Shared ReadOnly Property P13822() As String
            Get
                Return ResourceManager.GetString("P13822", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estados Americanos no qual o tipo de evento faz a associação, está inativo..
        '''</summary>
        Friend Shared ReadOnly Property P13823() As String
            Get
                Return ResourceManager.GetString("P13823", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to O tipo de evento faz associação com estado americano, onde o mesmo está inativo..
        '''</summary>
        Friend Shared ReadOnly Property P13824() As String
            Get
                Return ResourceManager.GetString("P13824", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados não encontrados: Filtros não estão configurados..
        '''</summary>
        Friend Shared ReadOnly Property P13825() As String
            Get
                Return ResourceManager.GetString("P13825", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Não há Cálculo associado..
        '''</summary>
        Friend Shared ReadOnly Property P13826() As String
            Get
                Return ResourceManager.GetString("P13826", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado indisponível: A Empresa do Estado Americano selecionado está inativo..
        '''</summary>
        Friend Shared ReadOnly Property P13827() As String
            Get
                Return ResourceManager.GetString("P13827", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor duplicado: Usuário já existe na associação.
        '''</summary>
        Friend Shared ReadOnly Property P13828() As String
            Get
                Return ResourceManager.GetString("P13828", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dado indisponível: Existe um ou mais Circulo&apos;s associados que estão inativos.
        '''</summary>
        Friend Shared ReadOnly Property P13829() As String
            Get
                Return ResourceManager.GetString("P13829", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: Círculo Usuário/Grupo deve ser diferente do selecionado na regra..
        '''</summary>
        Friend Shared ReadOnly Property P1383() As String
            Get
                Return ResourceManager.GetString("P1383", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor duplicado: Já existe uma regra com os mesmos Círculos Usuário/Grupo informados..
        '''</summary>
        Friend Shared ReadOnly Property P13830() As String
            Get
                Return ResourceManager.GetString("P13830", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Você não tem permissão para Escrever em todos os Pontos utilizados no Numerador Automático. Favor, informar o número do passaporte desejado..
        '''</summary>
        Friend Shared ReadOnly Property P13831() As String
            Get
                Return ResourceManager.GetString("P13831", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valor inválido: Numeração já está em uso. Disponíveis {0} deste número - {1}..
        '''</summary>
        Friend Shared ReadOnly Property P13832() As String
            Get
                Return ResourceManager.GetString("P13832", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direto de Acesso :&lt;br/&gt;À partir das Empresas associadas ao Template Saída Outlook foram selecionadas Empresas sem acesso e/ou Empresas com a Situação Cadastral inativas..
        '''</summary>
        Friend Shared ReadOnly Property P13833() As String
            Get
                Return ResourceManager.GetString("P13833", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to A Requisição do Funcionário não permite Reabrir..
        '''</summary>
        Friend Shared ReadOnly Property P13834() As String
            Get
                Return ResourceManager.GetString("P13834", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to O período de ponto trabalhado possui evento com origem diferente do Perfil X9/eSocial ao do documento formatado..
        '''</summary>
        Friend Shared ReadOnly Property P13835() As String
            Get
                Return ResourceManager.GetString("P13835", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Seu usuário não tem permissão de Inserir em um ou mais pontos das rotinas de cadastro!.
        '''</summary>
        Friend Shared ReadOnly Property P13836() As String
            Get
                Return ResourceManager.GetString("P13836", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Usuário não associado a nenhum funcionário..
        '''</summary>
        Friend Shared ReadOnly Property P13837() As String
            Get
                Return ResourceManager.GetString("P13837", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados Indisponíveis: Circulo Usuário ou Circulo Grupo associados na Controle de Acesso não possuem permissão para inserir Customizados Cabeçalhos..
        '''</summary>
        Friend Shared ReadOnly Property P13838() As String
            Get
                Return ResourceManager.GetString("P13838", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend Shared ReadOnly Property P13839() As String
            Get
                Return ResourceManager.GetString("P13839", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Direito de Acesso: Você não possui acesso a uma ou mais Empresas que está sendo impactadas através desta alteração..
        '''</summary>
        Friend Shared ReadOnly Property P1384() As String
            Get
                Return ResourceManager.GetString("P1384", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados inválidos: Empresas estão com parametrizações distintas dos feriados..
        '''</summary>
        Friend Shared ReadOnly Property P13840() As String
            Get
                Return ResourceManager.GetString("P13840", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend Shared ReadOnly Property P13841() As String
            Get
                Return ResourceManager.GetString("P13841", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend Shared ReadOnly Property P13842() As String
            Get
                Return ResourceManager.GetString("P13842", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend Shared ReadOnly Property P13843() As String
            Get
                Return ResourceManager.GetString("P13843", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Documento inválido: Somente é possível baixar documentos768 Kb..
        '''</summary>
        Friend Shared ReadOnly Property P13844() As String
            Get
                Return ResourceManager.GetString("P13844", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Selecionar, pelo menos, um tipo de plano..
        '''</summary>
        Friend Shared ReadOnly Property P13845() As String
            Get
                Return ResourceManager.GetString("P13845", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend Shared ReadOnly Property P13846() As String
            Get
                Return ResourceManager.GetString("P13846", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados inválidos: Fator de arquivo documento selecionado não possui valor..
        '''</summary>
        Friend Shared ReadOnly Property P13847() As String
            Get
                Return ResourceManager.GetString("P13847", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Porcentagem ou quantidade não pode ser zero ou até 5 casas decimais..
        '''</summary>
        Friend Shared ReadOnly Property P13848() As String
            Get
                Return ResourceManager.GetString("P13848", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Você não possui acesso à ponto obrigatório em um ou mais hierarquias de órgão planejador..
        '''</summary>
        Friend Shared ReadOnly Property P13849() As String
            Get
                Return ResourceManager.GetString("P13849", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Seu processo possui hierarquias de órgão sanejador e esta processo não está associado a algum órgão..
        '''</summary>
        Friend Shared ReadOnly Property P1385() As String
            Get
                Return ResourceManager.GetString("P1385", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Planilha &apos;{0}&apos; duplicada..
        '''</summary>
        Friend Shared ReadOnly Property P13850() As String
            Get
                Return ResourceManager.GetString("P13850", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dados indisponíveis: Formatação da célula duplicada..
        '''</summary>
        Friend Shared ReadOnly Property P13851() As String
            Get
                Return ResourceManager.GetString("P13851", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
