Namespace My.Resources
    
    '''<summary>
    '''  Uma classe de recurso de tipo de alta segurança, para pesquisar cadeias de caracteres localizadas etc.
    '''</summary>
    Partial Friend Class ResourcePT
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa.
        '''</summary>
        Friend Shared ReadOnly Property P8450() As String
            Get
                Return ResourceManager.GetString("P8450", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8451() As String
            Get
                Return ResourceManager.GetString("P8451", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Motivo de desligamento.
        '''</summary>
        Friend Shared ReadOnly Property P8452() As String
            Get
                Return ResourceManager.GetString("P8452", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Motivos de desligamento.
        '''</summary>
        Friend Shared ReadOnly Property P8453() As String
            Get
                Return ResourceManager.GetString("P8453", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Motivo de transferência.
        '''</summary>
        Friend Shared ReadOnly Property P8454() As String
            Get
                Return ResourceManager.GetString("P8454", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Motivos de transferências.
        '''</summary>
        Friend Shared ReadOnly Property P8455() As String
            Get
                Return ResourceManager.GetString("P8455", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Motivo de afastamento.
        '''</summary>
        Friend Shared ReadOnly Property P8456() As String
            Get
                Return ResourceManager.GetString("P8456", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Motivos de afastamentos.
        '''</summary>
        Friend Shared ReadOnly Property P8457() As String
            Get
                Return ResourceManager.GetString("P8457", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Motivo de término de férias.
        '''</summary>
        Friend Shared ReadOnly Property P8458() As String
            Get
                Return ResourceManager.GetString("P8458", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Motivos de términos de férias.
        '''</summary>
        Friend Shared ReadOnly Property P8459() As String
            Get
                Return ResourceManager.GetString("P8459", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P846() As String
            Get
                Return ResourceManager.GetString("P846", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Duração.
        '''</summary>
        Friend Shared ReadOnly Property P8460() As String
            Get
                Return ResourceManager.GetString("P8460", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Duração até.
        '''</summary>
        Friend Shared ReadOnly Property P8461() As String
            Get
                Return ResourceManager.GetString("P8461", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Duração antes da contratação.
        '''</summary>
        Friend Shared ReadOnly Property P8462() As String
            Get
                Return ResourceManager.GetString("P8462", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Eventos.
        '''</summary>
        Friend Shared ReadOnly Property P8463() As String
            Get
                Return ResourceManager.GetString("P8463", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico.
        '''</summary>
        Friend Shared ReadOnly Property P8464() As String
            Get
                Return ResourceManager.GetString("P8464", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico da hora extra.
        '''</summary>
        Friend Shared ReadOnly Property P8465() As String
            Get
                Return ResourceManager.GetString("P8465", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Hora extra.
        '''</summary>
        Friend Shared ReadOnly Property P8466() As String
            Get
                Return ResourceManager.GetString("P8466", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Hora extra.
        '''</summary>
        Friend Shared ReadOnly Property P8467() As String
            Get
                Return ResourceManager.GetString("P8467", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico da digital.
        '''</summary>
        Friend Shared ReadOnly Property P8468() As String
            Get
                Return ResourceManager.GetString("P8468", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Feriados.
        '''</summary>
        Friend Shared ReadOnly Property P8469() As String
            Get
                Return ResourceManager.GetString("P8469", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico.
        '''</summary>
        Friend Shared ReadOnly Property P847() As String
            Get
                Return ResourceManager.GetString("P847", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Abonos.
        '''</summary>
        Friend Shared ReadOnly Property P8470() As String
            Get
                Return ResourceManager.GetString("P8470", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Afastamentos.
        '''</summary>
        Friend Shared ReadOnly Property P8471() As String
            Get
                Return ResourceManager.GetString("P8471", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Esta pessoa já possui uma digital cadastrada
        '''para o dedo selecionado, deseja realmente cadastrá-lo novamente?.
        '''</summary>
        Friend Shared ReadOnly Property P8472() As String
            Get
                Return ResourceManager.GetString("P8472", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Sucesso na gravação da digital.
        '''</summary>
        Friend Shared ReadOnly Property P8473() As String
            Get
                Return ResourceManager.GetString("P8473", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Erro na gravação da digital.
        '''</summary>
        Friend Shared ReadOnly Property P8474() As String
            Get
                Return ResourceManager.GetString("P8474", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Todos
        '''os campos da aba principal são de preenchimento obrigatório..
        '''</summary>
        Friend Shared ReadOnly Property P8475() As String
            Get
                Return ResourceManager.GetString("P8475", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Confirma a exclusão da digital?.
        '''</summary>
        Friend Shared ReadOnly Property P8476() As String
            Get
                Return ResourceManager.GetString("P8476", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico de pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8477() As String
            Get
                Return ResourceManager.GetString("P8477", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico de pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8478() As String
            Get
                Return ResourceManager.GetString("P8478", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Funcionários.
        '''</summary>
        Friend Shared ReadOnly Property P8479() As String
            Get
                Return ResourceManager.GetString("P8479", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Funcionário.
        '''</summary>
        Friend Shared ReadOnly Property P848() As String
            Get
                Return ResourceManager.GetString("P848", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Funcionários que recebem Seguro-Desemprego.
        '''</summary>
        Friend Shared ReadOnly Property P8480() As String
            Get
                Return ResourceManager.GetString("P8480", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ocorrências.
        '''</summary>
        Friend Shared ReadOnly Property P8481() As String
            Get
                Return ResourceManager.GetString("P8481", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ocorrências selecionadas.
        '''</summary>
        Friend Shared ReadOnly Property P8482() As String
            Get
                Return ResourceManager.GetString("P8482", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Todos os motivos de demissão de pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8483() As String
            Get
                Return ResourceManager.GetString("P8483", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Os motivos de demissão de pessoas selecionados.
        '''</summary>
        Friend Shared ReadOnly Property P8484() As String
            Get
                Return ResourceManager.GetString("P8484", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a A pessoa foi transferida corretamente!.
        '''</summary>
        Friend Shared ReadOnly Property P8485() As String
            Get
                Return ResourceManager.GetString("P8485", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a O motivo da transferência não foi informado..
        '''</summary>
        Friend Shared ReadOnly Property P8486() As String
            Get
                Return ResourceManager.GetString("P8486", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Todos os motivos de transferências de pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8487() As String
            Get
                Return ResourceManager.GetString("P8487", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Os motivos de transferências de pessoas selecionados.
        '''</summary>
        Friend Shared ReadOnly Property P8488() As String
            Get
                Return ResourceManager.GetString("P8488", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas transferidas.
        '''</summary>
        Friend Shared ReadOnly Property P8489() As String
            Get
                Return ResourceManager.GetString("P8489", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P849() As String
            Get
                Return ResourceManager.GetString("P849", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Data da geração da ficha.
        '''</summary>
        Friend Shared ReadOnly Property P8490() As String
            Get
                Return ResourceManager.GetString("P8490", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Nenhuma pessoa encontrada para imprimir as fichas..
        '''</summary>
        Friend Shared ReadOnly Property P8491() As String
            Get
                Return ResourceManager.GetString("P8491", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a O período de afastamento está duplicado..
        '''</summary>
        Friend Shared ReadOnly Property P8492() As String
            Get
                Return ResourceManager.GetString("P8492", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Deseja gravar mesmo assim?.
        '''</summary>
        Friend Shared ReadOnly Property P8493() As String
            Get
                Return ResourceManager.GetString("P8493", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Código.
        '''</summary>
        Friend Shared ReadOnly Property P8494() As String
            Get
                Return ResourceManager.GetString("P8494", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Nome.
        '''</summary>
        Friend Shared ReadOnly Property P8495() As String
            Get
                Return ResourceManager.GetString("P8495", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8496() As String
            Get
                Return ResourceManager.GetString("P8496", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa.
        '''</summary>
        Friend Shared ReadOnly Property P8497() As String
            Get
                Return ResourceManager.GetString("P8497", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Número do documento.
        '''</summary>
        Friend Shared ReadOnly Property P8498() As String
            Get
                Return ResourceManager.GetString("P8498", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha Admissional.
        '''</summary>
        Friend Shared ReadOnly Property P8499() As String
            Get
                Return ResourceManager.GetString("P8499", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico.
        '''</summary>
        Friend Shared ReadOnly Property P85() As String
            Get
                Return ResourceManager.GetString("P85", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Matrícula.
        '''</summary>
        Friend Shared ReadOnly Property P850() As String
            Get
                Return ResourceManager.GetString("P850", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Nome.
        '''</summary>
        Friend Shared ReadOnly Property P8500() As String
            Get
                Return ResourceManager.GetString("P8500", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Diretório da pasta Banco.
        '''</summary>
        Friend Shared ReadOnly Property P8501() As String
            Get
                Return ResourceManager.GetString("P8501", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Importar Horários de Trabalho.
        '''</summary>
        Friend Shared ReadOnly Property P8502() As String
            Get
                Return ResourceManager.GetString("P8502", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &lt;TIPO Nome=&quot;Jornadas&quot; Titulo=&quot;Horários&quot; ChaveTabelaExterna=&quot;Numero&quot;&gt;
        '''</summary>
        Friend Shared ReadOnly Property P8503() As String
            Get
                Return ResourceManager.GetString("P8503", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &lt;/TIPO&gt;.
        '''</summary>
        Friend Shared ReadOnly Property P8504() As String
            Get
                Return ResourceManager.GetString("P8504", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Importar Jornadas.
        '''</summary>
        Friend Shared ReadOnly Property P8505() As String
            Get
                Return ResourceManager.GetString("P8505", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &lt;TIPO  Nome=&quot;JornadasCE&quot; Titulo=&quot;Jornadas&quot; ChaveTabelaExterna=&quot;Numero&quot;&gt;.
        '''</summary>
        Friend Shared ReadOnly Property P8506() As String
            Get
                Return ResourceManager.GetString("P8506", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro por Período - Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8507() As String
            Get
                Return ResourceManager.GetString("P8507", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro por Período - Situações.
        '''</summary>
        Friend Shared ReadOnly Property P8508() As String
            Get
                Return ResourceManager.GetString("P8508", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro por Período - Horários.
        '''</summary>
        Friend Shared ReadOnly Property P8509() As String
            Get
                Return ResourceManager.GetString("P8509", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Fontes de dados.
        '''</summary>
        Friend Shared ReadOnly Property P851() As String
            Get
                Return ResourceManager.GetString("P851", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro por Período - Totalizações.
        '''</summary>
        Friend Shared ReadOnly Property P8510() As String
            Get
                Return ResourceManager.GetString("P8510", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro por Período - Ordenações.
        '''</summary>
        Friend Shared ReadOnly Property P8511() As String
            Get
                Return ResourceManager.GetString("P8511", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro por Período - Dias Sem Marcações.
        '''</summary>
        Friend Shared ReadOnly Property P8512() As String
            Get
                Return ResourceManager.GetString("P8512", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro por Período - Marcações Extras.
        '''</summary>
        Friend Shared ReadOnly Property P8513() As String
            Get
                Return ResourceManager.GetString("P8513", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ferias Por Data - Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8514() As String
            Get
                Return ResourceManager.GetString("P8514", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ferias Por Data - Filtro.
        '''</summary>
        Friend Shared ReadOnly Property P8515() As String
            Get
                Return ResourceManager.GetString("P8515", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ferias Por Data - Totais.
        '''</summary>
        Friend Shared ReadOnly Property P8516() As String
            Get
                Return ResourceManager.GetString("P8516", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ferias Por Data - Ordenações.
        '''</summary>
        Friend Shared ReadOnly Property P8517() As String
            Get
                Return ResourceManager.GetString("P8517", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ferias Por Data - Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P8518() As String
            Get
                Return ResourceManager.GetString("P8518", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Horários.
        '''</summary>
        Friend Shared ReadOnly Property P8519() As String
            Get
                Return ResourceManager.GetString("P8519", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Listar Marcações Consideradas - Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P852() As String
            Get
                Return ResourceManager.GetString("P852", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Esquemas.
        '''</summary>
        Friend Shared ReadOnly Property P8520() As String
            Get
                Return ResourceManager.GetString("P8520", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Eventos.
        '''</summary>
        Friend Shared ReadOnly Property P8521() As String
            Get
                Return ResourceManager.GetString("P8521", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ferias Por Data - Totais.
        '''</summary>
        Friend Shared ReadOnly Property P8522() As String
            Get
                Return ResourceManager.GetString("P8522", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ferias Por Data - Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P8523() As String
            Get
                Return ResourceManager.GetString("P8523", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Carômetro - Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8524() As String
            Get
                Return ResourceManager.GetString("P8524", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Carômetro - Eventos.
        '''</summary>
        Friend Shared ReadOnly Property P8525() As String
            Get
                Return ResourceManager.GetString("P8525", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Carômetro - Totalizações.
        '''</summary>
        Friend Shared ReadOnly Property P8526() As String
            Get
                Return ResourceManager.GetString("P8526", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Validações da Pessoa.
        '''</summary>
        Friend Shared ReadOnly Property P8527() As String
            Get
                Return ResourceManager.GetString("P8527", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Doses de vacinas.
        '''</summary>
        Friend Shared ReadOnly Property P8528() As String
            Get
                Return ResourceManager.GetString("P8528", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Doses de vacinas.
        '''</summary>
        Friend Shared ReadOnly Property P8529() As String
            Get
                Return ResourceManager.GetString("P8529", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Lista de Interesse.
        '''</summary>
        Friend Shared ReadOnly Property P853() As String
            Get
                Return ResourceManager.GetString("P853", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a ContatoEmergencialPessoa.
        '''</summary>
        Friend Shared ReadOnly Property P8530() As String
            Get
                Return ResourceManager.GetString("P8530", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Contatos emergenciais.
        '''</summary>
        Friend Shared ReadOnly Property P8531() As String
            Get
                Return ResourceManager.GetString("P8531", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Convênio
        '''Pessoa.
        '''</summary>
        Friend Shared ReadOnly Property P8532() As String
            Get
                Return ResourceManager.GetString("P8532", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Convênio Pessoa.
        '''</summary>
        Friend Shared ReadOnly Property P8533() As String
            Get
                Return ResourceManager.GetString("P8533", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Crachá.
        '''</summary>
        Friend Shared ReadOnly Property P8534() As String
            Get
                Return ResourceManager.GetString("P8534", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Dependência.
        '''</summary>
        Friend Shared ReadOnly Property P8535() As String
            Get
                Return ResourceManager.GetString("P8535", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Comissão.
        '''</summary>
        Friend Shared ReadOnly Property P8536() As String
            Get
                Return ResourceManager.GetString("P8536", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Empere.
        '''</summary>
        Friend Shared ReadOnly Property P8537() As String
            Get
                Return ResourceManager.GetString("P8537", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Exame.
        '''</summary>
        Friend Shared ReadOnly Property P8538() As String
            Get
                Return ResourceManager.GetString("P8538", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada.
        '''</summary>
        Friend Shared ReadOnly Property P8539() As String
            Get
                Return ResourceManager.GetString("P8539", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro por Período - Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P854() As String
            Get
                Return ResourceManager.GetString("P854", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8540() As String
            Get
                Return ResourceManager.GetString("P8540", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Situações.
        '''</summary>
        Friend Shared ReadOnly Property P8541() As String
            Get
                Return ResourceManager.GetString("P8541", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8542() As String
            Get
                Return ResourceManager.GetString("P8542", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Totalização.
        '''</summary>
        Friend Shared ReadOnly Property P8543() As String
            Get
                Return ResourceManager.GetString("P8543", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Fonte.
        '''</summary>
        Friend Shared ReadOnly Property P8544() As String
            Get
                Return ResourceManager.GetString("P8544", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Horários.
        '''</summary>
        Friend Shared ReadOnly Property P8545() As String
            Get
                Return ResourceManager.GetString("P8545", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Eventos.
        '''</summary>
        Friend Shared ReadOnly Property P8546() As String
            Get
                Return ResourceManager.GetString("P8546", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Totalizações.
        '''</summary>
        Friend Shared ReadOnly Property P8547() As String
            Get
                Return ResourceManager.GetString("P8547", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Fonte.
        '''</summary>
        Friend Shared ReadOnly Property P8548() As String
            Get
                Return ResourceManager.GetString("P8548", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Totais.
        '''</summary>
        Friend Shared ReadOnly Property P8549() As String
            Get
                Return ResourceManager.GetString("P8549", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Situações.
        '''</summary>
        Friend Shared ReadOnly Property P855() As String
            Get
                Return ResourceManager.GetString("P855", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada OrdensServico.
        '''</summary>
        Friend Shared ReadOnly Property P8550() As String
            Get
                Return ResourceManager.GetString("P8550", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Funções.
        '''</summary>
        Friend Shared ReadOnly Property P8551() As String
            Get
                Return ResourceManager.GetString("P8551", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filrio Resumo Jornada Esquemas.
        '''</summary>
        Friend Shared ReadOnly Property P8552() As String
            Get
                Return ResourceManager.GetString("P8552", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Jornada Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8553() As String
            Get
                Return ResourceManager.GetString("P8553", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Documentos.
        '''</summary>
        Friend Shared ReadOnly Property P8554() As String
            Get
                Return ResourceManager.GetString("P8554", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Localidade.
        '''</summary>
        Friend Shared ReadOnly Property P8555() As String
            Get
                Return ResourceManager.GetString("P8555", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Localidade.
        '''</summary>
        Friend Shared ReadOnly Property P8556() As String
            Get
                Return ResourceManager.GetString("P8556", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico da disponibilidade.
        '''</summary>
        Friend Shared ReadOnly Property P8557() As String
            Get
                Return ResourceManager.GetString("P8557", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Disponibilidade.
        '''</summary>
        Friend Shared ReadOnly Property P8558() As String
            Get
                Return ResourceManager.GetString("P8558", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Disponibilidades.
        '''</summary>
        Friend Shared ReadOnly Property P8559() As String
            Get
                Return ResourceManager.GetString("P8559", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Locais/Credenciais.
        '''</summary>
        Friend Shared ReadOnly Property P856() As String
            Get
                Return ResourceManager.GetString("P856", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Disponibilidades.
        '''</summary>
        Friend Shared ReadOnly Property P8560() As String
            Get
                Return ResourceManager.GetString("P8560", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Período de concorrência.
        '''</summary>
        Friend Shared ReadOnly Property P8561() As String
            Get
                Return ResourceManager.GetString("P8561", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas com período de concorrência.
        '''</summary>
        Friend Shared ReadOnly Property P8562() As String
            Get
                Return ResourceManager.GetString("P8562", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Acampamento.
        '''</summary>
        Friend Shared ReadOnly Property P8563() As String
            Get
                Return ResourceManager.GetString("P8563", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Acampamento.
        '''</summary>
        Friend Shared ReadOnly Property P8564() As String
            Get
                Return ResourceManager.GetString("P8564", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico da tarifa.
        '''</summary>
        Friend Shared ReadOnly Property P8565() As String
            Get
                Return ResourceManager.GetString("P8565", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Tarifa.
        '''</summary>
        Friend Shared ReadOnly Property P8566() As String
            Get
                Return ResourceManager.GetString("P8566", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Tarifas.
        '''</summary>
        Friend Shared ReadOnly Property P8567() As String
            Get
                Return ResourceManager.GetString("P8567", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Solução.
        '''</summary>
        Friend Shared ReadOnly Property P8568() As String
            Get
                Return ResourceManager.GetString("P8568", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Tarifa.
        '''</summary>
        Friend Shared ReadOnly Property P8569() As String
            Get
                Return ResourceManager.GetString("P8569", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Incidentes.
        '''</summary>
        Friend Shared ReadOnly Property P857() As String
            Get
                Return ResourceManager.GetString("P857", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Código.
        '''</summary>
        Friend Shared ReadOnly Property P8570() As String
            Get
                Return ResourceManager.GetString("P8570", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Nome.
        '''</summary>
        Friend Shared ReadOnly Property P8571() As String
            Get
                Return ResourceManager.GetString("P8571", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8572() As String
            Get
                Return ResourceManager.GetString("P8572", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa.
        '''</summary>
        Friend Shared ReadOnly Property P8573() As String
            Get
                Return ResourceManager.GetString("P8573", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a CPF.
        '''</summary>
        Friend Shared ReadOnly Property P8574() As String
            Get
                Return ResourceManager.GetString("P8574", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Acesso.
        '''</summary>
        Friend Shared ReadOnly Property P8575() As String
            Get
                Return ResourceManager.GetString("P8575", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Empereceiro.
        '''</summary>
        Friend Shared ReadOnly Property P8576() As String
            Get
                Return ResourceManager.GetString("P8576", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Empereceiros.
        '''</summary>
        Friend Shared ReadOnly Property P8577() As String
            Get
                Return ResourceManager.GetString("P8577", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Dependências.
        '''</summary>
        Friend Shared ReadOnly Property P8578() As String
            Get
                Return ResourceManager.GetString("P8578", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Dependências.
        '''</summary>
        Friend Shared ReadOnly Property P8579() As String
            Get
                Return ResourceManager.GetString("P8579", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Incidente.
        '''</summary>
        Friend Shared ReadOnly Property P858() As String
            Get
                Return ResourceManager.GetString("P858", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Entradas.
        '''</summary>
        Friend Shared ReadOnly Property P8580() As String
            Get
                Return ResourceManager.GetString("P8580", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Marcações.
        '''</summary>
        Friend Shared ReadOnly Property P8581() As String
            Get
                Return ResourceManager.GetString("P8581", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Opções.
        '''</summary>
        Friend Shared ReadOnly Property P8582() As String
            Get
                Return ResourceManager.GetString("P8582", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Pessoa.
        '''</summary>
        Friend Shared ReadOnly Property P8583() As String
            Get
                Return ResourceManager.GetString("P8583", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Situações.
        '''</summary>
        Friend Shared ReadOnly Property P8584() As String
            Get
                Return ResourceManager.GetString("P8584", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Incidentes.
        '''</summary>
        Friend Shared ReadOnly Property P8585() As String
            Get
                Return ResourceManager.GetString("P8585", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Fonte.
        '''</summary>
        Friend Shared ReadOnly Property P8586() As String
            Get
                Return ResourceManager.GetString("P8586", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Totais.
        '''</summary>
        Friend Shared ReadOnly Property P8587() As String
            Get
                Return ResourceManager.GetString("P8587", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8588() As String
            Get
                Return ResourceManager.GetString("P8588", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Dias sem Marcação.
        '''</summary>
        Friend Shared ReadOnly Property P8589() As String
            Get
                Return ResourceManager.GetString("P8589", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ocorrência.
        '''</summary>
        Friend Shared ReadOnly Property P859() As String
            Get
                Return ResourceManager.GetString("P859", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Resumo Visitante Marcações Extras.
        '''</summary>
        Friend Shared ReadOnly Property P8590() As String
            Get
                Return ResourceManager.GetString("P8590", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo diário Ficha Resumo Diário Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8591() As String
            Get
                Return ResourceManager.GetString("P8591", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo diário Ficha Resumo Diário Situações.
        '''</summary>
        Friend Shared ReadOnly Property P8592() As String
            Get
                Return ResourceManager.GetString("P8592", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo diário Ficha Resumo Diário Ordenacao.
        '''</summary>
        Friend Shared ReadOnly Property P8593() As String
            Get
                Return ResourceManager.GetString("P8593", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo diário Ficha Resumo Diário Totalizações.
        '''</summary>
        Friend Shared ReadOnly Property P8594() As String
            Get
                Return ResourceManager.GetString("P8594", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo diário Ficha Resumo Diário Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P8595() As String
            Get
                Return ResourceManager.GetString("P8595", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo diário Ficha Resumo Diário Horários.
        '''</summary>
        Friend Shared ReadOnly Property P8596() As String
            Get
                Return ResourceManager.GetString("P8596", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo diário Ficha Resumo Diário Eventos.
        '''</summary>
        Friend Shared ReadOnly Property P8597() As String
            Get
                Return ResourceManager.GetString("P8597", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo diário Ficha Resumo Diário Totais.
        '''</summary>
        Friend Shared ReadOnly Property P8598() As String
            Get
                Return ResourceManager.GetString("P8598", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo diário Ficha Resumo Diário Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P8599() As String
            Get
                Return ResourceManager.GetString("P8599", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ocorrências.
        '''</summary>
        Friend Shared ReadOnly Property P86() As String
            Get
                Return ResourceManager.GetString("P86", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo mensal Ficha Resumo mensal Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P860() As String
            Get
                Return ResourceManager.GetString("P860", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo mensal Ficha Resumo mensal Eventos.
        '''</summary>
        Friend Shared ReadOnly Property P8600() As String
            Get
                Return ResourceManager.GetString("P8600", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo mensal Ficha Resumo mensal Totais.
        '''</summary>
        Friend Shared ReadOnly Property P8601() As String
            Get
                Return ResourceManager.GetString("P8601", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo mensal Ficha Resumo mensal Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8602() As String
            Get
                Return ResourceManager.GetString("P8602", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de resumo mensal Ficha Resumo mensal Fonte.
        '''</summary>
        Friend Shared ReadOnly Property P8603() As String
            Get
                Return ResourceManager.GetString("P8603", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de detalhamento mensal Ficha Detalhamento Mensal Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8604() As String
            Get
                Return ResourceManager.GetString("P8604", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de detalhamento mensal Ficha Detalhamento Mensal Eventos.
        '''</summary>
        Friend Shared ReadOnly Property P8605() As String
            Get
                Return ResourceManager.GetString("P8605", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de detalhamento mensal Ficha Detalhamento Mensal Ordenacao.
        '''</summary>
        Friend Shared ReadOnly Property P8606() As String
            Get
                Return ResourceManager.GetString("P8606", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de detalhamento mensal Ficha Detalhamento Mensal Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P8607() As String
            Get
                Return ResourceManager.GetString("P8607", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de detalhamento mensal Ficha Detalhamento Mensal Horarios.
        '''</summary>
        Friend Shared ReadOnly Property P8608() As String
            Get
                Return ResourceManager.GetString("P8608", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de detalhamento mensal Ficha Detalhamento Mensal Situações.
        '''</summary>
        Friend Shared ReadOnly Property P8609() As String
            Get
                Return ResourceManager.GetString("P8609", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Prorrogação.
        '''</summary>
        Friend Shared ReadOnly Property P861() As String
            Get
                Return ResourceManager.GetString("P861", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de detalhamento mensal Ficha Detalhamento Mensal Totalizacoes.
        '''</summary>
        Friend Shared ReadOnly Property P8610() As String
            Get
                Return ResourceManager.GetString("P8610", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas Filtro Ficha Cracha Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8611() As String
            Get
                Return ResourceManager.GetString("P8611", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas Filtro Ficha Cracha Situacoes.
        '''</summary>
        Friend Shared ReadOnly Property P8612() As String
            Get
                Return ResourceManager.GetString("P8612", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Esfinge - Tabela de Eventos.
        '''</summary>
        Friend Shared ReadOnly Property P8613() As String
            Get
                Return ResourceManager.GetString("P8613", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico do Evento.
        '''</summary>
        Friend Shared ReadOnly Property P8614() As String
            Get
                Return ResourceManager.GetString("P8614", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Código da classificação do bloco.
        '''</summary>
        Friend Shared ReadOnly Property P8615() As String
            Get
                Return ResourceManager.GetString("P8615", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Bloco.
        '''</summary>
        Friend Shared ReadOnly Property P8616() As String
            Get
                Return ResourceManager.GetString("P8616", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Número da Linha Equipamento.
        '''</summary>
        Friend Shared ReadOnly Property P8617() As String
            Get
                Return ResourceManager.GetString("P8617", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Bloco.
        '''</summary>
        Friend Shared ReadOnly Property P8618() As String
            Get
                Return ResourceManager.GetString("P8618", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Crachá Dependências.
        '''</summary>
        Friend Shared ReadOnly Property P8619() As String
            Get
                Return ResourceManager.GetString("P8619", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Crachá Contratos Empresa.
        '''</summary>
        Friend Shared ReadOnly Property P862() As String
            Get
                Return ResourceManager.GetString("P862", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Crachá Locais.
        '''</summary>
        Friend Shared ReadOnly Property P8620() As String
            Get
                Return ResourceManager.GetString("P8620", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Crachá Areas.
        '''</summary>
        Friend Shared ReadOnly Property P8621() As String
            Get
                Return ResourceManager.GetString("P8621", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Crachá Licenca de Acesso.
        '''</summary>
        Friend Shared ReadOnly Property P8622() As String
            Get
                Return ResourceManager.GetString("P8622", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Crachá Totalizações.
        '''</summary>
        Friend Shared ReadOnly Property P8623() As String
            Get
                Return ResourceManager.GetString("P8623", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Crachá OS.
        '''</summary>
        Friend Shared ReadOnly Property P8624() As String
            Get
                Return ResourceManager.GetString("P8624", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Crachá Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8625() As String
            Get
                Return ResourceManager.GetString("P8625", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Crachá Fonte.
        '''</summary>
        Friend Shared ReadOnly Property P8626() As String
            Get
                Return ResourceManager.GetString("P8626", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas Filtro Ficha Admissional.
        '''</summary>
        Friend Shared ReadOnly Property P8627() As String
            Get
                Return ResourceManager.GetString("P8627", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas Filtro Ficha Admissional Documentos.
        '''</summary>
        Friend Shared ReadOnly Property P8628() As String
            Get
                Return ResourceManager.GetString("P8628", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Locais.
        '''</summary>
        Friend Shared ReadOnly Property P8629() As String
            Get
                Return ResourceManager.GetString("P8629", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Historico.
        '''</summary>
        Friend Shared ReadOnly Property P863() As String
            Get
                Return ResourceManager.GetString("P863", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas Filtro Visitantes Disponibilidades.
        '''</summary>
        Friend Shared ReadOnly Property P8630() As String
            Get
                Return ResourceManager.GetString("P8630", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas Filtro Visitantes Dependencias.
        '''</summary>
        Friend Shared ReadOnly Property P8631() As String
            Get
                Return ResourceManager.GetString("P8631", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoas Filtro Visitantes Concorrencia.
        '''</summary>
        Friend Shared ReadOnly Property P8632() As String
            Get
                Return ResourceManager.GetString("P8632", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Acampamentos.
        '''</summary>
        Friend Shared ReadOnly Property P8633() As String
            Get
                Return ResourceManager.GetString("P8633", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Historico Tarifa.
        '''</summary>
        Friend Shared ReadOnly Property P8634() As String
            Get
                Return ResourceManager.GetString("P8634", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pesso Filtro Visitante Tarifa.
        '''</summary>
        Friend Shared ReadOnly Property P8635() As String
            Get
                Return ResourceManager.GetString("P8635", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Historico de Incidente.
        '''</summary>
        Friend Shared ReadOnly Property P8636() As String
            Get
                Return ResourceManager.GetString("P8636", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Incidente.
        '''</summary>
        Friend Shared ReadOnly Property P8637() As String
            Get
                Return ResourceManager.GetString("P8637", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Demonstrativo Horistas.
        '''</summary>
        Friend Shared ReadOnly Property P8638() As String
            Get
                Return ResourceManager.GetString("P8638", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Fontes de dados.
        '''</summary>
        Friend Shared ReadOnly Property P8639() As String
            Get
                Return ResourceManager.GetString("P8639", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Demonstrativo Horistas.
        '''</summary>
        Friend Shared ReadOnly Property P864() As String
            Get
                Return ResourceManager.GetString("P864", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Demonstrativo Geral.
        '''</summary>
        Friend Shared ReadOnly Property P8640() As String
            Get
                Return ResourceManager.GetString("P8640", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Demonstrativo Geral Horistas.
        '''</summary>
        Friend Shared ReadOnly Property P8641() As String
            Get
                Return ResourceManager.GetString("P8641", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Demonstrativo de Horas Extras Horistas.
        '''</summary>
        Friend Shared ReadOnly Property P8642() As String
            Get
                Return ResourceManager.GetString("P8642", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Esfinge - Tabela de Medicos.
        '''</summary>
        Friend Shared ReadOnly Property P8643() As String
            Get
                Return ResourceManager.GetString("P8643", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Historico de Medico.
        '''</summary>
        Friend Shared ReadOnly Property P8644() As String
            Get
                Return ResourceManager.GetString("P8644", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Medico.
        '''</summary>
        Friend Shared ReadOnly Property P8645() As String
            Get
                Return ResourceManager.GetString("P8645", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Esfinge - Tabela de Medicamentos.
        '''</summary>
        Friend Shared ReadOnly Property P8646() As String
            Get
                Return ResourceManager.GetString("P8646", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Historico de Medicamento.
        '''</summary>
        Friend Shared ReadOnly Property P8647() As String
            Get
                Return ResourceManager.GetString("P8647", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Medicamento.
        '''</summary>
        Friend Shared ReadOnly Property P8648() As String
            Get
                Return ResourceManager.GetString("P8648", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Medicamentos.
        '''</summary>
        Friend Shared ReadOnly Property P8649() As String
            Get
                Return ResourceManager.GetString("P8649", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Demonstrativo Faixa de Horários.
        '''</summary>
        Friend Shared ReadOnly Property P865() As String
            Get
                Return ResourceManager.GetString("P865", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Demonstrativo Faixa de Horários Essenciais.
        '''</summary>
        Friend Shared ReadOnly Property P8650() As String
            Get
                Return ResourceManager.GetString("P8650", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Demonstrativo Faixa de Horários Essenciais Horistas.
        '''</summary>
        Friend Shared ReadOnly Property P8651() As String
            Get
                Return ResourceManager.GetString("P8651", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Demonstrativo Guia Médico.
        '''</summary>
        Friend Shared ReadOnly Property P8652() As String
            Get
                Return ResourceManager.GetString("P8652", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Demonstrativo Guia Médico Horistas.
        '''</summary>
        Friend Shared ReadOnly Property P8653() As String
            Get
                Return ResourceManager.GetString("P8653", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Demonstrativo de Fechamento por Evento.
        '''</summary>
        Friend Shared ReadOnly Property P8654() As String
            Get
                Return ResourceManager.GetString("P8654", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Demonstrativo de Fechamento por Evento Horistas.
        '''</summary>
        Friend Shared ReadOnly Property P8655() As String
            Get
                Return ResourceManager.GetString("P8655", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Afastamento Faixa de Horários.
        '''</summary>
        Friend Shared ReadOnly Property P8656() As String
            Get
                Return ResourceManager.GetString("P8656", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Afastamento.
        '''</summary>
        Friend Shared ReadOnly Property P8657() As String
            Get
                Return ResourceManager.GetString("P8657", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Afastamento Totais.
        '''</summary>
        Friend Shared ReadOnly Property P8658() As String
            Get
                Return ResourceManager.GetString("P8658", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Afastamento Os.
        '''</summary>
        Friend Shared ReadOnly Property P8659() As String
            Get
                Return ResourceManager.GetString("P8659", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Operação Sistema.
        '''</summary>
        Friend Shared ReadOnly Property P866() As String
            Get
                Return ResourceManager.GetString("P866", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Cracha Ordenacao.
        '''</summary>
        Friend Shared ReadOnly Property P8660() As String
            Get
                Return ResourceManager.GetString("P8660", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Cracha Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P8661() As String
            Get
                Return ResourceManager.GetString("P8661", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Lançamento Ficha Lançamento Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8662() As String
            Get
                Return ResourceManager.GetString("P8662", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Lançamento Ficha Lançamento Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8663() As String
            Get
                Return ResourceManager.GetString("P8663", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Lançamento Ficha Lançamento Fonte.
        '''</summary>
        Friend Shared ReadOnly Property P8664() As String
            Get
                Return ResourceManager.GetString("P8664", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Lançamento Ficha Lançamento Horários.
        '''</summary>
        Friend Shared ReadOnly Property P8665() As String
            Get
                Return ResourceManager.GetString("P8665", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Lançamento Ficha Lançamento Eventos.
        '''</summary>
        Friend Shared ReadOnly Property P8666() As String
            Get
                Return ResourceManager.GetString("P8666", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Lançamento Ficha Lançamento Totalização.
        '''</summary>
        Friend Shared ReadOnly Property P8667() As String
            Get
                Return ResourceManager.GetString("P8667", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Lançamento Ficha Lançamento Fonte.
        '''</summary>
        Friend Shared ReadOnly Property P8668() As String
            Get
                Return ResourceManager.GetString("P8668", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Afastamento Mensal Ficha Afastamento Mensal Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8669() As String
            Get
                Return ResourceManager.GetString("P8669", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Afastamento Mensal Ficha Afastamento Mensal Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P867() As String
            Get
                Return ResourceManager.GetString("P867", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha de Afastamento Mensal Ficha Afastamento Mensal Fonte.
        '''</summary>
        Friend Shared ReadOnly Property P8670() As String
            Get
                Return ResourceManager.GetString("P8670", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Escolaridade.
        '''</summary>
        Friend Shared ReadOnly Property P8671() As String
            Get
                Return ResourceManager.GetString("P8671", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Idiomas.
        '''</summary>
        Friend Shared ReadOnly Property P8672() As String
            Get
                Return ResourceManager.GetString("P8672", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Lista de Interesse.
        '''</summary>
        Friend Shared ReadOnly Property P8673() As String
            Get
                Return ResourceManager.GetString("P8673", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Beneficios.
        '''</summary>
        Friend Shared ReadOnly Property P8674() As String
            Get
                Return ResourceManager.GetString("P8674", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante LS Beneficios.
        '''</summary>
        Friend Shared ReadOnly Property P8675() As String
            Get
                Return ResourceManager.GetString("P8675", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Plano de Seguros.
        '''</summary>
        Friend Shared ReadOnly Property P8676() As String
            Get
                Return ResourceManager.GetString("P8676", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Datas Explicitas.
        '''</summary>
        Friend Shared ReadOnly Property P8677() As String
            Get
                Return ResourceManager.GetString("P8677", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Data por Competencia.
        '''</summary>
        Friend Shared ReadOnly Property P8678() As String
            Get
                Return ResourceManager.GetString("P8678", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Lista Agendamentos de Treinamentos.
        '''</summary>
        Friend Shared ReadOnly Property P8679() As String
            Get
                Return ResourceManager.GetString("P8679", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ocorrências selecionadas.
        '''</summary>
        Friend Shared ReadOnly Property P868() As String
            Get
                Return ResourceManager.GetString("P868", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Agendamentos de Treinamentos.
        '''</summary>
        Friend Shared ReadOnly Property P8680() As String
            Get
                Return ResourceManager.GetString("P8680", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Totalizações.
        '''</summary>
        Friend Shared ReadOnly Property P8681() As String
            Get
                Return ResourceManager.GetString("P8681", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8682() As String
            Get
                Return ResourceManager.GetString("P8682", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Visitante Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P8683() As String
            Get
                Return ResourceManager.GetString("P8683", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Com o Relógio Conectado no Micro, clique em OK para prosseguir com a inicialização.
        '''</summary>
        Friend Shared ReadOnly Property P8684() As String
            Get
                Return ResourceManager.GetString("P8684", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Inicializar Relogio.
        '''</summary>
        Friend Shared ReadOnly Property P8685() As String
            Get
                Return ResourceManager.GetString("P8685", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Pessoas sem letras &quot;.
        '''</summary>
        Friend Shared ReadOnly Property P8686() As String
            Get
                Return ResourceManager.GetString("P8686", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Somente a letra A&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P8687() As String
            Get
                Return ResourceManager.GetString("P8687", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Somente a letra B&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P8688() As String
            Get
                Return ResourceManager.GetString("P8688", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Ficha Funcional Pessoa.
        '''</summary>
        Friend Shared ReadOnly Property P8689() As String
            Get
                Return ResourceManager.GetString("P8689", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ficha Funcional Pessoa Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P869() As String
            Get
                Return ResourceManager.GetString("P869", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ficha Funcional Pessoa Totais.
        '''</summary>
        Friend Shared ReadOnly Property P8690() As String
            Get
                Return ResourceManager.GetString("P8690", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ficha Funcional Pessoa Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8691() As String
            Get
                Return ResourceManager.GetString("P8691", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro Ficha Funcional Pessoa Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P8692() As String
            Get
                Return ResourceManager.GetString("P8692", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a  A Ficha Funcional e Ficha Admissional são aplicáveis somente para funcionários..
        '''</summary>
        Friend Shared ReadOnly Property P8693() As String
            Get
                Return ResourceManager.GetString("P8693", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Armário Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8694() As String
            Get
                Return ResourceManager.GetString("P8694", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Armário Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8695() As String
            Get
                Return ResourceManager.GetString("P8695", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Armário Fonte.
        '''</summary>
        Friend Shared ReadOnly Property P8696() As String
            Get
                Return ResourceManager.GetString("P8696", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Pessoas.
        '''</summary>
        Friend Shared ReadOnly Property P8697() As String
            Get
                Return ResourceManager.GetString("P8697", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Locais.
        '''</summary>
        Friend Shared ReadOnly Property P8698() As String
            Get
                Return ResourceManager.GetString("P8698", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Ordenação.
        '''</summary>
        Friend Shared ReadOnly Property P8699() As String
            Get
                Return ResourceManager.GetString("P8699", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Histórico de status de exames.
        '''</summary>
        Friend Shared ReadOnly Property P87() As String
            Get
                Return ResourceManager.GetString("P87", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Fontes.
        '''</summary>
        Friend Shared ReadOnly Property P870() As String
            Get
                Return ResourceManager.GetString("P870", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Totalizações.
        '''</summary>
        Friend Shared ReadOnly Property P8700() As String
            Get
                Return ResourceManager.GetString("P8700", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Medicamentos e Doses.
        '''</summary>
        Friend Shared ReadOnly Property P8701() As String
            Get
                Return ResourceManager.GetString("P8701", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Exames e Resultados.
        '''</summary>
        Friend Shared ReadOnly Property P8702() As String
            Get
                Return ResourceManager.GetString("P8702", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Restrições.
        '''</summary>
        Friend Shared ReadOnly Property P8703() As String
            Get
                Return ResourceManager.GetString("P8703", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Docs Admissionais.
        '''</summary>
        Friend Shared ReadOnly Property P8704() As String
            Get
                Return ResourceManager.GetString("P8704", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Disponibilidades.
        '''</summary>
        Friend Shared ReadOnly Property P8705() As String
            Get
                Return ResourceManager.GetString("P8705", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Dependências.
        '''</summary>
        Friend Shared ReadOnly Property P8706() As String
            Get
                Return ResourceManager.GetString("P8706", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Totalizações Médicas.
        '''</summary>
        Friend Shared ReadOnly Property P8707() As String
            Get
                Return ResourceManager.GetString("P8707", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a Pessoa Filtro de Ficha Médica Observações.
        '''</summary>
        Friend Shared ReadOnly Property P8708() As String
            Get
                Return ResourceManager.GetString("P8708", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
