Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P8512() As String
            Get
                Return ResourceManager.GetString("P8512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8513() As String
            Get
                Return ResourceManager.GetString("P8513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8514() As String
            Get
                Return ResourceManager.GetString("P8514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8515() As String
            Get
                Return ResourceManager.GetString("P8515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8516() As String
            Get
                Return ResourceManager.GetString("P8516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8517() As String
            Get
                Return ResourceManager.GetString("P8517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8518() As String
            Get
                Return ResourceManager.GetString("P8518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8519() As String
            Get
                Return ResourceManager.GetString("P8519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P852() As String
            Get
                Return ResourceManager.GetString("P852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8520() As String
            Get
                Return ResourceManager.GetString("P8520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8521() As String
            Get
                Return ResourceManager.GetString("P8521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8522() As String
            Get
                Return ResourceManager.GetString("P8522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8523() As String
            Get
                Return ResourceManager.GetString("P8523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8524() As String
            Get
                Return ResourceManager.GetString("P8524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8525() As String
            Get
                Return ResourceManager.GetString("P8525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8526() As String
            Get
                Return ResourceManager.GetString("P8526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8527() As String
            Get
                Return ResourceManager.GetString("P8527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8528() As String
            Get
                Return ResourceManager.GetString("P8528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8529() As String
            Get
                Return ResourceManager.GetString("P8529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P853() As String
            Get
                Return ResourceManager.GetString("P853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8530() As String
            Get
                Return ResourceManager.GetString("P8530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8531() As String
            Get
                Return ResourceManager.GetString("P8531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8532() As String
            Get
                Return ResourceManager.GetString("P8532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8533() As String
            Get
                Return ResourceManager.GetString("P8533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8534() As String
            Get
                Return ResourceManager.GetString("P8534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8535() As String
            Get
                Return ResourceManager.GetString("P8535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8536() As String
            Get
                Return ResourceManager.GetString("P8536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8537() As String
            Get
                Return ResourceManager.GetString("P8537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8538() As String
            Get
                Return ResourceManager.GetString("P8538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8539() As String
            Get
                Return ResourceManager.GetString("P8539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P854() As String
            Get
                Return ResourceManager.GetString("P854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8540() As String
            Get
                Return ResourceManager.GetString("P8540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8541() As String
            Get
                Return ResourceManager.GetString("P8541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8542() As String
            Get
                Return ResourceManager.GetString("P8542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8543() As String
            Get
                Return ResourceManager.GetString("P8543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8544() As String
            Get
                Return ResourceManager.GetString("P8544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8545() As String
            Get
                Return ResourceManager.GetString("P8545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8546() As String
            Get
                Return ResourceManager.GetString("P8546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8547() As String
            Get
                Return ResourceManager.GetString("P8547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8548() As String
            Get
                Return ResourceManager.GetString("P8548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8549() As String
            Get
                Return ResourceManager.GetString("P8549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P855() As String
            Get
                Return ResourceManager.GetString("P855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8550() As String
            Get
                Return ResourceManager.GetString("P8550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8551() As String
            Get
                Return ResourceManager.GetString("P8551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8552() As String
            Get
                Return ResourceManager.GetString("P8552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8553() As String
            Get
                Return ResourceManager.GetString("P8553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8554() As String
            Get
                Return ResourceManager.GetString("P8554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8555() As String
            Get
                Return ResourceManager.GetString("P8555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8556() As String
            Get
                Return ResourceManager.GetString("P8556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8557() As String
            Get
                Return ResourceManager.GetString("P8557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8558() As String
            Get
                Return ResourceManager.GetString("P8558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8559() As String
            Get
                Return ResourceManager.GetString("P8559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P856() As String
            Get
                Return ResourceManager.GetString("P856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8560() As String
            Get
                Return ResourceManager.GetString("P8560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8561() As String
            Get
                Return ResourceManager.GetString("P8561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8562() As String
            Get
                Return ResourceManager.GetString("P8562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8563() As String
            Get
                Return ResourceManager.GetString("P8563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8564() As String
            Get
                Return ResourceManager.GetString("P8564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8565() As String
            Get
                Return ResourceManager.GetString("P8565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8566() As String
            Get
                Return ResourceManager.GetString("P8566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8567() As String
            Get
                Return ResourceManager.GetString("P8567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8568() As String
            Get
                Return ResourceManager.GetString("P8568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8569() As String
            Get
                Return ResourceManager.GetString("P8569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P857() As String
            Get
                Return ResourceManager.GetString("P857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8570() As String
            Get
                Return ResourceManager.GetString("P8570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8571() As String
            Get
                Return ResourceManager.GetString("P8571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8572() As String
            Get
                Return ResourceManager.GetString("P8572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8573() As String
            Get
                Return ResourceManager.GetString("P8573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8574() As String
            Get
                Return ResourceManager.GetString("P8574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8575() As String
            Get
                Return ResourceManager.GetString("P8575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8576() As String
            Get
                Return ResourceManager.GetString("P8576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8577() As String
            Get
                Return ResourceManager.GetString("P8577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8578() As String
            Get
                Return ResourceManager.GetString("P8578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8579() As String
            Get
                Return ResourceManager.GetString("P8579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P858() As String
            Get
                Return ResourceManager.GetString("P858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8580() As String
            Get
                Return ResourceManager.GetString("P8580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8581() As String
            Get
                Return ResourceManager.GetString("P8581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8582() As String
            Get
                Return ResourceManager.GetString("P8582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8583() As String
            Get
                Return ResourceManager.GetString("P8583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8584() As String
            Get
                Return ResourceManager.GetString("P8584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8585() As String
            Get
                Return ResourceManager.GetString("P8585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8586() As String
            Get
                Return ResourceManager.GetString("P8586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8587() As String
            Get
                Return ResourceManager.GetString("P8587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8588() As String
            Get
                Return ResourceManager.GetString("P8588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8589() As String
            Get
                Return ResourceManager.GetString("P8589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P859() As String
            Get
                Return ResourceManager.GetString("P859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8590() As String
            Get
                Return ResourceManager.GetString("P8590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8591() As String
            Get
                Return ResourceManager.GetString("P8591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8592() As String
            Get
                Return ResourceManager.GetString("P8592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8593() As String
            Get
                Return ResourceManager.GetString("P8593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8594() As String
            Get
                Return ResourceManager.GetString("P8594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8595() As String
            Get
                Return ResourceManager.GetString("P8595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8596() As String
            Get
                Return ResourceManager.GetString("P8596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8597() As String
            Get
                Return ResourceManager.GetString("P8597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8598() As String
            Get
                Return ResourceManager.GetString("P8598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8599() As String
            Get
                Return ResourceManager.GetString("P8599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P86() As String
            Get
                Return ResourceManager.GetString("P86", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P860() As String
            Get
                Return ResourceManager.GetString("P860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8600() As String
            Get
                Return ResourceManager.GetString("P8600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8601() As String
            Get
                Return ResourceManager.GetString("P8601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8602() As String
            Get
                Return ResourceManager.GetString("P8602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8603() As String
            Get
                Return ResourceManager.GetString("P8603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8604() As String
            Get
                Return ResourceManager.GetString("P8604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8605() As String
            Get
                Return ResourceManager.GetString("P8605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8606() As String
            Get
                Return ResourceManager.GetString("P8606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8607() As String
            Get
                Return ResourceManager.GetString("P8607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8608() As String
            Get
                Return ResourceManager.GetString("P8608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8609() As String
            Get
                Return ResourceManager.GetString("P8609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P861() As String
            Get
                Return ResourceManager.GetString("P861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8610() As String
            Get
                Return ResourceManager.GetString("P8610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8611() As String
            Get
                Return ResourceManager.GetString("P8611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8612() As String
            Get
                Return ResourceManager.GetString("P8612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8613() As String
            Get
                Return ResourceManager.GetString("P8613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8614() As String
            Get
                Return ResourceManager.GetString("P8614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8615() As String
            Get
                Return ResourceManager.GetString("P8615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8616() As String
            Get
                Return ResourceManager.GetString("P8616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8617() As String
            Get
                Return ResourceManager.GetString("P8617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8618() As String
            Get
                Return ResourceManager.GetString("P8618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8619() As String
            Get
                Return ResourceManager.GetString("P8619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P862() As String
            Get
                Return ResourceManager.GetString("P862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8620() As String
            Get
                Return ResourceManager.GetString("P8620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8621() As String
            Get
                Return ResourceManager.GetString("P8621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8622() As String
            Get
                Return ResourceManager.GetString("P8622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8623() As String
            Get
                Return ResourceManager.GetString("P8623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8624() As String
            Get
                Return ResourceManager.GetString("P8624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8625() As String
            Get
                Return ResourceManager.GetString("P8625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8626() As String
            Get
                Return ResourceManager.GetString("P8626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8627() As String
            Get
                Return ResourceManager.GetString("P8627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8628() As String
            Get
                Return ResourceManager.GetString("P8628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8629() As String
            Get
                Return ResourceManager.GetString("P8629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P863() As String
            Get
                Return ResourceManager.GetString("P863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8630() As String
            Get
                Return ResourceManager.GetString("P8630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8631() As String
            Get
                Return ResourceManager.GetString("P8631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8632() As String
            Get
                Return ResourceManager.GetString("P8632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8633() As String
            Get
                Return ResourceManager.GetString("P8633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8634() As String
            Get
                Return ResourceManager.GetString("P8634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8635() As String
            Get
                Return ResourceManager.GetString("P8635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8636() As String
            Get
                Return ResourceManager.GetString("P8636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8637() As String
            Get
                Return ResourceManager.GetString("P8637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8638() As String
            Get
                Return ResourceManager.GetString("P8638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8639() As String
            Get
                Return ResourceManager.GetString("P8639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P864() As String
            Get
                Return ResourceManager.GetString("P864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8640() As String
            Get
                Return ResourceManager.GetString("P8640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8641() As String
            Get
                Return ResourceManager.GetString("P8641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8642() As String
            Get
                Return ResourceManager.GetString("P8642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8643() As String
            Get
                Return ResourceManager.GetString("P8643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8644() As String
            Get
                Return ResourceManager.GetString("P8644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8645() As String
            Get
                Return ResourceManager.GetString("P8645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8646() As String
            Get
                Return ResourceManager.GetString("P8646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8647() As String
            Get
                Return ResourceManager.GetString("P8647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8648() As String
            Get
                Return ResourceManager.GetString("P8648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8649() As String
            Get
                Return ResourceManager.GetString("P8649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P865() As String
            Get
                Return ResourceManager.GetString("P865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8650() As String
            Get
                Return ResourceManager.GetString("P8650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8651() As String
            Get
                Return ResourceManager.GetString("P8651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8652() As String
            Get
                Return ResourceManager.GetString("P8652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8653() As String
            Get
                Return ResourceManager.GetString("P8653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8654() As String
            Get
                Return ResourceManager.GetString("P8654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8655() As String
            Get
                Return ResourceManager.GetString("P8655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8656() As String
            Get
                Return ResourceManager.GetString("P8656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8657() As String
            Get
                Return ResourceManager.GetString("P8657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8658() As String
            Get
                Return ResourceManager.GetString("P8658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8659() As String
            Get
                Return ResourceManager.GetString("P8659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P866() As String
            Get
                Return ResourceManager.GetString("P866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8660() As String
            Get
                Return ResourceManager.GetString("P8660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8661() As String
            Get
                Return ResourceManager.GetString("P8661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8662() As String
            Get
                Return ResourceManager.GetString("P8662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8663() As String
            Get
                Return ResourceManager.GetString("P8663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8664() As String
            Get
                Return ResourceManager.GetString("P8664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8665() As String
            Get
                Return ResourceManager.GetString("P8665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8666() As String
            Get
                Return ResourceManager.GetString("P8666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8667() As String
            Get
                Return ResourceManager.GetString("P8667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8668() As String
            Get
                Return ResourceManager.GetString("P8668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8669() As String
            Get
                Return ResourceManager.GetString("P8669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P867() As String
            Get
                Return ResourceManager.GetString("P867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8670() As String
            Get
                Return ResourceManager.GetString("P8670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8671() As String
            Get
                Return ResourceManager.GetString("P8671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8672() As String
            Get
                Return ResourceManager.GetString("P8672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8673() As String
            Get
                Return ResourceManager.GetString("P8673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8674() As String
            Get
                Return ResourceManager.GetString("P8674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8675() As String
            Get
                Return ResourceManager.GetString("P8675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8676() As String
            Get
                Return ResourceManager.GetString("P8676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8677() As String
            Get
                Return ResourceManager.GetString("P8677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8678() As String
            Get
                Return ResourceManager.GetString("P8678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8679() As String
            Get
                Return ResourceManager.GetString("P8679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P868() As String
            Get
                Return ResourceManager.GetString("P868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8680() As String
            Get
                Return ResourceManager.GetString("P8680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8681() As String
            Get
                Return ResourceManager.GetString("P8681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8682() As String
            Get
                Return ResourceManager.GetString("P8682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8683() As String
            Get
                Return ResourceManager.GetString("P8683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8684() As String
            Get
                Return ResourceManager.GetString("P8684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8685() As String
            Get
                Return ResourceManager.GetString("P8685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8686() As String
            Get
                Return ResourceManager.GetString("P8686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8687() As String
            Get
                Return ResourceManager.GetString("P8687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8688() As String
            Get
                Return ResourceManager.GetString("P8688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8689() As String
            Get
                Return ResourceManager.GetString("P8689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P869() As String
            Get
                Return ResourceManager.GetString("P869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8690() As String
            Get
                Return ResourceManager.GetString("P8690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8691() As String
            Get
                Return ResourceManager.GetString("P8691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8692() As String
            Get
                Return ResourceManager.GetString("P8692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8693() As String
            Get
                Return ResourceManager.GetString("P8693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8694() As String
            Get
                Return ResourceManager.GetString("P8694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8695() As String
            Get
                Return ResourceManager.GetString("P8695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8696() As String
            Get
                Return ResourceManager.GetString("P8696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8697() As String
            Get
                Return ResourceManager.GetString("P8697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8698() As String
            Get
                Return ResourceManager.GetString("P8698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8699() As String
            Get
                Return ResourceManager.GetString("P8699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P87() As String
            Get
                Return ResourceManager.GetString("P87", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P870() As String
            Get
                Return ResourceManager.GetString("P870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8700() As String
            Get
                Return ResourceManager.GetString("P8700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8701() As String
            Get
                Return ResourceManager.GetString("P8701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8702() As String
            Get
                Return ResourceManager.GetString("P8702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8703() As String
            Get
                Return ResourceManager.GetString("P8703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8704() As String
            Get
                Return ResourceManager.GetString("P8704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8705() As String
            Get
                Return ResourceManager.GetString("P8705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8706() As String
            Get
                Return ResourceManager.GetString("P8706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8707() As String
            Get
                Return ResourceManager.GetString("P8707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8708() As String
            Get
                Return ResourceManager.GetString("P8708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8709() As String
            Get
                Return ResourceManager.GetString("P8709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P871() As String
            Get
                Return ResourceManager.GetString("P871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8710() As String
            Get
                Return ResourceManager.GetString("P8710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8711() As String
            Get
                Return ResourceManager.GetString("P8711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8712() As String
            Get
                Return ResourceManager.GetString("P8712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8713() As String
            Get
                Return ResourceManager.GetString("P8713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8714() As String
            Get
                Return ResourceManager.GetString("P8714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8715() As String
            Get
                Return ResourceManager.GetString("P8715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8716() As String
            Get
                Return ResourceManager.GetString("P8716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8717() As String
            Get
                Return ResourceManager.GetString("P8717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8718() As String
            Get
                Return ResourceManager.GetString("P8718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8719() As String
            Get
                Return ResourceManager.GetString("P8719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P872() As String
            Get
                Return ResourceManager.GetString("P872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8720() As String
            Get
                Return ResourceManager.GetString("P8720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8721() As String
            Get
                Return ResourceManager.GetString("P8721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8722() As String
            Get
                Return ResourceManager.GetString("P8722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8723() As String
            Get
                Return ResourceManager.GetString("P8723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8724() As String
            Get
                Return ResourceManager.GetString("P8724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8725() As String
            Get
                Return ResourceManager.GetString("P8725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8726() As String
            Get
                Return ResourceManager.GetString("P8726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8727() As String
            Get
                Return ResourceManager.GetString("P8727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8728() As String
            Get
                Return ResourceManager.GetString("P8728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8729() As String
            Get
                Return ResourceManager.GetString("P8729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P873() As String
            Get
                Return ResourceManager.GetString("P873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8730() As String
            Get
                Return ResourceManager.GetString("P8730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8731() As String
            Get
                Return ResourceManager.GetString("P8731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8732() As String
            Get
                Return ResourceManager.GetString("P8732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8733() As String
            Get
                Return ResourceManager.GetString("P8733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8734() As String
            Get
                Return ResourceManager.GetString("P8734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8735() As String
            Get
                Return ResourceManager.GetString("P8735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8736() As String
            Get
                Return ResourceManager.GetString("P8736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8737() As String
            Get
                Return ResourceManager.GetString("P8737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8738() As String
            Get
                Return ResourceManager.GetString("P8738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8739() As String
            Get
                Return ResourceManager.GetString("P8739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P874() As String
            Get
                Return ResourceManager.GetString("P874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8740() As String
            Get
                Return ResourceManager.GetString("P8740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8741() As String
            Get
                Return ResourceManager.GetString("P8741", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8742() As String
            Get
                Return ResourceManager.GetString("P8742", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8743() As String
            Get
                Return ResourceManager.GetString("P8743", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8744() As String
            Get
                Return ResourceManager.GetString("P8744", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8745() As String
            Get
                Return ResourceManager.GetString("P8745", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8746() As String
            Get
                Return ResourceManager.GetString("P8746", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8747() As String
            Get
                Return ResourceManager.GetString("P8747", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8748() As String
            Get
                Return ResourceManager.GetString("P8748", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8749() As String
            Get
                Return ResourceManager.GetString("P8749", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P875() As String
            Get
                Return ResourceManager.GetString("P875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8750() As String
            Get
                Return ResourceManager.GetString("P8750", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8751() As String
            Get
                Return ResourceManager.GetString("P8751", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8752() As String
            Get
                Return ResourceManager.GetString("P8752", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8753() As String
            Get
                Return ResourceManager.GetString("P8753", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8754() As String
            Get
                Return ResourceManager.GetString("P8754", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8755() As String
            Get
                Return ResourceManager.GetString("P8755", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8756() As String
            Get
                Return ResourceManager.GetString("P8756", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8757() As String
            Get
                Return ResourceManager.GetString("P8757", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8758() As String
            Get
                Return ResourceManager.GetString("P8758", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8759() As String
            Get
                Return ResourceManager.GetString("P8759", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P876() As String
            Get
                Return ResourceManager.GetString("P876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8760() As String
            Get
                Return ResourceManager.GetString("P8760", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8761() As String
            Get
                Return ResourceManager.GetString("P8761", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8762() As String
            Get
                Return ResourceManager.GetString("P8762", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8763() As String
            Get
                Return ResourceManager.GetString("P8763", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8764() As String
            Get
                Return ResourceManager.GetString("P8764", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8765() As String
            Get
                Return ResourceManager.GetString("P8765", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8766() As String
            Get
                Return ResourceManager.GetString("P8766", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8767() As String
            Get
                Return ResourceManager.GetString("P8767", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8768() As String
            Get
                Return ResourceManager.GetString("P8768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8769() As String
            Get
                Return ResourceManager.GetString("P8769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P877() As String
            Get
                Return ResourceManager.GetString("P877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8770() As String
            Get
                Return ResourceManager.GetString("P8770", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
