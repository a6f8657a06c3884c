Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P7676() As String
            Get
                Return ResourceManager.GetString("P7676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7677() As String
            Get
                Return ResourceManager.GetString("P7677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7678() As String
            Get
                Return ResourceManager.GetString("P7678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7679() As String
            Get
                Return ResourceManager.GetString("P7679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P768() As String
            Get
                Return ResourceManager.GetString("P768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7680() As String
            Get
                Return ResourceManager.GetString("P7680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7681() As String
            Get
                Return ResourceManager.GetString("P7681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7682() As String
            Get
                Return ResourceManager.GetString("P7682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7683() As String
            Get
                Return ResourceManager.GetString("P7683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7684() As String
            Get
                Return ResourceManager.GetString("P7684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7685() As String
            Get
                Return ResourceManager.GetString("P7685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7686() As String
            Get
                Return ResourceManager.GetString("P7686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7687() As String
            Get
                Return ResourceManager.GetString("P7687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7688() As String
            Get
                Return ResourceManager.GetString("P7688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7689() As String
            Get
                Return ResourceManager.GetString("P7689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P769() As String
            Get
                Return ResourceManager.GetString("P769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7690() As String
            Get
                Return ResourceManager.GetString("P7690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7691() As String
            Get
                Return ResourceManager.GetString("P7691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7692() As String
            Get
                Return ResourceManager.GetString("P7692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7693() As String
            Get
                Return ResourceManager.GetString("P7693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7694() As String
            Get
                Return ResourceManager.GetString("P7694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7695() As String
            Get
                Return ResourceManager.GetString("P7695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7696() As String
            Get
                Return ResourceManager.GetString("P7696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7697() As String
            Get
                Return ResourceManager.GetString("P7697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7698() As String
            Get
                Return ResourceManager.GetString("P7698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7699() As String
            Get
                Return ResourceManager.GetString("P7699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P77() As String
            Get
                Return ResourceManager.GetString("P77", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P770() As String
            Get
                Return ResourceManager.GetString("P770", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7700() As String
            Get
                Return ResourceManager.GetString("P7700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7701() As String
            Get
                Return ResourceManager.GetString("P7701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7702() As String
            Get
                Return ResourceManager.GetString("P7702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7703() As String
            Get
                Return ResourceManager.GetString("P7703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7704() As String
            Get
                Return ResourceManager.GetString("P7704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7705() As String
            Get
                Return ResourceManager.GetString("P7705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7706() As String
            Get
                Return ResourceManager.GetString("P7706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7707() As String
            Get
                Return ResourceManager.GetString("P7707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7708() As String
            Get
                Return ResourceManager.GetString("P7708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7709() As String
            Get
                Return ResourceManager.GetString("P7709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P771() As String
            Get
                Return ResourceManager.GetString("P771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7710() As String
            Get
                Return ResourceManager.GetString("P7710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7711() As String
            Get
                Return ResourceManager.GetString("P7711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7712() As String
            Get
                Return ResourceManager.GetString("P7712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7713() As String
            Get
                Return ResourceManager.GetString("P7713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7714() As String
            Get
                Return ResourceManager.GetString("P7714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7715() As String
            Get
                Return ResourceManager.GetString("P7715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7716() As String
            Get
                Return ResourceManager.GetString("P7716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7717() As String
            Get
                Return ResourceManager.GetString("P7717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7718() As String
            Get
                Return ResourceManager.GetString("P7718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7719() As String
            Get
                Return ResourceManager.GetString("P7719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P772() As String
            Get
                Return ResourceManager.GetString("P772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7720() As String
            Get
                Return ResourceManager.GetString("P7720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7721() As String
            Get
                Return ResourceManager.GetString("P7721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7722() As String
            Get
                Return ResourceManager.GetString("P7722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7723() As String
            Get
                Return ResourceManager.GetString("P7723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7724() As String
            Get
                Return ResourceManager.GetString("P7724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7725() As String
            Get
                Return ResourceManager.GetString("P7725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7726() As String
            Get
                Return ResourceManager.GetString("P7726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7727() As String
            Get
                Return ResourceManager.GetString("P7727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7728() As String
            Get
                Return ResourceManager.GetString("P7728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7729() As String
            Get
                Return ResourceManager.GetString("P7729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P773() As String
            Get
                Return ResourceManager.GetString("P773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7730() As String
            Get
                Return ResourceManager.GetString("P7730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7731() As String
            Get
                Return ResourceManager.GetString("P7731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7732() As String
            Get
                Return ResourceManager.GetString("P7732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7733() As String
            Get
                Return ResourceManager.GetString("P7733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7734() As String
            Get
                Return ResourceManager.GetString("P7734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7735() As String
            Get
                Return ResourceManager.GetString("P7735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7736() As String
            Get
                Return ResourceManager.GetString("P7736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7737() As String
            Get
                Return ResourceManager.GetString("P7737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7738() As String
            Get
                Return ResourceManager.GetString("P7738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7739() As String
            Get
                Return ResourceManager.GetString("P7739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P774() As String
            Get
                Return ResourceManager.GetString("P774", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7740() As String
            Get
                Return ResourceManager.GetString("P7740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7741() As String
            Get
                Return ResourceManager.GetString("P7741", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7742() As String
            Get
                Return ResourceManager.GetString("P7742", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7743() As String
            Get
                Return ResourceManager.GetString("P7743", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7744() As String
            Get
                Return ResourceManager.GetString("P7744", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7745() As String
            Get
                Return ResourceManager.GetString("P7745", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7746() As String
            Get
                Return ResourceManager.GetString("P7746", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7747() As String
            Get
                Return ResourceManager.GetString("P7747", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7748() As String
            Get
                Return ResourceManager.GetString("P7748", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7749() As String
            Get
                Return ResourceManager.GetString("P7749", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P775() As String
            Get
                Return ResourceManager.GetString("P775", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7750() As String
            Get
                Return ResourceManager.GetString("P7750", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7751() As String
            Get
                Return ResourceManager.GetString("P7751", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7752() As String
            Get
                Return ResourceManager.GetString("P7752", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7753() As String
            Get
                Return ResourceManager.GetString("P7753", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7754() As String
            Get
                Return ResourceManager.GetString("P7754", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7755() As String
            Get
                Return ResourceManager.GetString("P7755", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7756() As String
            Get
                Return ResourceManager.GetString("P7756", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7757() As String
            Get
                Return ResourceManager.GetString("P7757", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7758() As String
            Get
                Return ResourceManager.GetString("P7758", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7759() As String
            Get
                Return ResourceManager.GetString("P7759", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P776() As String
            Get
                Return ResourceManager.GetString("P776", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7760() As String
            Get
                Return ResourceManager.GetString("P7760", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7761() As String
            Get
                Return ResourceManager.GetString("P7761", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7762() As String
            Get
                Return ResourceManager.GetString("P7762", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7763() As String
            Get
                Return ResourceManager.GetString("P7763", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7764() As String
            Get
                Return ResourceManager.GetString("P7764", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7765() As String
            Get
                Return ResourceManager.GetString("P7765", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7766() As String
            Get
                Return ResourceManager.GetString("P7766", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7767() As String
            Get
                Return ResourceManager.GetString("P7767", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7768() As String
            Get
                Return ResourceManager.GetString("P7768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7769() As String
            Get
                Return ResourceManager.GetString("P7769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P777() As String
            Get
                Return ResourceManager.GetString("P777", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7770() As String
            Get
                Return ResourceManager.GetString("P7770", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7771() As String
            Get
                Return ResourceManager.GetString("P7771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7772() As String
            Get
                Return ResourceManager.GetString("P7772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7773() As String
            Get
                Return ResourceManager.GetString("P7773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7774() As String
            Get
                Return ResourceManager.GetString("P7774", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7775() As String
            Get
                Return ResourceManager.GetString("P7775", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7776() As String
            Get
                Return ResourceManager.GetString("P7776", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7777() As String
            Get
                Return ResourceManager.GetString("P7777", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7778() As String
            Get
                Return ResourceManager.GetString("P7778", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7779() As String
            Get
                Return ResourceManager.GetString("P7779", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P778() As String
            Get
                Return ResourceManager.GetString("P778", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7780() As String
            Get
                Return ResourceManager.GetString("P7780", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7781() As String
            Get
                Return ResourceManager.GetString("P7781", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7782() As String
            Get
                Return ResourceManager.GetString("P7782", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7783() As String
            Get
                Return ResourceManager.GetString("P7783", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7784() As String
            Get
                Return ResourceManager.GetString("P7784", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7785() As String
            Get
                Return ResourceManager.GetString("P7785", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7786() As String
            Get
                Return ResourceManager.GetString("P7786", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7787() As String
            Get
                Return ResourceManager.GetString("P7787", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7788() As String
            Get
                Return ResourceManager.GetString("P7788", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7789() As String
            Get
                Return ResourceManager.GetString("P7789", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P779() As String
            Get
                Return ResourceManager.GetString("P779", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7790() As String
            Get
                Return ResourceManager.GetString("P7790", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7791() As String
            Get
                Return ResourceManager.GetString("P7791", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7792() As String
            Get
                Return ResourceManager.GetString("P7792", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7793() As String
            Get
                Return ResourceManager.GetString("P7793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7794() As String
            Get
                Return ResourceManager.GetString("P7794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7795() As String
            Get
                Return ResourceManager.GetString("P7795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7796() As String
            Get
                Return ResourceManager.GetString("P7796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7797() As String
            Get
                Return ResourceManager.GetString("P7797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7798() As String
            Get
                Return ResourceManager.GetString("P7798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7799() As String
            Get
                Return ResourceManager.GetString("P7799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P78() As String
            Get
                Return ResourceManager.GetString("P78", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P780() As String
            Get
                Return ResourceManager.GetString("P780", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7800() As String
            Get
                Return ResourceManager.GetString("P7800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7801() As String
            Get
                Return ResourceManager.GetString("P7801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7802() As String
            Get
                Return ResourceManager.GetString("P7802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7803() As String
            Get
                Return ResourceManager.GetString("P7803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7804() As String
            Get
                Return ResourceManager.GetString("P7804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7805() As String
            Get
                Return ResourceManager.GetString("P7805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7806() As String
            Get
                Return ResourceManager.GetString("P7806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7807() As String
            Get
                Return ResourceManager.GetString("P7807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7808() As String
            Get
                Return ResourceManager.GetString("P7808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7809() As String
            Get
                Return ResourceManager.GetString("P7809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P781() As String
            Get
                Return ResourceManager.GetString("P781", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7810() As String
            Get
                Return ResourceManager.GetString("P7810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7811() As String
            Get
                Return ResourceManager.GetString("P7811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7812() As String
            Get
                Return ResourceManager.GetString("P7812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7813() As String
            Get
                Return ResourceManager.GetString("P7813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7814() As String
            Get
                Return ResourceManager.GetString("P7814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7815() As String
            Get
                Return ResourceManager.GetString("P7815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7816() As String
            Get
                Return ResourceManager.GetString("P7816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7817() As String
            Get
                Return ResourceManager.GetString("P7817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7818() As String
            Get
                Return ResourceManager.GetString("P7818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7819() As String
            Get
                Return ResourceManager.GetString("P7819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P782() As String
            Get
                Return ResourceManager.GetString("P782", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7820() As String
            Get
                Return ResourceManager.GetString("P7820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7821() As String
            Get
                Return ResourceManager.GetString("P7821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7822() As String
            Get
                Return ResourceManager.GetString("P7822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7823() As String
            Get
                Return ResourceManager.GetString("P7823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7824() As String
            Get
                Return ResourceManager.GetString("P7824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7825() As String
            Get
                Return ResourceManager.GetString("P7825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7826() As String
            Get
                Return ResourceManager.GetString("P7826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7827() As String
            Get
                Return ResourceManager.GetString("P7827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7828() As String
            Get
                Return ResourceManager.GetString("P7828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7829() As String
            Get
                Return ResourceManager.GetString("P7829", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P783() As String
            Get
                Return ResourceManager.GetString("P783", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7830() As String
            Get
                Return ResourceManager.GetString("P7830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7831() As String
            Get
                Return ResourceManager.GetString("P7831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7832() As String
            Get
                Return ResourceManager.GetString("P7832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7833() As String
            Get
                Return ResourceManager.GetString("P7833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7834() As String
            Get
                Return ResourceManager.GetString("P7834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7835() As String
            Get
                Return ResourceManager.GetString("P7835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7836() As String
            Get
                Return ResourceManager.GetString("P7836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7837() As String
            Get
                Return ResourceManager.GetString("P7837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7838() As String
            Get
                Return ResourceManager.GetString("P7838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7839() As String
            Get
                Return ResourceManager.GetString("P7839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P784() As String
            Get
                Return ResourceManager.GetString("P784", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7840() As String
            Get
                Return ResourceManager.GetString("P7840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7841() As String
            Get
                Return ResourceManager.GetString("P7841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7842() As String
            Get
                Return ResourceManager.GetString("P7842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7843() As String
            Get
                Return ResourceManager.GetString("P7843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7844() As String
            Get
                Return ResourceManager.GetString("P7844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7845() As String
            Get
                Return ResourceManager.GetString("P7845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7846() As String
            Get
                Return ResourceManager.GetString("P7846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7847() As String
            Get
                Return ResourceManager.GetString("P7847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7848() As String
            Get
                Return ResourceManager.GetString("P7848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7849() As String
            Get
                Return ResourceManager.GetString("P7849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P785() As String
            Get
                Return ResourceManager.GetString("P785", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7850() As String
            Get
                Return ResourceManager.GetString("P7850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7851() As String
            Get
                Return ResourceManager.GetString("P7851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7852() As String
            Get
                Return ResourceManager.GetString("P7852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7853() As String
            Get
                Return ResourceManager.GetString("P7853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7854() As String
            Get
                Return ResourceManager.GetString("P7854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7855() As String
            Get
                Return ResourceManager.GetString("P7855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7856() As String
            Get
                Return ResourceManager.GetString("P7856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7857() As String
            Get
                Return ResourceManager.GetString("P7857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7858() As String
            Get
                Return ResourceManager.GetString("P7858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7859() As String
            Get
                Return ResourceManager.GetString("P7859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P786() As String
            Get
                Return ResourceManager.GetString("P786", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7860() As String
            Get
                Return ResourceManager.GetString("P7860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7861() As String
            Get
                Return ResourceManager.GetString("P7861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7862() As String
            Get
                Return ResourceManager.GetString("P7862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7863() As String
            Get
                Return ResourceManager.GetString("P7863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7864() As String
            Get
                Return ResourceManager.GetString("P7864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7865() As String
            Get
                Return ResourceManager.GetString("P7865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7866() As String
            Get
                Return ResourceManager.GetString("P7866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7867() As String
            Get
                Return ResourceManager.GetString("P7867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7868() As String
            Get
                Return ResourceManager.GetString("P7868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7869() As String
            Get
                Return ResourceManager.GetString("P7869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P787() As String
            Get
                Return ResourceManager.GetString("P787", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7870() As String
            Get
                Return ResourceManager.GetString("P7870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7871() As String
            Get
                Return ResourceManager.GetString("P7871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7872() As String
            Get
                Return ResourceManager.GetString("P7872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7873() As String
            Get
                Return ResourceManager.GetString("P7873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7874() As String
            Get
                Return ResourceManager.GetString("P7874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7875() As String
            Get
                Return ResourceManager.GetString("P7875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7876() As String
            Get
                Return ResourceManager.GetString("P7876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7877() As String
            Get
                Return ResourceManager.GetString("P7877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7878() As String
            Get
                Return ResourceManager.GetString("P7878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7879() As String
            Get
                Return ResourceManager.GetString("P7879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P788() As String
            Get
                Return ResourceManager.GetString("P788", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7880() As String
            Get
                Return ResourceManager.GetString("P7880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7881() As String
            Get
                Return ResourceManager.GetString("P7881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7882() As String
            Get
                Return ResourceManager.GetString("P7882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7883() As String
            Get
                Return ResourceManager.GetString("P7883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7884() As String
            Get
                Return ResourceManager.GetString("P7884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7885() As String
            Get
                Return ResourceManager.GetString("P7885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7886() As String
            Get
                Return ResourceManager.GetString("P7886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7887() As String
            Get
                Return ResourceManager.GetString("P7887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7888() As String
            Get
                Return ResourceManager.GetString("P7888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7889() As String
            Get
                Return ResourceManager.GetString("P7889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P789() As String
            Get
                Return ResourceManager.GetString("P789", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7890() As String
            Get
                Return ResourceManager.GetString("P7890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7891() As String
            Get
                Return ResourceManager.GetString("P7891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7892() As String
            Get
                Return ResourceManager.GetString("P7892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7893() As String
            Get
                Return ResourceManager.GetString("P7893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7894() As String
            Get
                Return ResourceManager.GetString("P7894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7895() As String
            Get
                Return ResourceManager.GetString("P7895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7896() As String
            Get
                Return ResourceManager.GetString("P7896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7897() As String
            Get
                Return ResourceManager.GetString("P7897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7898() As String
            Get
                Return ResourceManager.GetString("P7898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7899() As String
            Get
                Return ResourceManager.GetString("P7899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P79() As String
            Get
                Return ResourceManager.GetString("P79", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P790() As String
            Get
                Return ResourceManager.GetString("P790", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7900() As String
            Get
                Return ResourceManager.GetString("P7900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7901() As String
            Get
                Return ResourceManager.GetString("P7901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7902() As String
            Get
                Return ResourceManager.GetString("P7902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7903() As String
            Get
                Return ResourceManager.GetString("P7903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7904() As String
            Get
                Return ResourceManager.GetString("P7904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7905() As String
            Get
                Return ResourceManager.GetString("P7905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7906() As String
            Get
                Return ResourceManager.GetString("P7906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7907() As String
            Get
                Return ResourceManager.GetString("P7907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7908() As String
            Get
                Return ResourceManager.GetString("P7908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7909() As String
            Get
                Return ResourceManager.GetString("P7909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P791() As String
            Get
                Return ResourceManager.GetString("P791", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7910() As String
            Get
                Return ResourceManager.GetString("P7910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7911() As String
            Get
                Return ResourceManager.GetString("P7911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7912() As String
            Get
                Return ResourceManager.GetString("P7912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7913() As String
            Get
                Return ResourceManager.GetString("P7913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7914() As String
            Get
                Return ResourceManager.GetString("P7914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7915() As String
            Get
                Return ResourceManager.GetString("P7915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7916() As String
            Get
                Return ResourceManager.GetString("P7916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7917() As String
            Get
                Return ResourceManager.GetString("P7917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7918() As String
            Get
                Return ResourceManager.GetString("P7918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7919() As String
            Get
                Return ResourceManager.GetString("P7919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P792() As String
            Get
                Return ResourceManager.GetString("P792", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7920() As String
            Get
                Return ResourceManager.GetString("P7920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7921() As String
            Get
                Return ResourceManager.GetString("P7921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7922() As String
            Get
                Return ResourceManager.GetString("P7922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7923() As String
            Get
                Return ResourceManager.GetString("P7923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7924() As String
            Get
                Return ResourceManager.GetString("P7924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7925() As String
            Get
                Return ResourceManager.GetString("P7925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7926() As String
            Get
                Return ResourceManager.GetString("P7926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7927() As String
            Get
                Return ResourceManager.GetString("P7927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7928() As String
            Get
                Return ResourceManager.GetString("P7928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7929() As String
            Get
                Return ResourceManager.GetString("P7929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P793() As String
            Get
                Return ResourceManager.GetString("P793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7930() As String
            Get
                Return ResourceManager.GetString("P7930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7931() As String
            Get
                Return ResourceManager.GetString("P7931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7932() As String
            Get
                Return ResourceManager.GetString("P7932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7933() As String
            Get
                Return ResourceManager.GetString("P7933", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
