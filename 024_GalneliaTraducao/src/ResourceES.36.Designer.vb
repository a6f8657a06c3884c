Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P6963() As String
            Get
                Return ResourceManager.GetString("P6963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6964() As String
            Get
                Return ResourceManager.GetString("P6964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6965() As String
            Get
                Return ResourceManager.GetString("P6965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6966() As String
            Get
                Return ResourceManager.GetString("P6966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6967() As String
            Get
                Return ResourceManager.GetString("P6967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6968() As String
            Get
                Return ResourceManager.GetString("P6968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6969() As String
            Get
                Return ResourceManager.GetString("P6969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P697() As String
            Get
                Return ResourceManager.GetString("P697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6970() As String
            Get
                Return ResourceManager.GetString("P6970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6971() As String
            Get
                Return ResourceManager.GetString("P6971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6972() As String
            Get
                Return ResourceManager.GetString("P6972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6973() As String
            Get
                Return ResourceManager.GetString("P6973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6974() As String
            Get
                Return ResourceManager.GetString("P6974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6975() As String
            Get
                Return ResourceManager.GetString("P6975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6976() As String
            Get
                Return ResourceManager.GetString("P6976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6977() As String
            Get
                Return ResourceManager.GetString("P6977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6978() As String
            Get
                Return ResourceManager.GetString("P6978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6979() As String
            Get
                Return ResourceManager.GetString("P6979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P698() As String
            Get
                Return ResourceManager.GetString("P698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6980() As String
            Get
                Return ResourceManager.GetString("P6980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6981() As String
            Get
                Return ResourceManager.GetString("P6981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6982() As String
            Get
                Return ResourceManager.GetString("P6982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6983() As String
            Get
                Return ResourceManager.GetString("P6983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6984() As String
            Get
                Return ResourceManager.GetString("P6984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6985() As String
            Get
                Return ResourceManager.GetString("P6985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6986() As String
            Get
                Return ResourceManager.GetString("P6986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6987() As String
            Get
                Return ResourceManager.GetString("P6987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6988() As String
            Get
                Return ResourceManager.GetString("P6988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6989() As String
            Get
                Return ResourceManager.GetString("P6989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P699() As String
            Get
                Return ResourceManager.GetString("P699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6990() As String
            Get
                Return ResourceManager.GetString("P6990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6991() As String
            Get
                Return ResourceManager.GetString("P6991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6992() As String
            Get
                Return ResourceManager.GetString("P6992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6993() As String
            Get
                Return ResourceManager.GetString("P6993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6994() As String
            Get
                Return ResourceManager.GetString("P6994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6995() As String
            Get
                Return ResourceManager.GetString("P6995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6996() As String
            Get
                Return ResourceManager.GetString("P6996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6997() As String
            Get
                Return ResourceManager.GetString("P6997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6998() As String
            Get
                Return ResourceManager.GetString("P6998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6999() As String
            Get
                Return ResourceManager.GetString("P6999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7() As String
            Get
                Return ResourceManager.GetString("P7", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P70() As String
            Get
                Return ResourceManager.GetString("P70", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P700() As String
            Get
                Return ResourceManager.GetString("P700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7000() As String
            Get
                Return ResourceManager.GetString("P7000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7001() As String
            Get
                Return ResourceManager.GetString("P7001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7002() As String
            Get
                Return ResourceManager.GetString("P7002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7003() As String
            Get
                Return ResourceManager.GetString("P7003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7004() As String
            Get
                Return ResourceManager.GetString("P7004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7005() As String
            Get
                Return ResourceManager.GetString("P7005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7006() As String
            Get
                Return ResourceManager.GetString("P7006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7007() As String
            Get
                Return ResourceManager.GetString("P7007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7008() As String
            Get
                Return ResourceManager.GetString("P7008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7009() As String
            Get
                Return ResourceManager.GetString("P7009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P701() As String
            Get
                Return ResourceManager.GetString("P701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7010() As String
            Get
                Return ResourceManager.GetString("P7010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7011() As String
            Get
                Return ResourceManager.GetString("P7011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7012() As String
            Get
                Return ResourceManager.GetString("P7012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7013() As String
            Get
                Return ResourceManager.GetString("P7013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7014() As String
            Get
                Return ResourceManager.GetString("P7014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7015() As String
            Get
                Return ResourceManager.GetString("P7015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7016() As String
            Get
                Return ResourceManager.GetString("P7016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7017() As String
            Get
                Return ResourceManager.GetString("P7017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7018() As String
            Get
                Return ResourceManager.GetString("P7018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7019() As String
            Get
                Return ResourceManager.GetString("P7019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P702() As String
            Get
                Return ResourceManager.GetString("P702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7020() As String
            Get
                Return ResourceManager.GetString("P7020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7021() As String
            Get
                Return ResourceManager.GetString("P7021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7022() As String
            Get
                Return ResourceManager.GetString("P7022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7023() As String
            Get
                Return ResourceManager.GetString("P7023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7024() As String
            Get
                Return ResourceManager.GetString("P7024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7025() As String
            Get
                Return ResourceManager.GetString("P7025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7026() As String
            Get
                Return ResourceManager.GetString("P7026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7027() As String
            Get
                Return ResourceManager.GetString("P7027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7028() As String
            Get
                Return ResourceManager.GetString("P7028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7029() As String
            Get
                Return ResourceManager.GetString("P7029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P703() As String
            Get
                Return ResourceManager.GetString("P703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7030() As String
            Get
                Return ResourceManager.GetString("P7030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7031() As String
            Get
                Return ResourceManager.GetString("P7031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7032() As String
            Get
                Return ResourceManager.GetString("P7032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7033() As String
            Get
                Return ResourceManager.GetString("P7033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7034() As String
            Get
                Return ResourceManager.GetString("P7034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7035() As String
            Get
                Return ResourceManager.GetString("P7035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7036() As String
            Get
                Return ResourceManager.GetString("P7036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7037() As String
            Get
                Return ResourceManager.GetString("P7037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7038() As String
            Get
                Return ResourceManager.GetString("P7038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7039() As String
            Get
                Return ResourceManager.GetString("P7039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P704() As String
            Get
                Return ResourceManager.GetString("P704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7040() As String
            Get
                Return ResourceManager.GetString("P7040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7041() As String
            Get
                Return ResourceManager.GetString("P7041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7042() As String
            Get
                Return ResourceManager.GetString("P7042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7043() As String
            Get
                Return ResourceManager.GetString("P7043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7044() As String
            Get
                Return ResourceManager.GetString("P7044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7045() As String
            Get
                Return ResourceManager.GetString("P7045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7046() As String
            Get
                Return ResourceManager.GetString("P7046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7047() As String
            Get
                Return ResourceManager.GetString("P7047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7048() As String
            Get
                Return ResourceManager.GetString("P7048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7049() As String
            Get
                Return ResourceManager.GetString("P7049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P705() As String
            Get
                Return ResourceManager.GetString("P705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7050() As String
            Get
                Return ResourceManager.GetString("P7050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7051() As String
            Get
                Return ResourceManager.GetString("P7051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7052() As String
            Get
                Return ResourceManager.GetString("P7052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7053() As String
            Get
                Return ResourceManager.GetString("P7053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7054() As String
            Get
                Return ResourceManager.GetString("P7054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7055() As String
            Get
                Return ResourceManager.GetString("P7055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7056() As String
            Get
                Return ResourceManager.GetString("P7056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7057() As String
            Get
                Return ResourceManager.GetString("P7057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7058() As String
            Get
                Return ResourceManager.GetString("P7058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7059() As String
            Get
                Return ResourceManager.GetString("P7059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P706() As String
            Get
                Return ResourceManager.GetString("P706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7060() As String
            Get
                Return ResourceManager.GetString("P7060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7061() As String
            Get
                Return ResourceManager.GetString("P7061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7062() As String
            Get
                Return ResourceManager.GetString("P7062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7063() As String
            Get
                Return ResourceManager.GetString("P7063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7064() As String
            Get
                Return ResourceManager.GetString("P7064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7065() As String
            Get
                Return ResourceManager.GetString("P7065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7066() As String
            Get
                Return ResourceManager.GetString("P7066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7067() As String
            Get
                Return ResourceManager.GetString("P7067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7068() As String
            Get
                Return ResourceManager.GetString("P7068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7069() As String
            Get
                Return ResourceManager.GetString("P7069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P707() As String
            Get
                Return ResourceManager.GetString("P707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7070() As String
            Get
                Return ResourceManager.GetString("P7070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7071() As String
            Get
                Return ResourceManager.GetString("P7071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7072() As String
            Get
                Return ResourceManager.GetString("P7072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7073() As String
            Get
                Return ResourceManager.GetString("P7073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7074() As String
            Get
                Return ResourceManager.GetString("P7074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7075() As String
            Get
                Return ResourceManager.GetString("P7075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7076() As String
            Get
                Return ResourceManager.GetString("P7076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7077() As String
            Get
                Return ResourceManager.GetString("P7077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7078() As String
            Get
                Return ResourceManager.GetString("P7078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7079() As String
            Get
                Return ResourceManager.GetString("P7079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P708() As String
            Get
                Return ResourceManager.GetString("P708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7080() As String
            Get
                Return ResourceManager.GetString("P7080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7081() As String
            Get
                Return ResourceManager.GetString("P7081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7082() As String
            Get
                Return ResourceManager.GetString("P7082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7083() As String
            Get
                Return ResourceManager.GetString("P7083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7084() As String
            Get
                Return ResourceManager.GetString("P7084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7085() As String
            Get
                Return ResourceManager.GetString("P7085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7086() As String
            Get
                Return ResourceManager.GetString("P7086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7087() As String
            Get
                Return ResourceManager.GetString("P7087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7088() As String
            Get
                Return ResourceManager.GetString("P7088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7089() As String
            Get
                Return ResourceManager.GetString("P7089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P709() As String
            Get
                Return ResourceManager.GetString("P709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7090() As String
            Get
                Return ResourceManager.GetString("P7090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7091() As String
            Get
                Return ResourceManager.GetString("P7091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7092() As String
            Get
                Return ResourceManager.GetString("P7092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7093() As String
            Get
                Return ResourceManager.GetString("P7093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7094() As String
            Get
                Return ResourceManager.GetString("P7094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7095() As String
            Get
                Return ResourceManager.GetString("P7095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7096() As String
            Get
                Return ResourceManager.GetString("P7096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7097() As String
            Get
                Return ResourceManager.GetString("P7097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7098() As String
            Get
                Return ResourceManager.GetString("P7098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7099() As String
            Get
                Return ResourceManager.GetString("P7099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P71() As String
            Get
                Return ResourceManager.GetString("P71", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P710() As String
            Get
                Return ResourceManager.GetString("P710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7100() As String
            Get
                Return ResourceManager.GetString("P7100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7101() As String
            Get
                Return ResourceManager.GetString("P7101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7102() As String
            Get
                Return ResourceManager.GetString("P7102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7103() As String
            Get
                Return ResourceManager.GetString("P7103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7104() As String
            Get
                Return ResourceManager.GetString("P7104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7105() As String
            Get
                Return ResourceManager.GetString("P7105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7106() As String
            Get
                Return ResourceManager.GetString("P7106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7107() As String
            Get
                Return ResourceManager.GetString("P7107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7108() As String
            Get
                Return ResourceManager.GetString("P7108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7109() As String
            Get
                Return ResourceManager.GetString("P7109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P711() As String
            Get
                Return ResourceManager.GetString("P711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7110() As String
            Get
                Return ResourceManager.GetString("P7110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7111() As String
            Get
                Return ResourceManager.GetString("P7111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7112() As String
            Get
                Return ResourceManager.GetString("P7112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7113() As String
            Get
                Return ResourceManager.GetString("P7113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7114() As String
            Get
                Return ResourceManager.GetString("P7114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7115() As String
            Get
                Return ResourceManager.GetString("P7115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7116() As String
            Get
                Return ResourceManager.GetString("P7116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7117() As String
            Get
                Return ResourceManager.GetString("P7117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7118() As String
            Get
                Return ResourceManager.GetString("P7118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7119() As String
            Get
                Return ResourceManager.GetString("P7119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P712() As String
            Get
                Return ResourceManager.GetString("P712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7120() As String
            Get
                Return ResourceManager.GetString("P7120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7121() As String
            Get
                Return ResourceManager.GetString("P7121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7122() As String
            Get
                Return ResourceManager.GetString("P7122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7123() As String
            Get
                Return ResourceManager.GetString("P7123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7124() As String
            Get
                Return ResourceManager.GetString("P7124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7125() As String
            Get
                Return ResourceManager.GetString("P7125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7126() As String
            Get
                Return ResourceManager.GetString("P7126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7127() As String
            Get
                Return ResourceManager.GetString("P7127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7128() As String
            Get
                Return ResourceManager.GetString("P7128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7129() As String
            Get
                Return ResourceManager.GetString("P7129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P713() As String
            Get
                Return ResourceManager.GetString("P713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7130() As String
            Get
                Return ResourceManager.GetString("P7130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7131() As String
            Get
                Return ResourceManager.GetString("P7131", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7132() As String
            Get
                Return ResourceManager.GetString("P7132", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7133() As String
            Get
                Return ResourceManager.GetString("P7133", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7134() As String
            Get
                Return ResourceManager.GetString("P7134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7135() As String
            Get
                Return ResourceManager.GetString("P7135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7136() As String
            Get
                Return ResourceManager.GetString("P7136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7137() As String
            Get
                Return ResourceManager.GetString("P7137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7138() As String
            Get
                Return ResourceManager.GetString("P7138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7139() As String
            Get
                Return ResourceManager.GetString("P7139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P714() As String
            Get
                Return ResourceManager.GetString("P714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7140() As String
            Get
                Return ResourceManager.GetString("P7140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7141() As String
            Get
                Return ResourceManager.GetString("P7141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7142() As String
            Get
                Return ResourceManager.GetString("P7142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7143() As String
            Get
                Return ResourceManager.GetString("P7143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7144() As String
            Get
                Return ResourceManager.GetString("P7144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7145() As String
            Get
                Return ResourceManager.GetString("P7145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7146() As String
            Get
                Return ResourceManager.GetString("P7146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7147() As String
            Get
                Return ResourceManager.GetString("P7147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7148() As String
            Get
                Return ResourceManager.GetString("P7148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7149() As String
            Get
                Return ResourceManager.GetString("P7149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P715() As String
            Get
                Return ResourceManager.GetString("P715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7150() As String
            Get
                Return ResourceManager.GetString("P7150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7151() As String
            Get
                Return ResourceManager.GetString("P7151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7152() As String
            Get
                Return ResourceManager.GetString("P7152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7153() As String
            Get
                Return ResourceManager.GetString("P7153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7154() As String
            Get
                Return ResourceManager.GetString("P7154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7155() As String
            Get
                Return ResourceManager.GetString("P7155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7156() As String
            Get
                Return ResourceManager.GetString("P7156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7157() As String
            Get
                Return ResourceManager.GetString("P7157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7158() As String
            Get
                Return ResourceManager.GetString("P7158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7159() As String
            Get
                Return ResourceManager.GetString("P7159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P716() As String
            Get
                Return ResourceManager.GetString("P716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7160() As String
            Get
                Return ResourceManager.GetString("P7160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7161() As String
            Get
                Return ResourceManager.GetString("P7161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7162() As String
            Get
                Return ResourceManager.GetString("P7162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7163() As String
            Get
                Return ResourceManager.GetString("P7163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7164() As String
            Get
                Return ResourceManager.GetString("P7164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7165() As String
            Get
                Return ResourceManager.GetString("P7165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7166() As String
            Get
                Return ResourceManager.GetString("P7166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7167() As String
            Get
                Return ResourceManager.GetString("P7167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7168() As String
            Get
                Return ResourceManager.GetString("P7168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7169() As String
            Get
                Return ResourceManager.GetString("P7169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P717() As String
            Get
                Return ResourceManager.GetString("P717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7170() As String
            Get
                Return ResourceManager.GetString("P7170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7171() As String
            Get
                Return ResourceManager.GetString("P7171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7172() As String
            Get
                Return ResourceManager.GetString("P7172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7173() As String
            Get
                Return ResourceManager.GetString("P7173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7174() As String
            Get
                Return ResourceManager.GetString("P7174", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7175() As String
            Get
                Return ResourceManager.GetString("P7175", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7176() As String
            Get
                Return ResourceManager.GetString("P7176", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7177() As String
            Get
                Return ResourceManager.GetString("P7177", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7178() As String
            Get
                Return ResourceManager.GetString("P7178", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7179() As String
            Get
                Return ResourceManager.GetString("P7179", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P718() As String
            Get
                Return ResourceManager.GetString("P718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7180() As String
            Get
                Return ResourceManager.GetString("P7180", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7181() As String
            Get
                Return ResourceManager.GetString("P7181", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7182() As String
            Get
                Return ResourceManager.GetString("P7182", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7183() As String
            Get
                Return ResourceManager.GetString("P7183", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7184() As String
            Get
                Return ResourceManager.GetString("P7184", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7185() As String
            Get
                Return ResourceManager.GetString("P7185", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7186() As String
            Get
                Return ResourceManager.GetString("P7186", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7187() As String
            Get
                Return ResourceManager.GetString("P7187", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7188() As String
            Get
                Return ResourceManager.GetString("P7188", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7189() As String
            Get
                Return ResourceManager.GetString("P7189", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P719() As String
            Get
                Return ResourceManager.GetString("P719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7190() As String
            Get
                Return ResourceManager.GetString("P7190", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7191() As String
            Get
                Return ResourceManager.GetString("P7191", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7192() As String
            Get
                Return ResourceManager.GetString("P7192", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7193() As String
            Get
                Return ResourceManager.GetString("P7193", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7194() As String
            Get
                Return ResourceManager.GetString("P7194", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7195() As String
            Get
                Return ResourceManager.GetString("P7195", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7196() As String
            Get
                Return ResourceManager.GetString("P7196", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7197() As String
            Get
                Return ResourceManager.GetString("P7197", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7198() As String
            Get
                Return ResourceManager.GetString("P7198", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7199() As String
            Get
                Return ResourceManager.GetString("P7199", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P72() As String
            Get
                Return ResourceManager.GetString("P72", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P720() As String
            Get
                Return ResourceManager.GetString("P720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7200() As String
            Get
                Return ResourceManager.GetString("P7200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7201() As String
            Get
                Return ResourceManager.GetString("P7201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7202() As String
            Get
                Return ResourceManager.GetString("P7202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7203() As String
            Get
                Return ResourceManager.GetString("P7203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7204() As String
            Get
                Return ResourceManager.GetString("P7204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7205() As String
            Get
                Return ResourceManager.GetString("P7205", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7206() As String
            Get
                Return ResourceManager.GetString("P7206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7207() As String
            Get
                Return ResourceManager.GetString("P7207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7208() As String
            Get
                Return ResourceManager.GetString("P7208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7209() As String
            Get
                Return ResourceManager.GetString("P7209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P721() As String
            Get
                Return ResourceManager.GetString("P721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7210() As String
            Get
                Return ResourceManager.GetString("P7210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7211() As String
            Get
                Return ResourceManager.GetString("P7211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7212() As String
            Get
                Return ResourceManager.GetString("P7212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7213() As String
            Get
                Return ResourceManager.GetString("P7213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7214() As String
            Get
                Return ResourceManager.GetString("P7214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7215() As String
            Get
                Return ResourceManager.GetString("P7215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7216() As String
            Get
                Return ResourceManager.GetString("P7216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7217() As String
            Get
                Return ResourceManager.GetString("P7217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7218() As String
            Get
                Return ResourceManager.GetString("P7218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7219() As String
            Get
                Return ResourceManager.GetString("P7219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P722() As String
            Get
                Return ResourceManager.GetString("P722", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
