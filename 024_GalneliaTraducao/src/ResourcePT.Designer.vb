Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Uma classe de recurso de tipo de alta segurança, para pesquisar cadeias de caracteres localizadas etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Partial Friend Class ResourcePT
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Retorna a instância de ResourceManager armazenada em cache usada por essa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Galnelia.Traducao.ResourcePT", GetType(ResourcePT).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Substitui a propriedade CurrentUICulture do thread atual para todas as
        '''  as pesquisas de recursos que usam essa classe de recurso de tipo de alta segurança.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Confirma a exclusão do registro?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1() As String
            Get
                Return ResourceManager.GetString("P1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Horário&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10() As String
            Get
                Return ResourceManager.GetString("P10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Configuração banco de dados&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P100() As String
            Get
                Return ResourceManager.GetString("P100", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Fechar &amp;Sair&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1000() As String
            Get
                Return ResourceManager.GetString("P1000", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Alterar Senha&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10000() As String
            Get
                Return ResourceManager.GetString("P10000", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Ordena as colunas&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10001() As String
            Get
                Return ResourceManager.GetString("P10001", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Agrupa no rodapé das colunas Sim/Não&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10002() As String
            Get
                Return ResourceManager.GetString("P10002", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Define colunas invisíveis&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10003() As String
            Get
                Return ResourceManager.GetString("P10003", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Por favor, Informe o novo nome do(a) &quot;Empresa&quot;.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10004() As String
            Get
                Return ResourceManager.GetString("P10004", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Por favor, Informe o novo nome do(a) &quot;Grade&quot;.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10005() As String
            Get
                Return ResourceManager.GetString("P10005", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Por favor, Informe o nome do(a) &quot;Feriados Especiais&quot;.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10006() As String
            Get
                Return ResourceManager.GetString("P10006", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe outro cadastro com o nome: $m.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10007() As String
            Get
                Return ResourceManager.GetString("P10007", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja Realmente Excluir este Registro?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10008() As String
            Get
                Return ResourceManager.GetString("P10008", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Erro ao salvar, por favor Contactar o Suporte Técnico &quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10009() As String
            Get
                Return ResourceManager.GetString("P10009", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Descritivo&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1001() As String
            Get
                Return ResourceManager.GetString("P1001", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Erro ao buscar o registro no servidor, operação abortada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10010() As String
            Get
                Return ResourceManager.GetString("P10010", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Este Registro não pode ser excluido, pois está sendo utilizado pelo módulo $m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10011() As String
            Get
                Return ResourceManager.GetString("P10011", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não foi possível encontrar informações, por favor contactar o suporte.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10012() As String
            Get
                Return ResourceManager.GetString("P10012", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Código de Empregador inválido$m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10013() As String
            Get
                Return ResourceManager.GetString("P10013", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Somente adicione a Solução(empresa) para o fechamento nos itens disponíveis.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10014() As String
            Get
                Return ResourceManager.GetString("P10014", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Somente adicione a Solução(empresa) para o fechamento nos itens disponíveis.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10015() As String
            Get
                Return ResourceManager.GetString("P10015", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já está sendo executado este fechamento, aguarde alguns minutos e tente realizar novamente.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10016() As String
            Get
                Return ResourceManager.GetString("P10016", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente excluir os registros selecionados?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10017() As String
            Get
                Return ResourceManager.GetString("P10017", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Um ou mais dos registros selecionados, são utilizados por outros módulos, por este motivo, não serão excluidos.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10018() As String
            Get
                Return ResourceManager.GetString("P10018", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Limite de itens calculados atingido&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10019() As String
            Get
                Return ResourceManager.GetString("P10019", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Força a verficação da Permissões do Usuário&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1002() As String
            Get
                Return ResourceManager.GetString("P1002", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Existe(m) Justificativas(s) que não pode(m) ser excluida(s)&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10020() As String
            Get
                Return ResourceManager.GetString("P10020", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Todas as Justificativas foram excluidas com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10021() As String
            Get
                Return ResourceManager.GetString("P10021", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Erro ao salvar alterações!&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10022() As String
            Get
                Return ResourceManager.GetString("P10022", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Erro ao salvar registro&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10023() As String
            Get
                Return ResourceManager.GetString("P10023", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Por favor, Informe o novo nome do(a) &quot;Local&quot;.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10024() As String
            Get
                Return ResourceManager.GetString("P10024", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;TR61 &quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10025() As String
            Get
                Return ResourceManager.GetString("P10025", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem registros marcados para exclusão.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10026() As String
            Get
                Return ResourceManager.GetString("P10026", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente excluir a empresa?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10027() As String
            Get
                Return ResourceManager.GetString("P10027", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um registro com o TAG $m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10028() As String
            Get
                Return ResourceManager.GetString("P10028", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um registro com o Nome $m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10029() As String
            Get
                Return ResourceManager.GetString("P10029", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Verificar permissões.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1003() As String
            Get
                Return ResourceManager.GetString("P1003", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) dado(s) a ser(em) ajustado(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10030() As String
            Get
                Return ResourceManager.GetString("P10030", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Existe(m) um ou mais $m que não determinam o calendário. Não é possível gerá-los automaticamente..&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10031() As String
            Get
                Return ResourceManager.GetString("P10031", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Motivo inválido.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10032() As String
            Get
                Return ResourceManager.GetString("P10032", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A data correspondente à Eliminação não pode ser maior ou igual à próxima data de aquisição de férias.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10033() As String
            Get
                Return ResourceManager.GetString("P10033", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A data de Eliminação informada não pode ser menor do que a data da última aquisição gozada ou em reserva.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10034() As String
            Get
                Return ResourceManager.GetString("P10034", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Empresa informada não existe.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10035() As String
            Get
                Return ResourceManager.GetString("P10035", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário informado não existe ou está inativo.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10036() As String
            Get
                Return ResourceManager.GetString("P10036", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário informado não possui direito a férias.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10037() As String
            Get
                Return ResourceManager.GetString("P10037", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem férias gozadas, não é possível realizar Eliminação.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10038() As String
            Get
                Return ResourceManager.GetString("P10038", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Motivo informado não existe.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10039() As String
            Get
                Return ResourceManager.GetString("P10039", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Atenção!&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1004() As String
            Get
                Return ResourceManager.GetString("P1004", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data informada é obrigatória.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10040() As String
            Get
                Return ResourceManager.GetString("P10040", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário informado não existe ou está Inativo, não é possível buscar suas requisições de férias/DSR.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10041() As String
            Get
                Return ResourceManager.GetString("P10041", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem Requisições de Férias/DSR para o Funcionário informado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10042() As String
            Get
                Return ResourceManager.GetString("P10042", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não foi possível excluir a(s) Requisição(s), por favor tente novamente.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10043() As String
            Get
                Return ResourceManager.GetString("P10043", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível cancelar Requisição(s), pois existem Gozo(s) ou Observação(ões) vinculadas à(s) mesma(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10044() As String
            Get
                Return ResourceManager.GetString("P10044", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não foi possível cancelar a(s) Requisição(s), por favor tente novamente.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10045() As String
            Get
                Return ResourceManager.GetString("P10045", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$o Requisição.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10046() As String
            Get
                Return ResourceManager.GetString("P10046", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data de Origem informada é menor do que o último antigo informado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10047() As String
            Get
                Return ResourceManager.GetString("P10047", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data de Origem informada é menor do que a útima alterada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10048() As String
            Get
                Return ResourceManager.GetString("P10048", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível alterar o Gozo, pois a Eliminação possui uma Data de Origem maior ou igual ao próximo antigo.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10049() As String
            Get
                Return ResourceManager.GetString("P10049", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$o Políticas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1005() As String
            Get
                Return ResourceManager.GetString("P1005", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário informado não possui Férias/DSR para Exclusão.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10050() As String
            Get
                Return ResourceManager.GetString("P10050", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Você não tem permissão para consultar a Empresa informada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10051() As String
            Get
                Return ResourceManager.GetString("P10051", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário informado não pertence à Empresa informada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10052() As String
            Get
                Return ResourceManager.GetString("P10052", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário informado não existe.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10053() As String
            Get
                Return ResourceManager.GetString("P10053", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem Férias que possam ser alteradas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10054() As String
            Get
                Return ResourceManager.GetString("P10054", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem Férias ou DSR que possam ser removidos.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10055() As String
            Get
                Return ResourceManager.GetString("P10055", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$m Férias ou DSR que não foram removidos pois seus tipos não são exibidos para o Funcionário na consulta de Férias ou a Lançada Automaticamente pelo Sistema.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10056() As String
            Get
                Return ResourceManager.GetString("P10056", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe Habilitações que possam ser removidas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10057() As String
            Get
                Return ResourceManager.GetString("P10057", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$m Habilitação(ões) que não foram removidas pois o Funcionário foi adicionado manualmente.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10058() As String
            Get
                Return ResourceManager.GetString("P10058", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe Justificativas que possam ser removidas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10059() As String
            Get
                Return ResourceManager.GetString("P10059", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Código de Empregador inválido&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1006() As String
            Get
                Return ResourceManager.GetString("P1006", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$m Condições Físicas&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10060() As String
            Get
                Return ResourceManager.GetString("P10060", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possivel buscar o próximo código.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10061() As String
            Get
                Return ResourceManager.GetString("P10061", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Sequência inválida, deve começar a partir de 1.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10062() As String
            Get
                Return ResourceManager.GetString("P10062", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$m Déficit(s) de Funcionários.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10063() As String
            Get
                Return ResourceManager.GetString("P10063", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Operador inválido.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10064() As String
            Get
                Return ResourceManager.GetString("P10064", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente excluir o item selecionado?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10065() As String
            Get
                Return ResourceManager.GetString("P10065", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Feriado selecionado é utilizado pela Fórmula $m. Por isto, não é possível excluí-lo.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10066() As String
            Get
                Return ResourceManager.GetString("P10066", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Feriado já foi lançado aos Funcionários. Caso altere o valor da lista de Funcionários, será excluido o Vencimento correspondente ao(s) Funcionário(s) removido(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10067() As String
            Get
                Return ResourceManager.GetString("P10067", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Feriado já foi lançado aos Funcionários. Caso altere o Funcionário, será excluido o Vencimento correspondente ao Funcionário atual.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10068() As String
            Get
                Return ResourceManager.GetString("P10068", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Feriado já foi lançado aos Funcionários. Caso seja removido, será excluido o Vencimento correspondente ao Funcionário atual.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10069() As String
            Get
                Return ResourceManager.GetString("P10069", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Código de Unidade inválido$m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1007() As String
            Get
                Return ResourceManager.GetString("P1007", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Este Vencimento não pode ser alterado, por ser uma Fórmula ou estar sendo utilizado por uma Tabela Salarial.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10070() As String
            Get
                Return ResourceManager.GetString("P10070", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Este Vencimento está sendo utilizado na Tabela Salarial $m. Por isto, não é possível excluí-lo.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10071() As String
            Get
                Return ResourceManager.GetString("P10071", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;É obrigatório informar pelo menos um Mês de Adimplemento.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10072() As String
            Get
                Return ResourceManager.GetString("P10072", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Impossível adicionar o Mês de Adimplemento selecionado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10073() As String
            Get
                Return ResourceManager.GetString("P10073", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Impossível colocar como inativa uma Tabela Salarial já utilizada por um Funcionário.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10074() As String
            Get
                Return ResourceManager.GetString("P10074", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Devido a alteração de data, serão removidos os limites que não são mais válidos.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10075() As String
            Get
                Return ResourceManager.GetString("P10075", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Existem itens selecionados fora da data válida ou já inseridos, estes itens não serão incluídos.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10076() As String
            Get
                Return ResourceManager.GetString("P10076", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já possui uma Tabela Salarial para a data informada. Por favor, altere-a na aba &quot;Tabela Salarial&quot;.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10077() As String
            Get
                Return ResourceManager.GetString("P10077", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Por favor, informe a Tabela do Funcionário.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10078() As String
            Get
                Return ResourceManager.GetString("P10078", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Este Vencimento está sendo utilizado pelo funcionário $m. Por isto, não é possível removê-lo.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10079() As String
            Get
                Return ResourceManager.GetString("P10079", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Código de Empregador inválido&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1008() As String
            Get
                Return ResourceManager.GetString("P1008", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe uma Tabela Salarial com o mesmo nome.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10080() As String
            Get
                Return ResourceManager.GetString("P10080", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Operação efetuada com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10081() As String
            Get
                Return ResourceManager.GetString("P10081", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Todas as Empresas foram replicadas com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10082() As String
            Get
                Return ResourceManager.GetString("P10082", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Houve problema(s) ao replicar a(s) empresa(s): &quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10083() As String
            Get
                Return ResourceManager.GetString("P10083", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) Empresa(s) a ser(em) replicada(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10084() As String
            Get
                Return ResourceManager.GetString("P10084", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Todos os Funcionários foram replicados com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10085() As String
            Get
                Return ResourceManager.GetString("P10085", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A data deve ser maior que a última alteração.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10086() As String
            Get
                Return ResourceManager.GetString("P10086", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário já foi alterado para esta data. Para modificá-lo, selecione-o no combo e altere na aba &quot;Dados&quot;.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10087() As String
            Get
                Return ResourceManager.GetString("P10087", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário com PIS $m já está cadastrado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10088() As String
            Get
                Return ResourceManager.GetString("P10088", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Existe(m) um ou mais Funcionário(s) que não possui(em) Histórico ou Contrato a ser(em) removido(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10089() As String
            Get
                Return ResourceManager.GetString("P10089", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Código de Empresa inválido&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1009() As String
            Get
                Return ResourceManager.GetString("P1009", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não foi possível encontrar Funcionário efetuando Ponto com os dados informados.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10090() As String
            Get
                Return ResourceManager.GetString("P10090", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não foram encontradas Empresas cadastradas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10091() As String
            Get
                Return ResourceManager.GetString("P10091", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não foi possível identificar a Empresa que o Funcionário informado faz parte.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10092() As String
            Get
                Return ResourceManager.GetString("P10092", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente excluir o(s) registro(s) selecionado(s)?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10093() As String
            Get
                Return ResourceManager.GetString("P10093", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Dados replicados com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10094() As String
            Get
                Return ResourceManager.GetString("P10094", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível confirmar o(s) código(s) sem um número de identificação.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10095() As String
            Get
                Return ResourceManager.GetString("P10095", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;É(são) necessário(s) $m Números de Cartão.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10096() As String
            Get
                Return ResourceManager.GetString("P10096", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Quantidade de Preços Adicionais inválido$m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10097() As String
            Get
                Return ResourceManager.GetString("P10097", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O tamanho máximo do Texto Adicional é $m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10098() As String
            Get
                Return ResourceManager.GetString("P10098", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário selecionado não está mais ativo, portanto não é possível inseri-lo.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10099() As String
            Get
                Return ResourceManager.GetString("P10099", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Chamada&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P101() As String
            Get
                Return ResourceManager.GetString("P101", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Código de Empresa inválido&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1010() As String
            Get
                Return ResourceManager.GetString("P1010", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deficiência inválida$m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10100() As String
            Get
                Return ResourceManager.GetString("P10100", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente sair sem salvar?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10101() As String
            Get
                Return ResourceManager.GetString("P10101", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe(m) Vencimento(s) com o(s) Código(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10102() As String
            Get
                Return ResourceManager.GetString("P10102", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$m.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10103() As String
            Get
                Return ResourceManager.GetString("P10103", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário possui $m inconsistências no ponto,deseja realmente sair?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10104() As String
            Get
                Return ResourceManager.GetString("P10104", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A consulta por intervenção do RH foi removida do seu sistema, utilize o &quot;Inconsistência&quot;.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10105() As String
            Get
                Return ResourceManager.GetString("P10105", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um Funcionário com o mesmo PIS lançado neste período. Por favor verifique($m).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10106() As String
            Get
                Return ResourceManager.GetString("P10106", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente apagar a classificação do Local de Trabalho?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10107() As String
            Get
                Return ResourceManager.GetString("P10107", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é mais possível selecionar Funcionários que não possuem Contrato ou Naturalidade.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10108() As String
            Get
                Return ResourceManager.GetString("P10108", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Registro&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10109() As String
            Get
                Return ResourceManager.GetString("P10109", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Data da Admissão inválida$m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1011() As String
            Get
                Return ResourceManager.GetString("P1011", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Formulário&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10110() As String
            Get
                Return ResourceManager.GetString("P10110", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Por favor, Informe o novo nome do(a) &quot;Horário&quot;.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10111() As String
            Get
                Return ResourceManager.GetString("P10111", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$m justificativas automáticas serão excluidas com essa alteração deseja salvar mesmo assim?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10112() As String
            Get
                Return ResourceManager.GetString("P10112", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Todos os dados foram replicados com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10113() As String
            Get
                Return ResourceManager.GetString("P10113", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem itens selecionados para serem replicados.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10114() As String
            Get
                Return ResourceManager.GetString("P10114", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível convalidar as requisições de férias/DSR informadas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10115() As String
            Get
                Return ResourceManager.GetString("P10115", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) Funcionário(s) a ser(em) visualizado(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10116() As String
            Get
                Return ResourceManager.GetString("P10116", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A data deve ser maior do que o último crédito.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10117() As String
            Get
                Return ResourceManager.GetString("P10117", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário informado possui créditos em data maior ou igual, não possível realizar a ação.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10118() As String
            Get
                Return ResourceManager.GetString("P10118", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Credito(s) exclídos com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10119() As String
            Get
                Return ResourceManager.GetString("P10119", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Data de Próximo Período do Funcionário&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1012() As String
            Get
                Return ResourceManager.GetString("P1012", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Dados exportados com sucesso&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10120() As String
            Get
                Return ResourceManager.GetString("P10120", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente Confirmar o cadastro de crachás?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10121() As String
            Get
                Return ResourceManager.GetString("P10121", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O número de identificação é obrigatório.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10122() As String
            Get
                Return ResourceManager.GetString("P10122", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe(m) crachá(s) com o(s) número(s) $m e esse(s) será(ão) sobrescrito(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10123() As String
            Get
                Return ResourceManager.GetString("P10123", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Data de Validade menor que a Data de Adição.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10124() As String
            Get
                Return ResourceManager.GetString("P10124", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data de Validde não pode ser menor que a data atual.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10125() As String
            Get
                Return ResourceManager.GetString("P10125", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O(s) crachá(s) de número(s) &quot;$m&quot; já estão cadastrados para o Funcionário.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10126() As String
            Get
                Return ResourceManager.GetString("P10126", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$o Tipo de Cartão não é válido.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10127() As String
            Get
                Return ResourceManager.GetString("P10127", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data de desligamento do Funcionário não pode ser alterada, pois a Eliminação ocorreu baseada na mesma.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10128() As String
            Get
                Return ResourceManager.GetString("P10128", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe uma Programação para este setor para a data informada&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10129() As String
            Get
                Return ResourceManager.GetString("P10129", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O campo Empresa é obrigatório.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1013() As String
            Get
                Return ResourceManager.GetString("P1013", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot; - O valor informado já está cadastrado para o Funcionário&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10130() As String
            Get
                Return ResourceManager.GetString("P10130", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não encontada nenhum Funcionário com os filtros informados&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10131() As String
            Get
                Return ResourceManager.GetString("P10131", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Existem tipos de Habilitação não cadastrados&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10132() As String
            Get
                Return ResourceManager.GetString("P10132", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente cancelar a(s) requisição(ões) selecionada(s)?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10133() As String
            Get
                Return ResourceManager.GetString("P10133", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Período de férias/DSR cancelado(s) com sucesso!&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10134() As String
            Get
                Return ResourceManager.GetString("P10134", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Período de férias cancelado(s) com sucesso!&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10135() As String
            Get
                Return ResourceManager.GetString("P10135", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) os dados a serem cadastrados.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10136() As String
            Get
                Return ResourceManager.GetString("P10136", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;$m aquisição(ões) já cadastrada(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10137() As String
            Get
                Return ResourceManager.GetString("P10137", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) requisição(ões) de férias a ser(em) convalidada(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10138() As String
            Get
                Return ResourceManager.GetString("P10138", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Cargo a ser cadastrado/alterado não é válido.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10139() As String
            Get
                Return ResourceManager.GetString("P10139", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe(m) Cargo(s) com o Código informado&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1014() As String
            Get
                Return ResourceManager.GetString("P1014", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O(s) Curso(s) de número(s)  &quot;$m&quot; já estão cadastrado(s) para o Funcionário.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10140() As String
            Get
                Return ResourceManager.GetString("P10140", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Existem $m Justificativas de Ponto não cadastradas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10141() As String
            Get
                Return ResourceManager.GetString("P10141", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data da Homologação é inválida&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10142() As String
            Get
                Return ResourceManager.GetString("P10142", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data de desligamento do Funcionário não pode ser alterada, pois a Rescisão ocorreu baseada na mesma.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10143() As String
            Get
                Return ResourceManager.GetString("P10143", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Operador cadastrado não é válido&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10144() As String
            Get
                Return ResourceManager.GetString("P10144", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Valor informado não é válido&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10145() As String
            Get
                Return ResourceManager.GetString("P10145", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data&quot; já existe uma tabela para a Horário&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10146() As String
            Get
                Return ResourceManager.GetString("P10146", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível fazer alterações em períodos anteriores a próxima aquisição.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10147() As String
            Get
                Return ResourceManager.GetString("P10147", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Solicitação já gravada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10148() As String
            Get
                Return ResourceManager.GetString("P10148", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Perfil de Acesso &quot;$m&quot; já possui o tipo &quot;$m&quot;, escolha outro tipo.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10149() As String
            Get
                Return ResourceManager.GetString("P10149", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Data de Próximo Período inválida.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1015() As String
            Get
                Return ResourceManager.GetString("P1015", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A concessão será cancelada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10150() As String
            Get
                Return ResourceManager.GetString("P10150", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Funcionário informado não pertence à Empresa informada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10151() As String
            Get
                Return ResourceManager.GetString("P10151", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível gravar um cadastro com o número de Identificação com mais de $m dígitos.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10152() As String
            Get
                Return ResourceManager.GetString("P10152", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Numero de Horas Trabalhadas é inválida.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10153() As String
            Get
                Return ResourceManager.GetString("P10153", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível adicionar estados de um país diferente do inserido.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10154() As String
            Get
                Return ResourceManager.GetString("P10154", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível adicionar o estado selecionado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10155() As String
            Get
                Return ResourceManager.GetString("P10155", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Somente é possível excluir o último bloco selecionado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10156() As String
            Get
                Return ResourceManager.GetString("P10156", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Solicitação não existe mais ou não é mais marcada para exclusão, não existe nada a ser excluído, favor atualizar os dados.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10157() As String
            Get
                Return ResourceManager.GetString("P10157", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Solicitação nâo existe mais ou não é mais do mesmo tipo selecionado, não existe nada a ser alterado, favor atualizar os dados.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10158() As String
            Get
                Return ResourceManager.GetString("P10158", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe $Registro, portanto não é possível alterá-lo.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10159() As String
            Get
                Return ResourceManager.GetString("P10159", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Data de Próximo Período não encontrada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1016() As String
            Get
                Return ResourceManager.GetString("P1016", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Número de registro já utilizado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10160() As String
            Get
                Return ResourceManager.GetString("P10160", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Número do Grau inválido&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10161() As String
            Get
                Return ResourceManager.GetString("P10161", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um banco com o código informado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10162() As String
            Get
                Return ResourceManager.GetString("P10162", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um banco com o código informado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10163() As String
            Get
                Return ResourceManager.GetString("P10163", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data da Licença para o $m&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10164() As String
            Get
                Return ResourceManager.GetString("P10164", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Você Não pode sobrepor uma Solicitação já existente no mesmo período&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10165() As String
            Get
                Return ResourceManager.GetString("P10165", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Esta naturalidade já está incluida.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10166() As String
            Get
                Return ResourceManager.GetString("P10166", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um outro País cadastrado com o Código informado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10167() As String
            Get
                Return ResourceManager.GetString("P10167", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) País(es) escolhido(s) a ser(em) replicado(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10168() As String
            Get
                Return ResourceManager.GetString("P10168", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Todos os Países foram replicados com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10169() As String
            Get
                Return ResourceManager.GetString("P10169", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem dados a serem exportados&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1017() As String
            Get
                Return ResourceManager.GetString("P1017", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe o motivo $m cadastrado para o país.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10170() As String
            Get
                Return ResourceManager.GetString("P10170", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) País(es) a ser(em) exportado(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10171() As String
            Get
                Return ResourceManager.GetString("P10171", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) Cidade(s) a ser(em) exportada(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10172() As String
            Get
                Return ResourceManager.GetString("P10172", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe os dados somente atualizados.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10173() As String
            Get
                Return ResourceManager.GetString("P10173", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Dados atualizados com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10174() As String
            Get
                Return ResourceManager.GetString("P10174", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A empresa em que está ocorrendo alterações está desatualizada, favor atualizar seu banco de dados.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10175() As String
            Get
                Return ResourceManager.GetString("P10175", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Este Funcionário não tem cadastro&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10176() As String
            Get
                Return ResourceManager.GetString("P10176", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;De vido a edição de Solicitações que tiveram reflexo nesta, a Orde de Produção $m foi editada; verifique.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10177() As String
            Get
                Return ResourceManager.GetString("P10177", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Cargo Excluído e substituido.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10178() As String
            Get
                Return ResourceManager.GetString("P10178", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Solicitações excluídas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10179() As String
            Get
                Return ResourceManager.GetString("P10179", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente Excluir a Ordem de Produção $m?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1018() As String
            Get
                Return ResourceManager.GetString("P1018", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Solicitações desequilibradas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10180() As String
            Get
                Return ResourceManager.GetString("P10180", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível excluir pois existem Solicitação(ões) que já passaram pelo dia de hoje.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10181() As String
            Get
                Return ResourceManager.GetString("P10181", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Ordem de Produção possui $m Setores que estão sendo utilizados e não podem ser removidos.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10182() As String
            Get
                Return ResourceManager.GetString("P10182", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10183() As String
            Get
                Return ResourceManager.GetString("P10183", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A nova Programação &quot;$m&quot; será criada, deseja continuar?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10184() As String
            Get
                Return ResourceManager.GetString("P10184", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Programação &quot;$m&quot; não pode ser excluida pois existe uma Solicitação(ões) deste processo que já ocorreu hoje.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10185() As String
            Get
                Return ResourceManager.GetString("P10185", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Ordem de Produção &quot;$m&quot; já gravada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10186() As String
            Get
                Return ResourceManager.GetString("P10186", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Programação &quot;$m&quot; é do tipo Semanal, não existe Período Semanal na Ordem de Produção &quot;$m&quot;, portanto não é possível alterá-la através desta Rotina.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10187() As String
            Get
                Return ResourceManager.GetString("P10187", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Ordem de Produção &quot;$m&quot; é utilizada por &quot;$m&quot; outro(s) Setor(es) na data informada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10188() As String
            Get
                Return ResourceManager.GetString("P10188", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data do Primeiro Mês é inválida&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10189() As String
            Get
                Return ResourceManager.GetString("P10189", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem Ordens de Produção a serem exibidas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1019() As String
            Get
                Return ResourceManager.GetString("P1019", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe(m) Programação(ões) com o(s) mesmo(s) &quot;$m&quot;.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10190() As String
            Get
                Return ResourceManager.GetString("P10190", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe esta Ordem de Produção cadastrada.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10191() As String
            Get
                Return ResourceManager.GetString("P10191", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Existem Programações com Solicitações de funcionários que não estão lançadas no Módulo de Justificativas, deseja realmente excluir?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10192() As String
            Get
                Return ResourceManager.GetString("P10192", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente sobrepor este(s) Horário(s)?  Caso não o faça as datas sobrepostas das Solicitações com seus próximos antigos serão  removidas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10193() As String
            Get
                Return ResourceManager.GetString("P10193", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) Programaçãoões disponíveis.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10194() As String
            Get
                Return ResourceManager.GetString("P10194", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente excluir esta Ordem de Produção?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10195() As String
            Get
                Return ResourceManager.GetString("P10195", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O fechamento da Solução(empresa) foi finalizado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10196() As String
            Get
                Return ResourceManager.GetString("P10196", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um Fechamento para a Solução(empresa) $s&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10197() As String
            Get
                Return ResourceManager.GetString("P10197", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A empresa &quot;$s&quot; já está sendo calculada por &quot;$s&quot; em &quot;$s&quot;&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10198() As String
            Get
                Return ResourceManager.GetString("P10198", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um Fechamento para a Solução(empresa) $s&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10199() As String
            Get
                Return ResourceManager.GetString("P10199", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Erro ao salvar o registro, por favor contactar o suporte técnico.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P102() As String
            Get
                Return ResourceManager.GetString("P102", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) Fechamento(S) para o(s) funcionário(s) informado(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1020() As String
            Get
                Return ResourceManager.GetString("P1020", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um Funcionário cadastrado com o PIS $m neste período. Por favor atribua novamente.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10200() As String
            Get
                Return ResourceManager.GetString("P10200", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Ordem de Produção &quot;$m&quot; já existente, insira outro nome.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10201() As String
            Get
                Return ResourceManager.GetString("P10201", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Ordem de Produção &quot;$m&quot; não pode ser excluida pois existe Solicitação(ões) que já ocorreram hoje.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10202() As String
            Get
                Return ResourceManager.GetString("P10202", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Data Inválida&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10203() As String
            Get
                Return ResourceManager.GetString("P10203", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não foram encontrados funcionários com os dados selecionados&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10204() As String
            Get
                Return ResourceManager.GetString("P10204", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente excluir este Cargo&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10205() As String
            Get
                Return ResourceManager.GetString("P10205", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Turma Excluída.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10206() As String
            Get
                Return ResourceManager.GetString("P10206", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe uma Ordem de Produção com o mesmo Descritivo.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10207() As String
            Get
                Return ResourceManager.GetString("P10207", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Quantidade de Horas é superior a carga horária do horário.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10208() As String
            Get
                Return ResourceManager.GetString("P10208", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;As permissões do Funcionário foram movidas da rotina $m para $m.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10209() As String
            Get
                Return ResourceManager.GetString("P10209", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Data de desligamento do funcionário não pode ser alterada, pois existem movimentações futuras para o funcionário.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1021() As String
            Get
                Return ResourceManager.GetString("P1021", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existe(m) Setor(es) a ser(em) removido(s).&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10210() As String
            Get
                Return ResourceManager.GetString("P10210", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Setor Excluído.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10211() As String
            Get
                Return ResourceManager.GetString("P10211", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Programação foi alterada por uma Programação semelhante&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10212() As String
            Get
                Return ResourceManager.GetString("P10212", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Existem Programações sem datas, por favor adicione uma data.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10213() As String
            Get
                Return ResourceManager.GetString("P10213", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;O Fechamento da Solução(empresa) foi finalizado com erro(s): &quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10214() As String
            Get
                Return ResourceManager.GetString("P10214", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Preencha o Item Nome para poder Salvar o Registro.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10215() As String
            Get
                Return ResourceManager.GetString("P10215", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Agrupa&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10216() As String
            Get
                Return ResourceManager.GetString("P10216", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Selecione ao menos um item para que as somas sejam apresentadas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10217() As String
            Get
                Return ResourceManager.GetString("P10217", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A data é obrigatória.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10218() As String
            Get
                Return ResourceManager.GetString("P10218", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Outra Requisição já foi realizada no dia de hoje, será editada essa requisição, deseja realmente continuar?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10219() As String
            Get
                Return ResourceManager.GetString("P10219", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Caso deseje gerar os gozos de férias baseados no padrão preecha o $critce base e clique no botão sugerir.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1022() As String
            Get
                Return ResourceManager.GetString("P1022", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um funcionário cadastrado com o N&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10220() As String
            Get
                Return ResourceManager.GetString("P10220", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Data da Readmissão deve ser de no mínimo um dia após a data de desligamento do funcionário.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10221() As String
            Get
                Return ResourceManager.GetString("P10221", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um funcionário efetuando ponto com a chamada $m, AT $m, PIS $m.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10222() As String
            Get
                Return ResourceManager.GetString("P10222", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um funcionário efetuando ponto com a chamada $m.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10223() As String
            Get
                Return ResourceManager.GetString("P10223", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um funcionário efetuando ponto com o PIS $m.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10224() As String
            Get
                Return ResourceManager.GetString("P10224", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um funcionário efetuando ponto com a CPF $m.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10225() As String
            Get
                Return ResourceManager.GetString("P10225", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um funcionário efetuando ponto com o RG $m.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10226() As String
            Get
                Return ResourceManager.GetString("P10226", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um funcionário efetuando ponto com o CTPS $m.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10227() As String
            Get
                Return ResourceManager.GetString("P10227", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Usuário já cadastrado&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10228() As String
            Get
                Return ResourceManager.GetString("P10228", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Instrução não encontramos possíveis erros nas informações passadas para o filtro de dados, revise as informações e tente novamente, caso o erro persista entre em contato com o suporte técnico.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10229() As String
            Get
                Return ResourceManager.GetString("P10229", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A data de desligamento do funcionário é anterior a data da última lotação, não existe movimentação passíveis de desativação.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1023() As String
            Get
                Return ResourceManager.GetString("P1023", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não foi encontrado o usuário de nome &quot;$m&quot; nas Credenciais&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10230() As String
            Get
                Return ResourceManager.GetString("P10230", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um estado com o código informado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10231() As String
            Get
                Return ResourceManager.GetString("P10231", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem Grupos de Licença a serem replicados.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10232() As String
            Get
                Return ResourceManager.GetString("P10232", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Todas os Grupos de Licença foram replicados com sucesso.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10233() As String
            Get
                Return ResourceManager.GetString("P10233", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um Grupo de Licença com o mesmo nome.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10234() As String
            Get
                Return ResourceManager.GetString("P10234", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente desfazer as Eliminações?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10235() As String
            Get
                Return ResourceManager.GetString("P10235", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A obrigatoriedade da informação neste campo depende da parametrização da Classificação do Local de Trabalho&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10236() As String
            Get
                Return ResourceManager.GetString("P10236", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Histórico&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10237() As String
            Get
                Return ResourceManager.GetString("P10237", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não foi encontrado o banco de dados refente ao código da empresa, é provável que a unidade esteja com problemas no cadastro, favor verificar e tentar novamente.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10238() As String
            Get
                Return ResourceManager.GetString("P10238", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um grau acadêmico com o mesmo código ou descrição.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10239() As String
            Get
                Return ResourceManager.GetString("P10239", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Você Não pode sobrepor uma Solicitação já existente nas Datas selecionadas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P1024() As String
            Get
                Return ResourceManager.GetString("P1024", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente Excluir a(s) Ordem(s) de Produção?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10240() As String
            Get
                Return ResourceManager.GetString("P10240", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Deseja realmente sair da rotina? Todos os dados deste funcionário serão perdidos.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10241() As String
            Get
                Return ResourceManager.GetString("P10241", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;As Justfictivas não podem ser geradas para as Datas selecionadas, possui uma Programação $m, porem a Ordem de Produção $m não possui Solicitações a serem geradas&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10242() As String
            Get
                Return ResourceManager.GetString("P10242", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não é possível excluir uma Programação com Solicitações apenas de Ordens de Produção não selecionadas.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10243() As String
            Get
                Return ResourceManager.GetString("P10243", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Não existem Programações para o Funcionário selecionado.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10244() As String
            Get
                Return ResourceManager.GetString("P10244", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;Já existe um Setor com o nome &quot;$m&quot; nesta Ordem de Produção, deseja realmente inclui-lo novamente?&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10245() As String
            Get
                Return ResourceManager.GetString("P10245", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;A Ordem de Produção &quot;$m&quot; possui $m Setores que estão sendo utilizados por outra(s) Ordem(ns) de Produção e não podem ser removidos.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10246() As String
            Get
                Return ResourceManager.GetString("P10246", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Consulta uma cadeia de caracteres localizada semelhante a &quot;{0} - {1} é menor que a data de habilitação. Caso altere essa data, será excluido automaticamente o documento em aberto da Ordem de Produção do funcionário.&quot;.
        '''</summary>
        Friend Shared ReadOnly Property P10247() As String
            Get
                Return ResourceManager.GetString("P10247", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
