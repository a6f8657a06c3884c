Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P7997() As String
            Get
                Return ResourceManager.GetString("P7997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7998() As String
            Get
                Return ResourceManager.GetString("P7998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7999() As String
            Get
                Return ResourceManager.GetString("P7999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8() As String
            Get
                Return ResourceManager.GetString("P8", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P80() As String
            Get
                Return ResourceManager.GetString("P80", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P800() As String
            Get
                Return ResourceManager.GetString("P800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8000() As String
            Get
                Return ResourceManager.GetString("P8000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8001() As String
            Get
                Return ResourceManager.GetString("P8001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8002() As String
            Get
                Return ResourceManager.GetString("P8002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8003() As String
            Get
                Return ResourceManager.GetString("P8003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8004() As String
            Get
                Return ResourceManager.GetString("P8004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8005() As String
            Get
                Return ResourceManager.GetString("P8005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8006() As String
            Get
                Return ResourceManager.GetString("P8006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8007() As String
            Get
                Return ResourceManager.GetString("P8007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8008() As String
            Get
                Return ResourceManager.GetString("P8008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8009() As String
            Get
                Return ResourceManager.GetString("P8009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P801() As String
            Get
                Return ResourceManager.GetString("P801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8010() As String
            Get
                Return ResourceManager.GetString("P8010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8011() As String
            Get
                Return ResourceManager.GetString("P8011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8012() As String
            Get
                Return ResourceManager.GetString("P8012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8013() As String
            Get
                Return ResourceManager.GetString("P8013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8014() As String
            Get
                Return ResourceManager.GetString("P8014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8015() As String
            Get
                Return ResourceManager.GetString("P8015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8016() As String
            Get
                Return ResourceManager.GetString("P8016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8017() As String
            Get
                Return ResourceManager.GetString("P8017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8018() As String
            Get
                Return ResourceManager.GetString("P8018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8019() As String
            Get
                Return ResourceManager.GetString("P8019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P802() As String
            Get
                Return ResourceManager.GetString("P802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8020() As String
            Get
                Return ResourceManager.GetString("P8020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8021() As String
            Get
                Return ResourceManager.GetString("P8021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8022() As String
            Get
                Return ResourceManager.GetString("P8022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8023() As String
            Get
                Return ResourceManager.GetString("P8023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8024() As String
            Get
                Return ResourceManager.GetString("P8024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8025() As String
            Get
                Return ResourceManager.GetString("P8025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8026() As String
            Get
                Return ResourceManager.GetString("P8026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8027() As String
            Get
                Return ResourceManager.GetString("P8027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8028() As String
            Get
                Return ResourceManager.GetString("P8028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8029() As String
            Get
                Return ResourceManager.GetString("P8029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P803() As String
            Get
                Return ResourceManager.GetString("P803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8030() As String
            Get
                Return ResourceManager.GetString("P8030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8031() As String
            Get
                Return ResourceManager.GetString("P8031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8032() As String
            Get
                Return ResourceManager.GetString("P8032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8033() As String
            Get
                Return ResourceManager.GetString("P8033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8034() As String
            Get
                Return ResourceManager.GetString("P8034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8035() As String
            Get
                Return ResourceManager.GetString("P8035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8036() As String
            Get
                Return ResourceManager.GetString("P8036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8037() As String
            Get
                Return ResourceManager.GetString("P8037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8038() As String
            Get
                Return ResourceManager.GetString("P8038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8039() As String
            Get
                Return ResourceManager.GetString("P8039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P804() As String
            Get
                Return ResourceManager.GetString("P804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8040() As String
            Get
                Return ResourceManager.GetString("P8040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8041() As String
            Get
                Return ResourceManager.GetString("P8041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8042() As String
            Get
                Return ResourceManager.GetString("P8042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8043() As String
            Get
                Return ResourceManager.GetString("P8043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8044() As String
            Get
                Return ResourceManager.GetString("P8044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8045() As String
            Get
                Return ResourceManager.GetString("P8045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8046() As String
            Get
                Return ResourceManager.GetString("P8046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8047() As String
            Get
                Return ResourceManager.GetString("P8047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8048() As String
            Get
                Return ResourceManager.GetString("P8048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8049() As String
            Get
                Return ResourceManager.GetString("P8049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P805() As String
            Get
                Return ResourceManager.GetString("P805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8050() As String
            Get
                Return ResourceManager.GetString("P8050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8051() As String
            Get
                Return ResourceManager.GetString("P8051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8052() As String
            Get
                Return ResourceManager.GetString("P8052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8053() As String
            Get
                Return ResourceManager.GetString("P8053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8054() As String
            Get
                Return ResourceManager.GetString("P8054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8055() As String
            Get
                Return ResourceManager.GetString("P8055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8056() As String
            Get
                Return ResourceManager.GetString("P8056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8057() As String
            Get
                Return ResourceManager.GetString("P8057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8058() As String
            Get
                Return ResourceManager.GetString("P8058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8059() As String
            Get
                Return ResourceManager.GetString("P8059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P806() As String
            Get
                Return ResourceManager.GetString("P806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8060() As String
            Get
                Return ResourceManager.GetString("P8060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8061() As String
            Get
                Return ResourceManager.GetString("P8061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8062() As String
            Get
                Return ResourceManager.GetString("P8062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8063() As String
            Get
                Return ResourceManager.GetString("P8063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8064() As String
            Get
                Return ResourceManager.GetString("P8064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8065() As String
            Get
                Return ResourceManager.GetString("P8065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8066() As String
            Get
                Return ResourceManager.GetString("P8066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8067() As String
            Get
                Return ResourceManager.GetString("P8067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8068() As String
            Get
                Return ResourceManager.GetString("P8068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8069() As String
            Get
                Return ResourceManager.GetString("P8069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P807() As String
            Get
                Return ResourceManager.GetString("P807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8070() As String
            Get
                Return ResourceManager.GetString("P8070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8071() As String
            Get
                Return ResourceManager.GetString("P8071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8072() As String
            Get
                Return ResourceManager.GetString("P8072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8073() As String
            Get
                Return ResourceManager.GetString("P8073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8074() As String
            Get
                Return ResourceManager.GetString("P8074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8075() As String
            Get
                Return ResourceManager.GetString("P8075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8076() As String
            Get
                Return ResourceManager.GetString("P8076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8077() As String
            Get
                Return ResourceManager.GetString("P8077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8078() As String
            Get
                Return ResourceManager.GetString("P8078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8079() As String
            Get
                Return ResourceManager.GetString("P8079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P808() As String
            Get
                Return ResourceManager.GetString("P808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8080() As String
            Get
                Return ResourceManager.GetString("P8080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8081() As String
            Get
                Return ResourceManager.GetString("P8081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8082() As String
            Get
                Return ResourceManager.GetString("P8082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8083() As String
            Get
                Return ResourceManager.GetString("P8083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8084() As String
            Get
                Return ResourceManager.GetString("P8084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8085() As String
            Get
                Return ResourceManager.GetString("P8085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8086() As String
            Get
                Return ResourceManager.GetString("P8086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8087() As String
            Get
                Return ResourceManager.GetString("P8087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8088() As String
            Get
                Return ResourceManager.GetString("P8088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8089() As String
            Get
                Return ResourceManager.GetString("P8089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P809() As String
            Get
                Return ResourceManager.GetString("P809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8090() As String
            Get
                Return ResourceManager.GetString("P8090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8091() As String
            Get
                Return ResourceManager.GetString("P8091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8092() As String
            Get
                Return ResourceManager.GetString("P8092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8093() As String
            Get
                Return ResourceManager.GetString("P8093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8094() As String
            Get
                Return ResourceManager.GetString("P8094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8095() As String
            Get
                Return ResourceManager.GetString("P8095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8096() As String
            Get
                Return ResourceManager.GetString("P8096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8097() As String
            Get
                Return ResourceManager.GetString("P8097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8098() As String
            Get
                Return ResourceManager.GetString("P8098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8099() As String
            Get
                Return ResourceManager.GetString("P8099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P81() As String
            Get
                Return ResourceManager.GetString("P81", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P810() As String
            Get
                Return ResourceManager.GetString("P810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8100() As String
            Get
                Return ResourceManager.GetString("P8100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8101() As String
            Get
                Return ResourceManager.GetString("P8101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8102() As String
            Get
                Return ResourceManager.GetString("P8102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8103() As String
            Get
                Return ResourceManager.GetString("P8103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8104() As String
            Get
                Return ResourceManager.GetString("P8104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8105() As String
            Get
                Return ResourceManager.GetString("P8105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8106() As String
            Get
                Return ResourceManager.GetString("P8106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8107() As String
            Get
                Return ResourceManager.GetString("P8107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8108() As String
            Get
                Return ResourceManager.GetString("P8108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8109() As String
            Get
                Return ResourceManager.GetString("P8109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P811() As String
            Get
                Return ResourceManager.GetString("P811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8110() As String
            Get
                Return ResourceManager.GetString("P8110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8111() As String
            Get
                Return ResourceManager.GetString("P8111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8112() As String
            Get
                Return ResourceManager.GetString("P8112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8113() As String
            Get
                Return ResourceManager.GetString("P8113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8114() As String
            Get
                Return ResourceManager.GetString("P8114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8115() As String
            Get
                Return ResourceManager.GetString("P8115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8116() As String
            Get
                Return ResourceManager.GetString("P8116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8117() As String
            Get
                Return ResourceManager.GetString("P8117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8118() As String
            Get
                Return ResourceManager.GetString("P8118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8119() As String
            Get
                Return ResourceManager.GetString("P8119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P812() As String
            Get
                Return ResourceManager.GetString("P812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8120() As String
            Get
                Return ResourceManager.GetString("P8120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8121() As String
            Get
                Return ResourceManager.GetString("P8121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8122() As String
            Get
                Return ResourceManager.GetString("P8122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8123() As String
            Get
                Return ResourceManager.GetString("P8123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8124() As String
            Get
                Return ResourceManager.GetString("P8124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8125() As String
            Get
                Return ResourceManager.GetString("P8125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8126() As String
            Get
                Return ResourceManager.GetString("P8126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8127() As String
            Get
                Return ResourceManager.GetString("P8127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8128() As String
            Get
                Return ResourceManager.GetString("P8128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8129() As String
            Get
                Return ResourceManager.GetString("P8129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P813() As String
            Get
                Return ResourceManager.GetString("P813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8130() As String
            Get
                Return ResourceManager.GetString("P8130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8131() As String
            Get
                Return ResourceManager.GetString("P8131", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8132() As String
            Get
                Return ResourceManager.GetString("P8132", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8133() As String
            Get
                Return ResourceManager.GetString("P8133", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8134() As String
            Get
                Return ResourceManager.GetString("P8134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8135() As String
            Get
                Return ResourceManager.GetString("P8135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8136() As String
            Get
                Return ResourceManager.GetString("P8136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8137() As String
            Get
                Return ResourceManager.GetString("P8137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8138() As String
            Get
                Return ResourceManager.GetString("P8138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8139() As String
            Get
                Return ResourceManager.GetString("P8139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P814() As String
            Get
                Return ResourceManager.GetString("P814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8140() As String
            Get
                Return ResourceManager.GetString("P8140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8141() As String
            Get
                Return ResourceManager.GetString("P8141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8142() As String
            Get
                Return ResourceManager.GetString("P8142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8143() As String
            Get
                Return ResourceManager.GetString("P8143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8144() As String
            Get
                Return ResourceManager.GetString("P8144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8145() As String
            Get
                Return ResourceManager.GetString("P8145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8146() As String
            Get
                Return ResourceManager.GetString("P8146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8147() As String
            Get
                Return ResourceManager.GetString("P8147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8148() As String
            Get
                Return ResourceManager.GetString("P8148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8149() As String
            Get
                Return ResourceManager.GetString("P8149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P815() As String
            Get
                Return ResourceManager.GetString("P815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8150() As String
            Get
                Return ResourceManager.GetString("P8150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8151() As String
            Get
                Return ResourceManager.GetString("P8151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8152() As String
            Get
                Return ResourceManager.GetString("P8152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8153() As String
            Get
                Return ResourceManager.GetString("P8153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8154() As String
            Get
                Return ResourceManager.GetString("P8154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8155() As String
            Get
                Return ResourceManager.GetString("P8155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8156() As String
            Get
                Return ResourceManager.GetString("P8156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8157() As String
            Get
                Return ResourceManager.GetString("P8157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8158() As String
            Get
                Return ResourceManager.GetString("P8158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8159() As String
            Get
                Return ResourceManager.GetString("P8159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P816() As String
            Get
                Return ResourceManager.GetString("P816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8160() As String
            Get
                Return ResourceManager.GetString("P8160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8161() As String
            Get
                Return ResourceManager.GetString("P8161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8162() As String
            Get
                Return ResourceManager.GetString("P8162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8163() As String
            Get
                Return ResourceManager.GetString("P8163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8164() As String
            Get
                Return ResourceManager.GetString("P8164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8165() As String
            Get
                Return ResourceManager.GetString("P8165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8166() As String
            Get
                Return ResourceManager.GetString("P8166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8167() As String
            Get
                Return ResourceManager.GetString("P8167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8168() As String
            Get
                Return ResourceManager.GetString("P8168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8169() As String
            Get
                Return ResourceManager.GetString("P8169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P817() As String
            Get
                Return ResourceManager.GetString("P817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8170() As String
            Get
                Return ResourceManager.GetString("P8170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8171() As String
            Get
                Return ResourceManager.GetString("P8171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8172() As String
            Get
                Return ResourceManager.GetString("P8172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8173() As String
            Get
                Return ResourceManager.GetString("P8173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8174() As String
            Get
                Return ResourceManager.GetString("P8174", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8175() As String
            Get
                Return ResourceManager.GetString("P8175", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8176() As String
            Get
                Return ResourceManager.GetString("P8176", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8177() As String
            Get
                Return ResourceManager.GetString("P8177", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8178() As String
            Get
                Return ResourceManager.GetString("P8178", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8179() As String
            Get
                Return ResourceManager.GetString("P8179", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P818() As String
            Get
                Return ResourceManager.GetString("P818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8180() As String
            Get
                Return ResourceManager.GetString("P8180", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8181() As String
            Get
                Return ResourceManager.GetString("P8181", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8182() As String
            Get
                Return ResourceManager.GetString("P8182", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8183() As String
            Get
                Return ResourceManager.GetString("P8183", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8184() As String
            Get
                Return ResourceManager.GetString("P8184", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8185() As String
            Get
                Return ResourceManager.GetString("P8185", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8186() As String
            Get
                Return ResourceManager.GetString("P8186", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8187() As String
            Get
                Return ResourceManager.GetString("P8187", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8188() As String
            Get
                Return ResourceManager.GetString("P8188", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8189() As String
            Get
                Return ResourceManager.GetString("P8189", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P819() As String
            Get
                Return ResourceManager.GetString("P819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8190() As String
            Get
                Return ResourceManager.GetString("P8190", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8191() As String
            Get
                Return ResourceManager.GetString("P8191", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8192() As String
            Get
                Return ResourceManager.GetString("P8192", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8193() As String
            Get
                Return ResourceManager.GetString("P8193", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8194() As String
            Get
                Return ResourceManager.GetString("P8194", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8195() As String
            Get
                Return ResourceManager.GetString("P8195", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8196() As String
            Get
                Return ResourceManager.GetString("P8196", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8197() As String
            Get
                Return ResourceManager.GetString("P8197", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8198() As String
            Get
                Return ResourceManager.GetString("P8198", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8199() As String
            Get
                Return ResourceManager.GetString("P8199", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P82() As String
            Get
                Return ResourceManager.GetString("P82", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P820() As String
            Get
                Return ResourceManager.GetString("P820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8200() As String
            Get
                Return ResourceManager.GetString("P8200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8201() As String
            Get
                Return ResourceManager.GetString("P8201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8202() As String
            Get
                Return ResourceManager.GetString("P8202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8203() As String
            Get
                Return ResourceManager.GetString("P8203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8204() As String
            Get
                Return ResourceManager.GetString("P8204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8205() As String
            Get
                Return ResourceManager.GetString("P8205", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8206() As String
            Get
                Return ResourceManager.GetString("P8206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8207() As String
            Get
                Return ResourceManager.GetString("P8207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8208() As String
            Get
                Return ResourceManager.GetString("P8208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8209() As String
            Get
                Return ResourceManager.GetString("P8209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P821() As String
            Get
                Return ResourceManager.GetString("P821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8210() As String
            Get
                Return ResourceManager.GetString("P8210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8211() As String
            Get
                Return ResourceManager.GetString("P8211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8212() As String
            Get
                Return ResourceManager.GetString("P8212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8213() As String
            Get
                Return ResourceManager.GetString("P8213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8214() As String
            Get
                Return ResourceManager.GetString("P8214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8215() As String
            Get
                Return ResourceManager.GetString("P8215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8216() As String
            Get
                Return ResourceManager.GetString("P8216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8217() As String
            Get
                Return ResourceManager.GetString("P8217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8218() As String
            Get
                Return ResourceManager.GetString("P8218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8219() As String
            Get
                Return ResourceManager.GetString("P8219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P822() As String
            Get
                Return ResourceManager.GetString("P822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8220() As String
            Get
                Return ResourceManager.GetString("P8220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8221() As String
            Get
                Return ResourceManager.GetString("P8221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8222() As String
            Get
                Return ResourceManager.GetString("P8222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8223() As String
            Get
                Return ResourceManager.GetString("P8223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8224() As String
            Get
                Return ResourceManager.GetString("P8224", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8225() As String
            Get
                Return ResourceManager.GetString("P8225", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8226() As String
            Get
                Return ResourceManager.GetString("P8226", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8227() As String
            Get
                Return ResourceManager.GetString("P8227", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8228() As String
            Get
                Return ResourceManager.GetString("P8228", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8229() As String
            Get
                Return ResourceManager.GetString("P8229", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P823() As String
            Get
                Return ResourceManager.GetString("P823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8230() As String
            Get
                Return ResourceManager.GetString("P8230", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8231() As String
            Get
                Return ResourceManager.GetString("P8231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8232() As String
            Get
                Return ResourceManager.GetString("P8232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8233() As String
            Get
                Return ResourceManager.GetString("P8233", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8234() As String
            Get
                Return ResourceManager.GetString("P8234", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8235() As String
            Get
                Return ResourceManager.GetString("P8235", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8236() As String
            Get
                Return ResourceManager.GetString("P8236", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8237() As String
            Get
                Return ResourceManager.GetString("P8237", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8238() As String
            Get
                Return ResourceManager.GetString("P8238", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8239() As String
            Get
                Return ResourceManager.GetString("P8239", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P824() As String
            Get
                Return ResourceManager.GetString("P824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8240() As String
            Get
                Return ResourceManager.GetString("P8240", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8241() As String
            Get
                Return ResourceManager.GetString("P8241", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8242() As String
            Get
                Return ResourceManager.GetString("P8242", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8243() As String
            Get
                Return ResourceManager.GetString("P8243", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8244() As String
            Get
                Return ResourceManager.GetString("P8244", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8245() As String
            Get
                Return ResourceManager.GetString("P8245", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8246() As String
            Get
                Return ResourceManager.GetString("P8246", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8247() As String
            Get
                Return ResourceManager.GetString("P8247", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8248() As String
            Get
                Return ResourceManager.GetString("P8248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8249() As String
            Get
                Return ResourceManager.GetString("P8249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P825() As String
            Get
                Return ResourceManager.GetString("P825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8250() As String
            Get
                Return ResourceManager.GetString("P8250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8251() As String
            Get
                Return ResourceManager.GetString("P8251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8252() As String
            Get
                Return ResourceManager.GetString("P8252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8253() As String
            Get
                Return ResourceManager.GetString("P8253", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
