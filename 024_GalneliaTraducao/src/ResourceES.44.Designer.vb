Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P9029() As String
            Get
                Return ResourceManager.GetString("P9029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P903() As String
            Get
                Return ResourceManager.GetString("P903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9030() As String
            Get
                Return ResourceManager.GetString("P9030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9031() As String
            Get
                Return ResourceManager.GetString("P9031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9032() As String
            Get
                Return ResourceManager.GetString("P9032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9033() As String
            Get
                Return ResourceManager.GetString("P9033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9034() As String
            Get
                Return ResourceManager.GetString("P9034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9035() As String
            Get
                Return ResourceManager.GetString("P9035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9036() As String
            Get
                Return ResourceManager.GetString("P9036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9037() As String
            Get
                Return ResourceManager.GetString("P9037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9038() As String
            Get
                Return ResourceManager.GetString("P9038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9039() As String
            Get
                Return ResourceManager.GetString("P9039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P904() As String
            Get
                Return ResourceManager.GetString("P904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9040() As String
            Get
                Return ResourceManager.GetString("P9040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9041() As String
            Get
                Return ResourceManager.GetString("P9041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9042() As String
            Get
                Return ResourceManager.GetString("P9042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9043() As String
            Get
                Return ResourceManager.GetString("P9043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9044() As String
            Get
                Return ResourceManager.GetString("P9044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9045() As String
            Get
                Return ResourceManager.GetString("P9045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9046() As String
            Get
                Return ResourceManager.GetString("P9046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9047() As String
            Get
                Return ResourceManager.GetString("P9047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9048() As String
            Get
                Return ResourceManager.GetString("P9048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9049() As String
            Get
                Return ResourceManager.GetString("P9049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P905() As String
            Get
                Return ResourceManager.GetString("P905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9050() As String
            Get
                Return ResourceManager.GetString("P9050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9051() As String
            Get
                Return ResourceManager.GetString("P9051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9052() As String
            Get
                Return ResourceManager.GetString("P9052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9053() As String
            Get
                Return ResourceManager.GetString("P9053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9054() As String
            Get
                Return ResourceManager.GetString("P9054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9055() As String
            Get
                Return ResourceManager.GetString("P9055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9056() As String
            Get
                Return ResourceManager.GetString("P9056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9057() As String
            Get
                Return ResourceManager.GetString("P9057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9058() As String
            Get
                Return ResourceManager.GetString("P9058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9059() As String
            Get
                Return ResourceManager.GetString("P9059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P906() As String
            Get
                Return ResourceManager.GetString("P906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9060() As String
            Get
                Return ResourceManager.GetString("P9060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9061() As String
            Get
                Return ResourceManager.GetString("P9061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9062() As String
            Get
                Return ResourceManager.GetString("P9062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9063() As String
            Get
                Return ResourceManager.GetString("P9063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9064() As String
            Get
                Return ResourceManager.GetString("P9064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9065() As String
            Get
                Return ResourceManager.GetString("P9065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9066() As String
            Get
                Return ResourceManager.GetString("P9066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9067() As String
            Get
                Return ResourceManager.GetString("P9067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9068() As String
            Get
                Return ResourceManager.GetString("P9068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9069() As String
            Get
                Return ResourceManager.GetString("P9069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P907() As String
            Get
                Return ResourceManager.GetString("P907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9070() As String
            Get
                Return ResourceManager.GetString("P9070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9071() As String
            Get
                Return ResourceManager.GetString("P9071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9072() As String
            Get
                Return ResourceManager.GetString("P9072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9073() As String
            Get
                Return ResourceManager.GetString("P9073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9074() As String
            Get
                Return ResourceManager.GetString("P9074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9075() As String
            Get
                Return ResourceManager.GetString("P9075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9076() As String
            Get
                Return ResourceManager.GetString("P9076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9077() As String
            Get
                Return ResourceManager.GetString("P9077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9078() As String
            Get
                Return ResourceManager.GetString("P9078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9079() As String
            Get
                Return ResourceManager.GetString("P9079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P908() As String
            Get
                Return ResourceManager.GetString("P908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9080() As String
            Get
                Return ResourceManager.GetString("P9080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9081() As String
            Get
                Return ResourceManager.GetString("P9081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9082() As String
            Get
                Return ResourceManager.GetString("P9082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9083() As String
            Get
                Return ResourceManager.GetString("P9083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9084() As String
            Get
                Return ResourceManager.GetString("P9084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9085() As String
            Get
                Return ResourceManager.GetString("P9085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9086() As String
            Get
                Return ResourceManager.GetString("P9086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9087() As String
            Get
                Return ResourceManager.GetString("P9087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9088() As String
            Get
                Return ResourceManager.GetString("P9088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9089() As String
            Get
                Return ResourceManager.GetString("P9089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P909() As String
            Get
                Return ResourceManager.GetString("P909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9090() As String
            Get
                Return ResourceManager.GetString("P9090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9091() As String
            Get
                Return ResourceManager.GetString("P9091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9092() As String
            Get
                Return ResourceManager.GetString("P9092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9093() As String
            Get
                Return ResourceManager.GetString("P9093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9094() As String
            Get
                Return ResourceManager.GetString("P9094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9095() As String
            Get
                Return ResourceManager.GetString("P9095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9096() As String
            Get
                Return ResourceManager.GetString("P9096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9097() As String
            Get
                Return ResourceManager.GetString("P9097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9098() As String
            Get
                Return ResourceManager.GetString("P9098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9099() As String
            Get
                Return ResourceManager.GetString("P9099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P91() As String
            Get
                Return ResourceManager.GetString("P91", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P910() As String
            Get
                Return ResourceManager.GetString("P910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9100() As String
            Get
                Return ResourceManager.GetString("P9100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9101() As String
            Get
                Return ResourceManager.GetString("P9101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9102() As String
            Get
                Return ResourceManager.GetString("P9102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9103() As String
            Get
                Return ResourceManager.GetString("P9103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9104() As String
            Get
                Return ResourceManager.GetString("P9104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9105() As String
            Get
                Return ResourceManager.GetString("P9105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9106() As String
            Get
                Return ResourceManager.GetString("P9106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9107() As String
            Get
                Return ResourceManager.GetString("P9107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9108() As String
            Get
                Return ResourceManager.GetString("P9108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9109() As String
            Get
                Return ResourceManager.GetString("P9109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P911() As String
            Get
                Return ResourceManager.GetString("P911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9110() As String
            Get
                Return ResourceManager.GetString("P9110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9111() As String
            Get
                Return ResourceManager.GetString("P9111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9112() As String
            Get
                Return ResourceManager.GetString("P9112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9113() As String
            Get
                Return ResourceManager.GetString("P9113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9114() As String
            Get
                Return ResourceManager.GetString("P9114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9115() As String
            Get
                Return ResourceManager.GetString("P9115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9116() As String
            Get
                Return ResourceManager.GetString("P9116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9117() As String
            Get
                Return ResourceManager.GetString("P9117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9118() As String
            Get
                Return ResourceManager.GetString("P9118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9119() As String
            Get
                Return ResourceManager.GetString("P9119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P912() As String
            Get
                Return ResourceManager.GetString("P912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9120() As String
            Get
                Return ResourceManager.GetString("P9120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9121() As String
            Get
                Return ResourceManager.GetString("P9121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9122() As String
            Get
                Return ResourceManager.GetString("P9122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9123() As String
            Get
                Return ResourceManager.GetString("P9123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9124() As String
            Get
                Return ResourceManager.GetString("P9124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9125() As String
            Get
                Return ResourceManager.GetString("P9125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9126() As String
            Get
                Return ResourceManager.GetString("P9126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9127() As String
            Get
                Return ResourceManager.GetString("P9127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9128() As String
            Get
                Return ResourceManager.GetString("P9128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9129() As String
            Get
                Return ResourceManager.GetString("P9129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P913() As String
            Get
                Return ResourceManager.GetString("P913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9130() As String
            Get
                Return ResourceManager.GetString("P9130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9131() As String
            Get
                Return ResourceManager.GetString("P9131", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9132() As String
            Get
                Return ResourceManager.GetString("P9132", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9133() As String
            Get
                Return ResourceManager.GetString("P9133", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9134() As String
            Get
                Return ResourceManager.GetString("P9134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9135() As String
            Get
                Return ResourceManager.GetString("P9135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9136() As String
            Get
                Return ResourceManager.GetString("P9136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9137() As String
            Get
                Return ResourceManager.GetString("P9137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9138() As String
            Get
                Return ResourceManager.GetString("P9138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9139() As String
            Get
                Return ResourceManager.GetString("P9139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P914() As String
            Get
                Return ResourceManager.GetString("P914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9140() As String
            Get
                Return ResourceManager.GetString("P9140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9141() As String
            Get
                Return ResourceManager.GetString("P9141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9142() As String
            Get
                Return ResourceManager.GetString("P9142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9143() As String
            Get
                Return ResourceManager.GetString("P9143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9144() As String
            Get
                Return ResourceManager.GetString("P9144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9145() As String
            Get
                Return ResourceManager.GetString("P9145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9146() As String
            Get
                Return ResourceManager.GetString("P9146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9147() As String
            Get
                Return ResourceManager.GetString("P9147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9148() As String
            Get
                Return ResourceManager.GetString("P9148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9149() As String
            Get
                Return ResourceManager.GetString("P9149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P915() As String
            Get
                Return ResourceManager.GetString("P915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9150() As String
            Get
                Return ResourceManager.GetString("P9150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9151() As String
            Get
                Return ResourceManager.GetString("P9151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9152() As String
            Get
                Return ResourceManager.GetString("P9152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9153() As String
            Get
                Return ResourceManager.GetString("P9153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9154() As String
            Get
                Return ResourceManager.GetString("P9154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9155() As String
            Get
                Return ResourceManager.GetString("P9155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9156() As String
            Get
                Return ResourceManager.GetString("P9156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9157() As String
            Get
                Return ResourceManager.GetString("P9157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9158() As String
            Get
                Return ResourceManager.GetString("P9158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9159() As String
            Get
                Return ResourceManager.GetString("P9159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P916() As String
            Get
                Return ResourceManager.GetString("P916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9160() As String
            Get
                Return ResourceManager.GetString("P9160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9161() As String
            Get
                Return ResourceManager.GetString("P9161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9162() As String
            Get
                Return ResourceManager.GetString("P9162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9163() As String
            Get
                Return ResourceManager.GetString("P9163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9164() As String
            Get
                Return ResourceManager.GetString("P9164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9165() As String
            Get
                Return ResourceManager.GetString("P9165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9166() As String
            Get
                Return ResourceManager.GetString("P9166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9167() As String
            Get
                Return ResourceManager.GetString("P9167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9168() As String
            Get
                Return ResourceManager.GetString("P9168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9169() As String
            Get
                Return ResourceManager.GetString("P9169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P917() As String
            Get
                Return ResourceManager.GetString("P917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9170() As String
            Get
                Return ResourceManager.GetString("P9170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9171() As String
            Get
                Return ResourceManager.GetString("P9171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9172() As String
            Get
                Return ResourceManager.GetString("P9172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9173() As String
            Get
                Return ResourceManager.GetString("P9173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9174() As String
            Get
                Return ResourceManager.GetString("P9174", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9175() As String
            Get
                Return ResourceManager.GetString("P9175", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9176() As String
            Get
                Return ResourceManager.GetString("P9176", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9177() As String
            Get
                Return ResourceManager.GetString("P9177", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9178() As String
            Get
                Return ResourceManager.GetString("P9178", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9179() As String
            Get
                Return ResourceManager.GetString("P9179", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P918() As String
            Get
                Return ResourceManager.GetString("P918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9180() As String
            Get
                Return ResourceManager.GetString("P9180", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9181() As String
            Get
                Return ResourceManager.GetString("P9181", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9182() As String
            Get
                Return ResourceManager.GetString("P9182", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9183() As String
            Get
                Return ResourceManager.GetString("P9183", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9184() As String
            Get
                Return ResourceManager.GetString("P9184", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9185() As String
            Get
                Return ResourceManager.GetString("P9185", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9186() As String
            Get
                Return ResourceManager.GetString("P9186", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9187() As String
            Get
                Return ResourceManager.GetString("P9187", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9188() As String
            Get
                Return ResourceManager.GetString("P9188", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9189() As String
            Get
                Return ResourceManager.GetString("P9189", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P919() As String
            Get
                Return ResourceManager.GetString("P919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9190() As String
            Get
                Return ResourceManager.GetString("P9190", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9191() As String
            Get
                Return ResourceManager.GetString("P9191", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9192() As String
            Get
                Return ResourceManager.GetString("P9192", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9193() As String
            Get
                Return ResourceManager.GetString("P9193", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9194() As String
            Get
                Return ResourceManager.GetString("P9194", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9195() As String
            Get
                Return ResourceManager.GetString("P9195", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9196() As String
            Get
                Return ResourceManager.GetString("P9196", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9197() As String
            Get
                Return ResourceManager.GetString("P9197", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9198() As String
            Get
                Return ResourceManager.GetString("P9198", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9199() As String
            Get
                Return ResourceManager.GetString("P9199", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P92() As String
            Get
                Return ResourceManager.GetString("P92", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P920() As String
            Get
                Return ResourceManager.GetString("P920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9200() As String
            Get
                Return ResourceManager.GetString("P9200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9201() As String
            Get
                Return ResourceManager.GetString("P9201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9202() As String
            Get
                Return ResourceManager.GetString("P9202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9203() As String
            Get
                Return ResourceManager.GetString("P9203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9204() As String
            Get
                Return ResourceManager.GetString("P9204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9205() As String
            Get
                Return ResourceManager.GetString("P9205", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9206() As String
            Get
                Return ResourceManager.GetString("P9206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9207() As String
            Get
                Return ResourceManager.GetString("P9207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9208() As String
            Get
                Return ResourceManager.GetString("P9208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9209() As String
            Get
                Return ResourceManager.GetString("P9209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P921() As String
            Get
                Return ResourceManager.GetString("P921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9210() As String
            Get
                Return ResourceManager.GetString("P9210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9211() As String
            Get
                Return ResourceManager.GetString("P9211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9212() As String
            Get
                Return ResourceManager.GetString("P9212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9213() As String
            Get
                Return ResourceManager.GetString("P9213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9214() As String
            Get
                Return ResourceManager.GetString("P9214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9215() As String
            Get
                Return ResourceManager.GetString("P9215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9216() As String
            Get
                Return ResourceManager.GetString("P9216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9217() As String
            Get
                Return ResourceManager.GetString("P9217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9218() As String
            Get
                Return ResourceManager.GetString("P9218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9219() As String
            Get
                Return ResourceManager.GetString("P9219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P922() As String
            Get
                Return ResourceManager.GetString("P922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9220() As String
            Get
                Return ResourceManager.GetString("P9220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9221() As String
            Get
                Return ResourceManager.GetString("P9221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9222() As String
            Get
                Return ResourceManager.GetString("P9222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9223() As String
            Get
                Return ResourceManager.GetString("P9223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9224() As String
            Get
                Return ResourceManager.GetString("P9224", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9225() As String
            Get
                Return ResourceManager.GetString("P9225", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9226() As String
            Get
                Return ResourceManager.GetString("P9226", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9227() As String
            Get
                Return ResourceManager.GetString("P9227", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9228() As String
            Get
                Return ResourceManager.GetString("P9228", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9229() As String
            Get
                Return ResourceManager.GetString("P9229", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P923() As String
            Get
                Return ResourceManager.GetString("P923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9230() As String
            Get
                Return ResourceManager.GetString("P9230", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9231() As String
            Get
                Return ResourceManager.GetString("P9231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9232() As String
            Get
                Return ResourceManager.GetString("P9232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9233() As String
            Get
                Return ResourceManager.GetString("P9233", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9234() As String
            Get
                Return ResourceManager.GetString("P9234", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9235() As String
            Get
                Return ResourceManager.GetString("P9235", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9236() As String
            Get
                Return ResourceManager.GetString("P9236", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9237() As String
            Get
                Return ResourceManager.GetString("P9237", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9238() As String
            Get
                Return ResourceManager.GetString("P9238", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9239() As String
            Get
                Return ResourceManager.GetString("P9239", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P924() As String
            Get
                Return ResourceManager.GetString("P924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9240() As String
            Get
                Return ResourceManager.GetString("P9240", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9241() As String
            Get
                Return ResourceManager.GetString("P9241", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9242() As String
            Get
                Return ResourceManager.GetString("P9242", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9243() As String
            Get
                Return ResourceManager.GetString("P9243", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9244() As String
            Get
                Return ResourceManager.GetString("P9244", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9245() As String
            Get
                Return ResourceManager.GetString("P9245", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9246() As String
            Get
                Return ResourceManager.GetString("P9246", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9247() As String
            Get
                Return ResourceManager.GetString("P9247", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9248() As String
            Get
                Return ResourceManager.GetString("P9248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9249() As String
            Get
                Return ResourceManager.GetString("P9249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P925() As String
            Get
                Return ResourceManager.GetString("P925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9250() As String
            Get
                Return ResourceManager.GetString("P9250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9251() As String
            Get
                Return ResourceManager.GetString("P9251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9252() As String
            Get
                Return ResourceManager.GetString("P9252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9253() As String
            Get
                Return ResourceManager.GetString("P9253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9254() As String
            Get
                Return ResourceManager.GetString("P9254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9255() As String
            Get
                Return ResourceManager.GetString("P9255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9256() As String
            Get
                Return ResourceManager.GetString("P9256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9257() As String
            Get
                Return ResourceManager.GetString("P9257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9258() As String
            Get
                Return ResourceManager.GetString("P9258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9259() As String
            Get
                Return ResourceManager.GetString("P9259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P926() As String
            Get
                Return ResourceManager.GetString("P926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9260() As String
            Get
                Return ResourceManager.GetString("P9260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9261() As String
            Get
                Return ResourceManager.GetString("P9261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9262() As String
            Get
                Return ResourceManager.GetString("P9262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9263() As String
            Get
                Return ResourceManager.GetString("P9263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9264() As String
            Get
                Return ResourceManager.GetString("P9264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9265() As String
            Get
                Return ResourceManager.GetString("P9265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9266() As String
            Get
                Return ResourceManager.GetString("P9266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9267() As String
            Get
                Return ResourceManager.GetString("P9267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9268() As String
            Get
                Return ResourceManager.GetString("P9268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9269() As String
            Get
                Return ResourceManager.GetString("P9269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P927() As String
            Get
                Return ResourceManager.GetString("P927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9270() As String
            Get
                Return ResourceManager.GetString("P9270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9271() As String
            Get
                Return ResourceManager.GetString("P9271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9272() As String
            Get
                Return ResourceManager.GetString("P9272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9273() As String
            Get
                Return ResourceManager.GetString("P9273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9274() As String
            Get
                Return ResourceManager.GetString("P9274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9275() As String
            Get
                Return ResourceManager.GetString("P9275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9276() As String
            Get
                Return ResourceManager.GetString("P9276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9277() As String
            Get
                Return ResourceManager.GetString("P9277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9278() As String
            Get
                Return ResourceManager.GetString("P9278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9279() As String
            Get
                Return ResourceManager.GetString("P9279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P928() As String
            Get
                Return ResourceManager.GetString("P928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9280() As String
            Get
                Return ResourceManager.GetString("P9280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9281() As String
            Get
                Return ResourceManager.GetString("P9281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9282() As String
            Get
                Return ResourceManager.GetString("P9282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9283() As String
            Get
                Return ResourceManager.GetString("P9283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9284() As String
            Get
                Return ResourceManager.GetString("P9284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9285() As String
            Get
                Return ResourceManager.GetString("P9285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9286() As String
            Get
                Return ResourceManager.GetString("P9286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9287() As String
            Get
                Return ResourceManager.GetString("P9287", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
