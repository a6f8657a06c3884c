Namespace My.Resources
    
    Partial Friend Class ResourceES
        
        Friend Shared ReadOnly Property P8254() As String
            Get
                Return ResourceManager.GetString("P8254", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8255() As String
            Get
                Return ResourceManager.GetString("P8255", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8256() As String
            Get
                Return ResourceManager.GetString("P8256", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8257() As String
            Get
                Return ResourceManager.GetString("P8257", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8258() As String
            Get
                Return ResourceManager.GetString("P8258", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8259() As String
            Get
                Return ResourceManager.GetString("P8259", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P826() As String
            Get
                Return ResourceManager.GetString("P826", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8260() As String
            Get
                Return ResourceManager.GetString("P8260", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8261() As String
            Get
                Return ResourceManager.GetString("P8261", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8262() As String
            Get
                Return ResourceManager.GetString("P8262", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8263() As String
            Get
                Return ResourceManager.GetString("P8263", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8264() As String
            Get
                Return ResourceManager.GetString("P8264", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8265() As String
            Get
                Return ResourceManager.GetString("P8265", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8266() As String
            Get
                Return ResourceManager.GetString("P8266", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8267() As String
            Get
                Return ResourceManager.GetString("P8267", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8268() As String
            Get
                Return ResourceManager.GetString("P8268", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8269() As String
            Get
                Return ResourceManager.GetString("P8269", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P827() As String
            Get
                Return ResourceManager.GetString("P827", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8270() As String
            Get
                Return ResourceManager.GetString("P8270", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8271() As String
            Get
                Return ResourceManager.GetString("P8271", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8272() As String
            Get
                Return ResourceManager.GetString("P8272", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8273() As String
            Get
                Return ResourceManager.GetString("P8273", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8274() As String
            Get
                Return ResourceManager.GetString("P8274", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8275() As String
            Get
                Return ResourceManager.GetString("P8275", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8276() As String
            Get
                Return ResourceManager.GetString("P8276", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8277() As String
            Get
                Return ResourceManager.GetString("P8277", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8278() As String
            Get
                Return ResourceManager.GetString("P8278", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8279() As String
            Get
                Return ResourceManager.GetString("P8279", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P828() As String
            Get
                Return ResourceManager.GetString("P828", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8280() As String
            Get
                Return ResourceManager.GetString("P8280", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8281() As String
            Get
                Return ResourceManager.GetString("P8281", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8282() As String
            Get
                Return ResourceManager.GetString("P8282", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8283() As String
            Get
                Return ResourceManager.GetString("P8283", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8284() As String
            Get
                Return ResourceManager.GetString("P8284", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8285() As String
            Get
                Return ResourceManager.GetString("P8285", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8286() As String
            Get
                Return ResourceManager.GetString("P8286", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8287() As String
            Get
                Return ResourceManager.GetString("P8287", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8288() As String
            Get
                Return ResourceManager.GetString("P8288", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8289() As String
            Get
                Return ResourceManager.GetString("P8289", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P829() As String
            Get
                Return ResourceManager.GetString("P829", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8290() As String
            Get
                Return ResourceManager.GetString("P8290", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8291() As String
            Get
                Return ResourceManager.GetString("P8291", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8292() As String
            Get
                Return ResourceManager.GetString("P8292", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8293() As String
            Get
                Return ResourceManager.GetString("P8293", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8294() As String
            Get
                Return ResourceManager.GetString("P8294", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8295() As String
            Get
                Return ResourceManager.GetString("P8295", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8296() As String
            Get
                Return ResourceManager.GetString("P8296", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8297() As String
            Get
                Return ResourceManager.GetString("P8297", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8298() As String
            Get
                Return ResourceManager.GetString("P8298", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8299() As String
            Get
                Return ResourceManager.GetString("P8299", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P83() As String
            Get
                Return ResourceManager.GetString("P83", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P830() As String
            Get
                Return ResourceManager.GetString("P830", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8300() As String
            Get
                Return ResourceManager.GetString("P8300", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8301() As String
            Get
                Return ResourceManager.GetString("P8301", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8302() As String
            Get
                Return ResourceManager.GetString("P8302", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8303() As String
            Get
                Return ResourceManager.GetString("P8303", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8304() As String
            Get
                Return ResourceManager.GetString("P8304", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8305() As String
            Get
                Return ResourceManager.GetString("P8305", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8306() As String
            Get
                Return ResourceManager.GetString("P8306", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8307() As String
            Get
                Return ResourceManager.GetString("P8307", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8308() As String
            Get
                Return ResourceManager.GetString("P8308", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8309() As String
            Get
                Return ResourceManager.GetString("P8309", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P831() As String
            Get
                Return ResourceManager.GetString("P831", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8310() As String
            Get
                Return ResourceManager.GetString("P8310", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8311() As String
            Get
                Return ResourceManager.GetString("P8311", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8312() As String
            Get
                Return ResourceManager.GetString("P8312", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8313() As String
            Get
                Return ResourceManager.GetString("P8313", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8314() As String
            Get
                Return ResourceManager.GetString("P8314", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8315() As String
            Get
                Return ResourceManager.GetString("P8315", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8316() As String
            Get
                Return ResourceManager.GetString("P8316", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8317() As String
            Get
                Return ResourceManager.GetString("P8317", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8318() As String
            Get
                Return ResourceManager.GetString("P8318", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8319() As String
            Get
                Return ResourceManager.GetString("P8319", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P832() As String
            Get
                Return ResourceManager.GetString("P832", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8320() As String
            Get
                Return ResourceManager.GetString("P8320", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8321() As String
            Get
                Return ResourceManager.GetString("P8321", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8322() As String
            Get
                Return ResourceManager.GetString("P8322", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8323() As String
            Get
                Return ResourceManager.GetString("P8323", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8324() As String
            Get
                Return ResourceManager.GetString("P8324", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8325() As String
            Get
                Return ResourceManager.GetString("P8325", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8326() As String
            Get
                Return ResourceManager.GetString("P8326", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8327() As String
            Get
                Return ResourceManager.GetString("P8327", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8328() As String
            Get
                Return ResourceManager.GetString("P8328", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8329() As String
            Get
                Return ResourceManager.GetString("P8329", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P833() As String
            Get
                Return ResourceManager.GetString("P833", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8330() As String
            Get
                Return ResourceManager.GetString("P8330", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8331() As String
            Get
                Return ResourceManager.GetString("P8331", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8332() As String
            Get
                Return ResourceManager.GetString("P8332", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8333() As String
            Get
                Return ResourceManager.GetString("P8333", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8334() As String
            Get
                Return ResourceManager.GetString("P8334", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8335() As String
            Get
                Return ResourceManager.GetString("P8335", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8336() As String
            Get
                Return ResourceManager.GetString("P8336", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8337() As String
            Get
                Return ResourceManager.GetString("P8337", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8338() As String
            Get
                Return ResourceManager.GetString("P8338", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8339() As String
            Get
                Return ResourceManager.GetString("P8339", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P834() As String
            Get
                Return ResourceManager.GetString("P834", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8340() As String
            Get
                Return ResourceManager.GetString("P8340", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8341() As String
            Get
                Return ResourceManager.GetString("P8341", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8342() As String
            Get
                Return ResourceManager.GetString("P8342", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8343() As String
            Get
                Return ResourceManager.GetString("P8343", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8344() As String
            Get
                Return ResourceManager.GetString("P8344", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8345() As String
            Get
                Return ResourceManager.GetString("P8345", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8346() As String
            Get
                Return ResourceManager.GetString("P8346", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8347() As String
            Get
                Return ResourceManager.GetString("P8347", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8348() As String
            Get
                Return ResourceManager.GetString("P8348", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8349() As String
            Get
                Return ResourceManager.GetString("P8349", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P835() As String
            Get
                Return ResourceManager.GetString("P835", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8350() As String
            Get
                Return ResourceManager.GetString("P8350", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8351() As String
            Get
                Return ResourceManager.GetString("P8351", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8352() As String
            Get
                Return ResourceManager.GetString("P8352", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8353() As String
            Get
                Return ResourceManager.GetString("P8353", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8354() As String
            Get
                Return ResourceManager.GetString("P8354", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8355() As String
            Get
                Return ResourceManager.GetString("P8355", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8356() As String
            Get
                Return ResourceManager.GetString("P8356", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8357() As String
            Get
                Return ResourceManager.GetString("P8357", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8358() As String
            Get
                Return ResourceManager.GetString("P8358", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8359() As String
            Get
                Return ResourceManager.GetString("P8359", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P836() As String
            Get
                Return ResourceManager.GetString("P836", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8360() As String
            Get
                Return ResourceManager.GetString("P8360", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8361() As String
            Get
                Return ResourceManager.GetString("P8361", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8362() As String
            Get
                Return ResourceManager.GetString("P8362", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8363() As String
            Get
                Return ResourceManager.GetString("P8363", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8364() As String
            Get
                Return ResourceManager.GetString("P8364", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8365() As String
            Get
                Return ResourceManager.GetString("P8365", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8366() As String
            Get
                Return ResourceManager.GetString("P8366", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8367() As String
            Get
                Return ResourceManager.GetString("P8367", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8368() As String
            Get
                Return ResourceManager.GetString("P8368", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8369() As String
            Get
                Return ResourceManager.GetString("P8369", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P837() As String
            Get
                Return ResourceManager.GetString("P837", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8370() As String
            Get
                Return ResourceManager.GetString("P8370", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8371() As String
            Get
                Return ResourceManager.GetString("P8371", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8372() As String
            Get
                Return ResourceManager.GetString("P8372", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8373() As String
            Get
                Return ResourceManager.GetString("P8373", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8374() As String
            Get
                Return ResourceManager.GetString("P8374", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8375() As String
            Get
                Return ResourceManager.GetString("P8375", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8376() As String
            Get
                Return ResourceManager.GetString("P8376", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8377() As String
            Get
                Return ResourceManager.GetString("P8377", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8378() As String
            Get
                Return ResourceManager.GetString("P8378", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8379() As String
            Get
                Return ResourceManager.GetString("P8379", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P838() As String
            Get
                Return ResourceManager.GetString("P838", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8380() As String
            Get
                Return ResourceManager.GetString("P8380", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8381() As String
            Get
                Return ResourceManager.GetString("P8381", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8382() As String
            Get
                Return ResourceManager.GetString("P8382", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8383() As String
            Get
                Return ResourceManager.GetString("P8383", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8384() As String
            Get
                Return ResourceManager.GetString("P8384", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8385() As String
            Get
                Return ResourceManager.GetString("P8385", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8386() As String
            Get
                Return ResourceManager.GetString("P8386", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8387() As String
            Get
                Return ResourceManager.GetString("P8387", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8388() As String
            Get
                Return ResourceManager.GetString("P8388", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8389() As String
            Get
                Return ResourceManager.GetString("P8389", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P839() As String
            Get
                Return ResourceManager.GetString("P839", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8390() As String
            Get
                Return ResourceManager.GetString("P8390", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8391() As String
            Get
                Return ResourceManager.GetString("P8391", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8392() As String
            Get
                Return ResourceManager.GetString("P8392", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8393() As String
            Get
                Return ResourceManager.GetString("P8393", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8394() As String
            Get
                Return ResourceManager.GetString("P8394", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8395() As String
            Get
                Return ResourceManager.GetString("P8395", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8396() As String
            Get
                Return ResourceManager.GetString("P8396", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8397() As String
            Get
                Return ResourceManager.GetString("P8397", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8398() As String
            Get
                Return ResourceManager.GetString("P8398", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8399() As String
            Get
                Return ResourceManager.GetString("P8399", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P84() As String
            Get
                Return ResourceManager.GetString("P84", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P840() As String
            Get
                Return ResourceManager.GetString("P840", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8400() As String
            Get
                Return ResourceManager.GetString("P8400", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8401() As String
            Get
                Return ResourceManager.GetString("P8401", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8402() As String
            Get
                Return ResourceManager.GetString("P8402", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8403() As String
            Get
                Return ResourceManager.GetString("P8403", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8404() As String
            Get
                Return ResourceManager.GetString("P8404", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8405() As String
            Get
                Return ResourceManager.GetString("P8405", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8406() As String
            Get
                Return ResourceManager.GetString("P8406", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8407() As String
            Get
                Return ResourceManager.GetString("P8407", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8408() As String
            Get
                Return ResourceManager.GetString("P8408", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8409() As String
            Get
                Return ResourceManager.GetString("P8409", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P841() As String
            Get
                Return ResourceManager.GetString("P841", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8410() As String
            Get
                Return ResourceManager.GetString("P8410", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8411() As String
            Get
                Return ResourceManager.GetString("P8411", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8412() As String
            Get
                Return ResourceManager.GetString("P8412", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8413() As String
            Get
                Return ResourceManager.GetString("P8413", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8414() As String
            Get
                Return ResourceManager.GetString("P8414", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8415() As String
            Get
                Return ResourceManager.GetString("P8415", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8416() As String
            Get
                Return ResourceManager.GetString("P8416", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8417() As String
            Get
                Return ResourceManager.GetString("P8417", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8418() As String
            Get
                Return ResourceManager.GetString("P8418", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8419() As String
            Get
                Return ResourceManager.GetString("P8419", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P842() As String
            Get
                Return ResourceManager.GetString("P842", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8420() As String
            Get
                Return ResourceManager.GetString("P8420", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8421() As String
            Get
                Return ResourceManager.GetString("P8421", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8422() As String
            Get
                Return ResourceManager.GetString("P8422", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8423() As String
            Get
                Return ResourceManager.GetString("P8423", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8424() As String
            Get
                Return ResourceManager.GetString("P8424", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8425() As String
            Get
                Return ResourceManager.GetString("P8425", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8426() As String
            Get
                Return ResourceManager.GetString("P8426", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8427() As String
            Get
                Return ResourceManager.GetString("P8427", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8428() As String
            Get
                Return ResourceManager.GetString("P8428", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8429() As String
            Get
                Return ResourceManager.GetString("P8429", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P843() As String
            Get
                Return ResourceManager.GetString("P843", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8430() As String
            Get
                Return ResourceManager.GetString("P8430", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8431() As String
            Get
                Return ResourceManager.GetString("P8431", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8432() As String
            Get
                Return ResourceManager.GetString("P8432", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8433() As String
            Get
                Return ResourceManager.GetString("P8433", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8434() As String
            Get
                Return ResourceManager.GetString("P8434", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8435() As String
            Get
                Return ResourceManager.GetString("P8435", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8436() As String
            Get
                Return ResourceManager.GetString("P8436", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8437() As String
            Get
                Return ResourceManager.GetString("P8437", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8438() As String
            Get
                Return ResourceManager.GetString("P8438", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8439() As String
            Get
                Return ResourceManager.GetString("P8439", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P844() As String
            Get
                Return ResourceManager.GetString("P844", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8440() As String
            Get
                Return ResourceManager.GetString("P8440", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8441() As String
            Get
                Return ResourceManager.GetString("P8441", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8442() As String
            Get
                Return ResourceManager.GetString("P8442", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8443() As String
            Get
                Return ResourceManager.GetString("P8443", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8444() As String
            Get
                Return ResourceManager.GetString("P8444", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8445() As String
            Get
                Return ResourceManager.GetString("P8445", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8446() As String
            Get
                Return ResourceManager.GetString("P8446", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8447() As String
            Get
                Return ResourceManager.GetString("P8447", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8448() As String
            Get
                Return ResourceManager.GetString("P8448", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8449() As String
            Get
                Return ResourceManager.GetString("P8449", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P845() As String
            Get
                Return ResourceManager.GetString("P845", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8450() As String
            Get
                Return ResourceManager.GetString("P8450", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8451() As String
            Get
                Return ResourceManager.GetString("P8451", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8452() As String
            Get
                Return ResourceManager.GetString("P8452", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8453() As String
            Get
                Return ResourceManager.GetString("P8453", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8454() As String
            Get
                Return ResourceManager.GetString("P8454", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8455() As String
            Get
                Return ResourceManager.GetString("P8455", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8456() As String
            Get
                Return ResourceManager.GetString("P8456", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8457() As String
            Get
                Return ResourceManager.GetString("P8457", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8458() As String
            Get
                Return ResourceManager.GetString("P8458", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8459() As String
            Get
                Return ResourceManager.GetString("P8459", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P846() As String
            Get
                Return ResourceManager.GetString("P846", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8460() As String
            Get
                Return ResourceManager.GetString("P8460", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8461() As String
            Get
                Return ResourceManager.GetString("P8461", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8462() As String
            Get
                Return ResourceManager.GetString("P8462", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8463() As String
            Get
                Return ResourceManager.GetString("P8463", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8464() As String
            Get
                Return ResourceManager.GetString("P8464", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8465() As String
            Get
                Return ResourceManager.GetString("P8465", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8466() As String
            Get
                Return ResourceManager.GetString("P8466", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8467() As String
            Get
                Return ResourceManager.GetString("P8467", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8468() As String
            Get
                Return ResourceManager.GetString("P8468", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8469() As String
            Get
                Return ResourceManager.GetString("P8469", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P847() As String
            Get
                Return ResourceManager.GetString("P847", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8470() As String
            Get
                Return ResourceManager.GetString("P8470", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8471() As String
            Get
                Return ResourceManager.GetString("P8471", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8472() As String
            Get
                Return ResourceManager.GetString("P8472", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8473() As String
            Get
                Return ResourceManager.GetString("P8473", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8474() As String
            Get
                Return ResourceManager.GetString("P8474", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8475() As String
            Get
                Return ResourceManager.GetString("P8475", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8476() As String
            Get
                Return ResourceManager.GetString("P8476", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8477() As String
            Get
                Return ResourceManager.GetString("P8477", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8478() As String
            Get
                Return ResourceManager.GetString("P8478", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8479() As String
            Get
                Return ResourceManager.GetString("P8479", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P848() As String
            Get
                Return ResourceManager.GetString("P848", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8480() As String
            Get
                Return ResourceManager.GetString("P8480", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8481() As String
            Get
                Return ResourceManager.GetString("P8481", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8482() As String
            Get
                Return ResourceManager.GetString("P8482", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8483() As String
            Get
                Return ResourceManager.GetString("P8483", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8484() As String
            Get
                Return ResourceManager.GetString("P8484", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8485() As String
            Get
                Return ResourceManager.GetString("P8485", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8486() As String
            Get
                Return ResourceManager.GetString("P8486", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8487() As String
            Get
                Return ResourceManager.GetString("P8487", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8488() As String
            Get
                Return ResourceManager.GetString("P8488", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8489() As String
            Get
                Return ResourceManager.GetString("P8489", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P849() As String
            Get
                Return ResourceManager.GetString("P849", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8490() As String
            Get
                Return ResourceManager.GetString("P8490", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8491() As String
            Get
                Return ResourceManager.GetString("P8491", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8492() As String
            Get
                Return ResourceManager.GetString("P8492", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8493() As String
            Get
                Return ResourceManager.GetString("P8493", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8494() As String
            Get
                Return ResourceManager.GetString("P8494", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8495() As String
            Get
                Return ResourceManager.GetString("P8495", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8496() As String
            Get
                Return ResourceManager.GetString("P8496", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8497() As String
            Get
                Return ResourceManager.GetString("P8497", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8498() As String
            Get
                Return ResourceManager.GetString("P8498", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8499() As String
            Get
                Return ResourceManager.GetString("P8499", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P85() As String
            Get
                Return ResourceManager.GetString("P85", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P850() As String
            Get
                Return ResourceManager.GetString("P850", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8500() As String
            Get
                Return ResourceManager.GetString("P8500", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8501() As String
            Get
                Return ResourceManager.GetString("P8501", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8502() As String
            Get
                Return ResourceManager.GetString("P8502", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8503() As String
            Get
                Return ResourceManager.GetString("P8503", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8504() As String
            Get
                Return ResourceManager.GetString("P8504", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8505() As String
            Get
                Return ResourceManager.GetString("P8505", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8506() As String
            Get
                Return ResourceManager.GetString("P8506", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8507() As String
            Get
                Return ResourceManager.GetString("P8507", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8508() As String
            Get
                Return ResourceManager.GetString("P8508", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8509() As String
            Get
                Return ResourceManager.GetString("P8509", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P851() As String
            Get
                Return ResourceManager.GetString("P851", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8510() As String
            Get
                Return ResourceManager.GetString("P8510", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P8511() As String
            Get
                Return ResourceManager.GetString("P8511", resourceCulture)
            End Get
        End Property
        
    End Class
End Namespace
