Option Strict On
Option Explicit On


Namespace My.Resources

    Partial Friend Class ResourceEN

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

        Friend Shared ReadOnly Property P7934() As String
            Get
                Return ResourceManager.GetString("P7934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7935() As String
            Get
                Return ResourceManager.GetString("P7935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7936() As String
            Get
                Return ResourceManager.GetString("P7936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7937() As String
            Get
                Return ResourceManager.GetString("P7937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7938() As String
            Get
                Return ResourceManager.GetString("P7938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7939() As String
            Get
                Return ResourceManager.GetString("P7939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P794() As String
            Get
                Return ResourceManager.GetString("P794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7940() As String
            Get
                Return ResourceManager.GetString("P7940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7941() As String
            Get
                Return ResourceManager.GetString("P7941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7942() As String
            Get
                Return ResourceManager.GetString("P7942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7943() As String
            Get
                Return ResourceManager.GetString("P7943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7944() As String
            Get
                Return ResourceManager.GetString("P7944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7945() As String
            Get
                Return ResourceManager.GetString("P7945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7946() As String
            Get
                Return ResourceManager.GetString("P7946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7947() As String
            Get
                Return ResourceManager.GetString("P7947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7948() As String
            Get
                Return ResourceManager.GetString("P7948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7949() As String
            Get
                Return ResourceManager.GetString("P7949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P795() As String
            Get
                Return ResourceManager.GetString("P795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7950() As String
            Get
                Return ResourceManager.GetString("P7950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7951() As String
            Get
                Return ResourceManager.GetString("P7951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7952() As String
            Get
                Return ResourceManager.GetString("P7952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7953() As String
            Get
                Return ResourceManager.GetString("P7953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7954() As String
            Get
                Return ResourceManager.GetString("P7954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7955() As String
            Get
                Return ResourceManager.GetString("P7955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7956() As String
            Get
                Return ResourceManager.GetString("P7956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7957() As String
            Get
                Return ResourceManager.GetString("P7957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7958() As String
            Get
                Return ResourceManager.GetString("P7958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7959() As String
            Get
                Return ResourceManager.GetString("P7959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P796() As String
            Get
                Return ResourceManager.GetString("P796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7960() As String
            Get
                Return ResourceManager.GetString("P7960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7961() As String
            Get
                Return ResourceManager.GetString("P7961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7962() As String
            Get
                Return ResourceManager.GetString("P7962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7963() As String
            Get
                Return ResourceManager.GetString("P7963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7964() As String
            Get
                Return ResourceManager.GetString("P7964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7965() As String
            Get
                Return ResourceManager.GetString("P7965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7966() As String
            Get
                Return ResourceManager.GetString("P7966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7967() As String
            Get
                Return ResourceManager.GetString("P7967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7968() As String
            Get
                Return ResourceManager.GetString("P7968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7969() As String
            Get
                Return ResourceManager.GetString("P7969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P797() As String
            Get
                Return ResourceManager.GetString("P797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7970() As String
            Get
                Return ResourceManager.GetString("P7970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7971() As String
            Get
                Return ResourceManager.GetString("P7971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7972() As String
            Get
                Return ResourceManager.GetString("P7972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7973() As String
            Get
                Return ResourceManager.GetString("P7973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7974() As String
            Get
                Return ResourceManager.GetString("P7974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7975() As String
            Get
                Return ResourceManager.GetString("P7975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7976() As String
            Get
                Return ResourceManager.GetString("P7976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7977() As String
            Get
                Return ResourceManager.GetString("P7977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7978() As String
            Get
                Return ResourceManager.GetString("P7978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7979() As String
            Get
                Return ResourceManager.GetString("P7979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P798() As String
            Get
                Return ResourceManager.GetString("P798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7980() As String
            Get
                Return ResourceManager.GetString("P7980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7981() As String
            Get
                Return ResourceManager.GetString("P7981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7982() As String
            Get
                Return ResourceManager.GetString("P7982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7983() As String
            Get
                Return ResourceManager.GetString("P7983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7984() As String
            Get
                Return ResourceManager.GetString("P7984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7985() As String
            Get
                Return ResourceManager.GetString("P7985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7986() As String
            Get
                Return ResourceManager.GetString("P7986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7987() As String
            Get
                Return ResourceManager.GetString("P7987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7988() As String
            Get
                Return ResourceManager.GetString("P7988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7989() As String
            Get
                Return ResourceManager.GetString("P7989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P799() As String
            Get
                Return ResourceManager.GetString("P799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7990() As String
            Get
                Return ResourceManager.GetString("P7990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7991() As String
            Get
                Return ResourceManager.GetString("P7991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7992() As String
            Get
                Return ResourceManager.GetString("P7992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7993() As String
            Get
                Return ResourceManager.GetString("P7993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7994() As String
            Get
                Return ResourceManager.GetString("P7994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7995() As String
            Get
                Return ResourceManager.GetString("P7995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7996() As String
            Get
                Return ResourceManager.GetString("P7996", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
