Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P6900() As String
            Get
                Return ResourceManager.GetString("P6900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6901() As String
            Get
                Return ResourceManager.GetString("P6901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6902() As String
            Get
                Return ResourceManager.GetString("P6902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6903() As String
            Get
                Return ResourceManager.GetString("P6903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6904() As String
            Get
                Return ResourceManager.GetString("P6904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6905() As String
            Get
                Return ResourceManager.GetString("P6905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6906() As String
            Get
                Return ResourceManager.GetString("P6906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6907() As String
            Get
                Return ResourceManager.GetString("P6907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6908() As String
            Get
                Return ResourceManager.GetString("P6908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6909() As String
            Get
                Return ResourceManager.GetString("P6909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P691() As String
            Get
                Return ResourceManager.GetString("P691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6910() As String
            Get
                Return ResourceManager.GetString("P6910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6911() As String
            Get
                Return ResourceManager.GetString("P6911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6912() As String
            Get
                Return ResourceManager.GetString("P6912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6913() As String
            Get
                Return ResourceManager.GetString("P6913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6914() As String
            Get
                Return ResourceManager.GetString("P6914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6915() As String
            Get
                Return ResourceManager.GetString("P6915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6916() As String
            Get
                Return ResourceManager.GetString("P6916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6917() As String
            Get
                Return ResourceManager.GetString("P6917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6918() As String
            Get
                Return ResourceManager.GetString("P6918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6919() As String
            Get
                Return ResourceManager.GetString("P6919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P692() As String
            Get
                Return ResourceManager.GetString("P692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6920() As String
            Get
                Return ResourceManager.GetString("P6920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6921() As String
            Get
                Return ResourceManager.GetString("P6921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6922() As String
            Get
                Return ResourceManager.GetString("P6922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6923() As String
            Get
                Return ResourceManager.GetString("P6923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6924() As String
            Get
                Return ResourceManager.GetString("P6924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6925() As String
            Get
                Return ResourceManager.GetString("P6925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6926() As String
            Get
                Return ResourceManager.GetString("P6926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6927() As String
            Get
                Return ResourceManager.GetString("P6927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6928() As String
            Get
                Return ResourceManager.GetString("P6928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6929() As String
            Get
                Return ResourceManager.GetString("P6929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P693() As String
            Get
                Return ResourceManager.GetString("P693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6930() As String
            Get
                Return ResourceManager.GetString("P6930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6931() As String
            Get
                Return ResourceManager.GetString("P6931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6932() As String
            Get
                Return ResourceManager.GetString("P6932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6933() As String
            Get
                Return ResourceManager.GetString("P6933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6934() As String
            Get
                Return ResourceManager.GetString("P6934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6935() As String
            Get
                Return ResourceManager.GetString("P6935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6936() As String
            Get
                Return ResourceManager.GetString("P6936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6937() As String
            Get
                Return ResourceManager.GetString("P6937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6938() As String
            Get
                Return ResourceManager.GetString("P6938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6939() As String
            Get
                Return ResourceManager.GetString("P6939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P694() As String
            Get
                Return ResourceManager.GetString("P694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6940() As String
            Get
                Return ResourceManager.GetString("P6940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6941() As String
            Get
                Return ResourceManager.GetString("P6941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6942() As String
            Get
                Return ResourceManager.GetString("P6942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6943() As String
            Get
                Return ResourceManager.GetString("P6943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6944() As String
            Get
                Return ResourceManager.GetString("P6944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6945() As String
            Get
                Return ResourceManager.GetString("P6945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6946() As String
            Get
                Return ResourceManager.GetString("P6946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6947() As String
            Get
                Return ResourceManager.GetString("P6947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6948() As String
            Get
                Return ResourceManager.GetString("P6948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6949() As String
            Get
                Return ResourceManager.GetString("P6949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P695() As String
            Get
                Return ResourceManager.GetString("P695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6950() As String
            Get
                Return ResourceManager.GetString("P6950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6951() As String
            Get
                Return ResourceManager.GetString("P6951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6952() As String
            Get
                Return ResourceManager.GetString("P6952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6953() As String
            Get
                Return ResourceManager.GetString("P6953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6954() As String
            Get
                Return ResourceManager.GetString("P6954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6955() As String
            Get
                Return ResourceManager.GetString("P6955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6956() As String
            Get
                Return ResourceManager.GetString("P6956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6957() As String
            Get
                Return ResourceManager.GetString("P6957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6958() As String
            Get
                Return ResourceManager.GetString("P6958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6959() As String
            Get
                Return ResourceManager.GetString("P6959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P696() As String
            Get
                Return ResourceManager.GetString("P696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6960() As String
            Get
                Return ResourceManager.GetString("P6960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6961() As String
            Get
                Return ResourceManager.GetString("P6961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6962() As String
            Get
                Return ResourceManager.GetString("P6962", resourceCulture)
            End Get
        End Property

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
    End Class
End Namespace
