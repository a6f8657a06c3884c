Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P12565() As String
            Get
                Return ResourceManager.GetString("P12565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12566() As String
            Get
                Return ResourceManager.GetString("P12566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12567() As String
            Get
                Return ResourceManager.GetString("P12567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12568() As String
            Get
                Return ResourceManager.GetString("P12568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12569() As String
            Get
                Return ResourceManager.GetString("P12569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1257() As String
            Get
                Return ResourceManager.GetString("P1257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12570() As String
            Get
                Return ResourceManager.GetString("P12570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12571() As String
            Get
                Return ResourceManager.GetString("P12571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12572() As String
            Get
                Return ResourceManager.GetString("P12572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12573() As String
            Get
                Return ResourceManager.GetString("P12573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12574() As String
            Get
                Return ResourceManager.GetString("P12574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12575() As String
            Get
                Return ResourceManager.GetString("P12575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12576() As String
            Get
                Return ResourceManager.GetString("P12576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12577() As String
            Get
                Return ResourceManager.GetString("P12577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12578() As String
            Get
                Return ResourceManager.GetString("P12578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12579() As String
            Get
                Return ResourceManager.GetString("P12579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1258() As String
            Get
                Return ResourceManager.GetString("P1258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12580() As String
            Get
                Return ResourceManager.GetString("P12580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12581() As String
            Get
                Return ResourceManager.GetString("P12581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12582() As String
            Get
                Return ResourceManager.GetString("P12582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12583() As String
            Get
                Return ResourceManager.GetString("P12583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12584() As String
            Get
                Return ResourceManager.GetString("P12584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12585() As String
            Get
                Return ResourceManager.GetString("P12585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12586() As String
            Get
                Return ResourceManager.GetString("P12586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12587() As String
            Get
                Return ResourceManager.GetString("P12587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12588() As String
            Get
                Return ResourceManager.GetString("P12588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12589() As String
            Get
                Return ResourceManager.GetString("P12589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1259() As String
            Get
                Return ResourceManager.GetString("P1259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12590() As String
            Get
                Return ResourceManager.GetString("P12590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12591() As String
            Get
                Return ResourceManager.GetString("P12591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12592() As String
            Get
                Return ResourceManager.GetString("P12592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12593() As String
            Get
                Return ResourceManager.GetString("P12593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12594() As String
            Get
                Return ResourceManager.GetString("P12594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12595() As String
            Get
                Return ResourceManager.GetString("P12595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12596() As String
            Get
                Return ResourceManager.GetString("P12596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12597() As String
            Get
                Return ResourceManager.GetString("P12597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12598() As String
            Get
                Return ResourceManager.GetString("P12598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12599() As String
            Get
                Return ResourceManager.GetString("P12599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P126() As String
            Get
                Return ResourceManager.GetString("P126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1260() As String
            Get
                Return ResourceManager.GetString("P1260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12600() As String
            Get
                Return ResourceManager.GetString("P12600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12601() As String
            Get
                Return ResourceManager.GetString("P12601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12602() As String
            Get
                Return ResourceManager.GetString("P12602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12603() As String
            Get
                Return ResourceManager.GetString("P12603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12604() As String
            Get
                Return ResourceManager.GetString("P12604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12605() As String
            Get
                Return ResourceManager.GetString("P12605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12606() As String
            Get
                Return ResourceManager.GetString("P12606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12607() As String
            Get
                Return ResourceManager.GetString("P12607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12608() As String
            Get
                Return ResourceManager.GetString("P12608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12609() As String
            Get
                Return ResourceManager.GetString("P12609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1261() As String
            Get
                Return ResourceManager.GetString("P1261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12610() As String
            Get
                Return ResourceManager.GetString("P12610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12611() As String
            Get
                Return ResourceManager.GetString("P12611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12612() As String
            Get
                Return ResourceManager.GetString("P12612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12613() As String
            Get
                Return ResourceManager.GetString("P12613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12614() As String
            Get
                Return ResourceManager.GetString("P12614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12615() As String
            Get
                Return ResourceManager.GetString("P12615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12616() As String
            Get
                Return ResourceManager.GetString("P12616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12617() As String
            Get
                Return ResourceManager.GetString("P12617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12618() As String
            Get
                Return ResourceManager.GetString("P12618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12619() As String
            Get
                Return ResourceManager.GetString("P12619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1262() As String
            Get
                Return ResourceManager.GetString("P1262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12620() As String
            Get
                Return ResourceManager.GetString("P12620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12621() As String
            Get
                Return ResourceManager.GetString("P12621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12622() As String
            Get
                Return ResourceManager.GetString("P12622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12623() As String
            Get
                Return ResourceManager.GetString("P12623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12624() As String
            Get
                Return ResourceManager.GetString("P12624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12625() As String
            Get
                Return ResourceManager.GetString("P12625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12626() As String
            Get
                Return ResourceManager.GetString("P12626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12627() As String
            Get
                Return ResourceManager.GetString("P12627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12628() As String
            Get
                Return ResourceManager.GetString("P12628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12629() As String
            Get
                Return ResourceManager.GetString("P12629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1263() As String
            Get
                Return ResourceManager.GetString("P1263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12630() As String
            Get
                Return ResourceManager.GetString("P12630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12631() As String
            Get
                Return ResourceManager.GetString("P12631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12632() As String
            Get
                Return ResourceManager.GetString("P12632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12633() As String
            Get
                Return ResourceManager.GetString("P12633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12634() As String
            Get
                Return ResourceManager.GetString("P12634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12635() As String
            Get
                Return ResourceManager.GetString("P12635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12636() As String
            Get
                Return ResourceManager.GetString("P12636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12637() As String
            Get
                Return ResourceManager.GetString("P12637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12638() As String
            Get
                Return ResourceManager.GetString("P12638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12639() As String
            Get
                Return ResourceManager.GetString("P12639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1264() As String
            Get
                Return ResourceManager.GetString("P1264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12640() As String
            Get
                Return ResourceManager.GetString("P12640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12641() As String
            Get
                Return ResourceManager.GetString("P12641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12642() As String
            Get
                Return ResourceManager.GetString("P12642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12643() As String
            Get
                Return ResourceManager.GetString("P12643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12644() As String
            Get
                Return ResourceManager.GetString("P12644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12645() As String
            Get
                Return ResourceManager.GetString("P12645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12646() As String
            Get
                Return ResourceManager.GetString("P12646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12647() As String
            Get
                Return ResourceManager.GetString("P12647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12648() As String
            Get
                Return ResourceManager.GetString("P12648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12649() As String
            Get
                Return ResourceManager.GetString("P12649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1265() As String
            Get
                Return ResourceManager.GetString("P1265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12650() As String
            Get
                Return ResourceManager.GetString("P12650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12651() As String
            Get
                Return ResourceManager.GetString("P12651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12652() As String
            Get
                Return ResourceManager.GetString("P12652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12653() As String
            Get
                Return ResourceManager.GetString("P12653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12654() As String
            Get
                Return ResourceManager.GetString("P12654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12655() As String
            Get
                Return ResourceManager.GetString("P12655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12656() As String
            Get
                Return ResourceManager.GetString("P12656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12657() As String
            Get
                Return ResourceManager.GetString("P12657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12658() As String
            Get
                Return ResourceManager.GetString("P12658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12659() As String
            Get
                Return ResourceManager.GetString("P12659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1266() As String
            Get
                Return ResourceManager.GetString("P1266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12660() As String
            Get
                Return ResourceManager.GetString("P12660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12661() As String
            Get
                Return ResourceManager.GetString("P12661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12662() As String
            Get
                Return ResourceManager.GetString("P12662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12663() As String
            Get
                Return ResourceManager.GetString("P12663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12664() As String
            Get
                Return ResourceManager.GetString("P12664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12665() As String
            Get
                Return ResourceManager.GetString("P12665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12666() As String
            Get
                Return ResourceManager.GetString("P12666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12667() As String
            Get
                Return ResourceManager.GetString("P12667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12668() As String
            Get
                Return ResourceManager.GetString("P12668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12669() As String
            Get
                Return ResourceManager.GetString("P12669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1267() As String
            Get
                Return ResourceManager.GetString("P1267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12670() As String
            Get
                Return ResourceManager.GetString("P12670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12671() As String
            Get
                Return ResourceManager.GetString("P12671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12672() As String
            Get
                Return ResourceManager.GetString("P12672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12673() As String
            Get
                Return ResourceManager.GetString("P12673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12674() As String
            Get
                Return ResourceManager.GetString("P12674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12675() As String
            Get
                Return ResourceManager.GetString("P12675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12676() As String
            Get
                Return ResourceManager.GetString("P12676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12677() As String
            Get
                Return ResourceManager.GetString("P12677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12678() As String
            Get
                Return ResourceManager.GetString("P12678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12679() As String
            Get
                Return ResourceManager.GetString("P12679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1268() As String
            Get
                Return ResourceManager.GetString("P1268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12680() As String
            Get
                Return ResourceManager.GetString("P12680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12681() As String
            Get
                Return ResourceManager.GetString("P12681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12682() As String
            Get
                Return ResourceManager.GetString("P12682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12683() As String
            Get
                Return ResourceManager.GetString("P12683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12684() As String
            Get
                Return ResourceManager.GetString("P12684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12685() As String
            Get
                Return ResourceManager.GetString("P12685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12686() As String
            Get
                Return ResourceManager.GetString("P12686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12687() As String
            Get
                Return ResourceManager.GetString("P12687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12688() As String
            Get
                Return ResourceManager.GetString("P12688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12689() As String
            Get
                Return ResourceManager.GetString("P12689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1269() As String
            Get
                Return ResourceManager.GetString("P1269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12690() As String
            Get
                Return ResourceManager.GetString("P12690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12691() As String
            Get
                Return ResourceManager.GetString("P12691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12692() As String
            Get
                Return ResourceManager.GetString("P12692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12693() As String
            Get
                Return ResourceManager.GetString("P12693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12694() As String
            Get
                Return ResourceManager.GetString("P12694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12695() As String
            Get
                Return ResourceManager.GetString("P12695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12696() As String
            Get
                Return ResourceManager.GetString("P12696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12697() As String
            Get
                Return ResourceManager.GetString("P12697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12698() As String
            Get
                Return ResourceManager.GetString("P12698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12699() As String
            Get
                Return ResourceManager.GetString("P12699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P127() As String
            Get
                Return ResourceManager.GetString("P127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1270() As String
            Get
                Return ResourceManager.GetString("P1270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12700() As String
            Get
                Return ResourceManager.GetString("P12700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12701() As String
            Get
                Return ResourceManager.GetString("P12701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12702() As String
            Get
                Return ResourceManager.GetString("P12702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12703() As String
            Get
                Return ResourceManager.GetString("P12703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12704() As String
            Get
                Return ResourceManager.GetString("P12704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12705() As String
            Get
                Return ResourceManager.GetString("P12705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12706() As String
            Get
                Return ResourceManager.GetString("P12706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12707() As String
            Get
                Return ResourceManager.GetString("P12707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12708() As String
            Get
                Return ResourceManager.GetString("P12708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12709() As String
            Get
                Return ResourceManager.GetString("P12709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1271() As String
            Get
                Return ResourceManager.GetString("P1271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12710() As String
            Get
                Return ResourceManager.GetString("P12710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12711() As String
            Get
                Return ResourceManager.GetString("P12711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12712() As String
            Get
                Return ResourceManager.GetString("P12712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12713() As String
            Get
                Return ResourceManager.GetString("P12713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12714() As String
            Get
                Return ResourceManager.GetString("P12714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12715() As String
            Get
                Return ResourceManager.GetString("P12715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12716() As String
            Get
                Return ResourceManager.GetString("P12716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12717() As String
            Get
                Return ResourceManager.GetString("P12717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12718() As String
            Get
                Return ResourceManager.GetString("P12718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12719() As String
            Get
                Return ResourceManager.GetString("P12719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1272() As String
            Get
                Return ResourceManager.GetString("P1272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12720() As String
            Get
                Return ResourceManager.GetString("P12720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12721() As String
            Get
                Return ResourceManager.GetString("P12721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12722() As String
            Get
                Return ResourceManager.GetString("P12722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12723() As String
            Get
                Return ResourceManager.GetString("P12723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12724() As String
            Get
                Return ResourceManager.GetString("P12724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12725() As String
            Get
                Return ResourceManager.GetString("P12725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12726() As String
            Get
                Return ResourceManager.GetString("P12726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12727() As String
            Get
                Return ResourceManager.GetString("P12727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12728() As String
            Get
                Return ResourceManager.GetString("P12728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12729() As String
            Get
                Return ResourceManager.GetString("P12729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1273() As String
            Get
                Return ResourceManager.GetString("P1273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12730() As String
            Get
                Return ResourceManager.GetString("P12730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12731() As String
            Get
                Return ResourceManager.GetString("P12731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12732() As String
            Get
                Return ResourceManager.GetString("P12732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12733() As String
            Get
                Return ResourceManager.GetString("P12733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12734() As String
            Get
                Return ResourceManager.GetString("P12734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12735() As String
            Get
                Return ResourceManager.GetString("P12735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12736() As String
            Get
                Return ResourceManager.GetString("P12736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12737() As String
            Get
                Return ResourceManager.GetString("P12737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12738() As String
            Get
                Return ResourceManager.GetString("P12738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12739() As String
            Get
                Return ResourceManager.GetString("P12739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1274() As String
            Get
                Return ResourceManager.GetString("P1274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12740() As String
            Get
                Return ResourceManager.GetString("P12740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12741() As String
            Get
                Return ResourceManager.GetString("P12741", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12742() As String
            Get
                Return ResourceManager.GetString("P12742", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12743() As String
            Get
                Return ResourceManager.GetString("P12743", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12744() As String
            Get
                Return ResourceManager.GetString("P12744", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12745() As String
            Get
                Return ResourceManager.GetString("P12745", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12746() As String
            Get
                Return ResourceManager.GetString("P12746", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12747() As String
            Get
                Return ResourceManager.GetString("P12747", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12748() As String
            Get
                Return ResourceManager.GetString("P12748", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12749() As String
            Get
                Return ResourceManager.GetString("P12749", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1275() As String
            Get
                Return ResourceManager.GetString("P1275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12750() As String
            Get
                Return ResourceManager.GetString("P12750", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12751() As String
            Get
                Return ResourceManager.GetString("P12751", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12752() As String
            Get
                Return ResourceManager.GetString("P12752", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12753() As String
            Get
                Return ResourceManager.GetString("P12753", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12754() As String
            Get
                Return ResourceManager.GetString("P12754", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12755() As String
            Get
                Return ResourceManager.GetString("P12755", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12756() As String
            Get
                Return ResourceManager.GetString("P12756", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12757() As String
            Get
                Return ResourceManager.GetString("P12757", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12758() As String
            Get
                Return ResourceManager.GetString("P12758", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12759() As String
            Get
                Return ResourceManager.GetString("P12759", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1276() As String
            Get
                Return ResourceManager.GetString("P1276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12760() As String
            Get
                Return ResourceManager.GetString("P12760", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12761() As String
            Get
                Return ResourceManager.GetString("P12761", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12762() As String
            Get
                Return ResourceManager.GetString("P12762", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12763() As String
            Get
                Return ResourceManager.GetString("P12763", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12764() As String
            Get
                Return ResourceManager.GetString("P12764", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12765() As String
            Get
                Return ResourceManager.GetString("P12765", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12766() As String
            Get
                Return ResourceManager.GetString("P12766", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12767() As String
            Get
                Return ResourceManager.GetString("P12767", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12768() As String
            Get
                Return ResourceManager.GetString("P12768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12769() As String
            Get
                Return ResourceManager.GetString("P12769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1277() As String
            Get
                Return ResourceManager.GetString("P1277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12770() As String
            Get
                Return ResourceManager.GetString("P12770", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12771() As String
            Get
                Return ResourceManager.GetString("P12771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12772() As String
            Get
                Return ResourceManager.GetString("P12772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12773() As String
            Get
                Return ResourceManager.GetString("P12773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12774() As String
            Get
                Return ResourceManager.GetString("P12774", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12775() As String
            Get
                Return ResourceManager.GetString("P12775", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12776() As String
            Get
                Return ResourceManager.GetString("P12776", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12777() As String
            Get
                Return ResourceManager.GetString("P12777", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12778() As String
            Get
                Return ResourceManager.GetString("P12778", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12779() As String
            Get
                Return ResourceManager.GetString("P12779", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1278() As String
            Get
                Return ResourceManager.GetString("P1278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12780() As String
            Get
                Return ResourceManager.GetString("P12780", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12781() As String
            Get
                Return ResourceManager.GetString("P12781", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12782() As String
            Get
                Return ResourceManager.GetString("P12782", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12783() As String
            Get
                Return ResourceManager.GetString("P12783", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12784() As String
            Get
                Return ResourceManager.GetString("P12784", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12785() As String
            Get
                Return ResourceManager.GetString("P12785", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12786() As String
            Get
                Return ResourceManager.GetString("P12786", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12787() As String
            Get
                Return ResourceManager.GetString("P12787", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12788() As String
            Get
                Return ResourceManager.GetString("P12788", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12789() As String
            Get
                Return ResourceManager.GetString("P12789", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1279() As String
            Get
                Return ResourceManager.GetString("P1279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12790() As String
            Get
                Return ResourceManager.GetString("P12790", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12791() As String
            Get
                Return ResourceManager.GetString("P12791", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12792() As String
            Get
                Return ResourceManager.GetString("P12792", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12793() As String
            Get
                Return ResourceManager.GetString("P12793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12794() As String
            Get
                Return ResourceManager.GetString("P12794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12795() As String
            Get
                Return ResourceManager.GetString("P12795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12796() As String
            Get
                Return ResourceManager.GetString("P12796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12797() As String
            Get
                Return ResourceManager.GetString("P12797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12798() As String
            Get
                Return ResourceManager.GetString("P12798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12799() As String
            Get
                Return ResourceManager.GetString("P12799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P128() As String
            Get
                Return ResourceManager.GetString("P128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1280() As String
            Get
                Return ResourceManager.GetString("P1280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12800() As String
            Get
                Return ResourceManager.GetString("P12800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12801() As String
            Get
                Return ResourceManager.GetString("P12801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12802() As String
            Get
                Return ResourceManager.GetString("P12802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12803() As String
            Get
                Return ResourceManager.GetString("P12803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12804() As String
            Get
                Return ResourceManager.GetString("P12804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12805() As String
            Get
                Return ResourceManager.GetString("P12805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12806() As String
            Get
                Return ResourceManager.GetString("P12806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12807() As String
            Get
                Return ResourceManager.GetString("P12807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12808() As String
            Get
                Return ResourceManager.GetString("P12808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12809() As String
            Get
                Return ResourceManager.GetString("P12809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1281() As String
            Get
                Return ResourceManager.GetString("P1281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12810() As String
            Get
                Return ResourceManager.GetString("P12810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12811() As String
            Get
                Return ResourceManager.GetString("P12811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12812() As String
            Get
                Return ResourceManager.GetString("P12812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12813() As String
            Get
                Return ResourceManager.GetString("P12813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12814() As String
            Get
                Return ResourceManager.GetString("P12814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12815() As String
            Get
                Return ResourceManager.GetString("P12815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12816() As String
            Get
                Return ResourceManager.GetString("P12816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12817() As String
            Get
                Return ResourceManager.GetString("P12817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12818() As String
            Get
                Return ResourceManager.GetString("P12818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12819() As String
            Get
                Return ResourceManager.GetString("P12819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1282() As String
            Get
                Return ResourceManager.GetString("P1282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12820() As String
            Get
                Return ResourceManager.GetString("P12820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12821() As String
            Get
                Return ResourceManager.GetString("P12821", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
