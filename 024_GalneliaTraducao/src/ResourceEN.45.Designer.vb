Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Friend Class ResourceEN
        
        Friend Shared ReadOnly Property P9288() As String
            Get
                Return ResourceManager.GetString("P9288", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9289() As String
            Get
                Return ResourceManager.GetString("P9289", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P929() As String
            Get
                Return ResourceManager.GetString("P929", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9290() As String
            Get
                Return ResourceManager.GetString("P9290", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9291() As String
            Get
                Return ResourceManager.GetString("P9291", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9292() As String
            Get
                Return ResourceManager.GetString("P9292", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9293() As String
            Get
                Return ResourceManager.GetString("P9293", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9294() As String
            Get
                Return ResourceManager.GetString("P9294", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9295() As String
            Get
                Return ResourceManager.GetString("P9295", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9296() As String
            Get
                Return ResourceManager.GetString("P9296", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9297() As String
            Get
                Return ResourceManager.GetString("P9297", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9298() As String
            Get
                Return ResourceManager.GetString("P9298", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9299() As String
            Get
                Return ResourceManager.GetString("P9299", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P93() As String
            Get
                Return ResourceManager.GetString("P93", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P930() As String
            Get
                Return ResourceManager.GetString("P930", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9300() As String
            Get
                Return ResourceManager.GetString("P9300", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9301() As String
            Get
                Return ResourceManager.GetString("P9301", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9302() As String
            Get
                Return ResourceManager.GetString("P9302", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9303() As String
            Get
                Return ResourceManager.GetString("P9303", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9304() As String
            Get
                Return ResourceManager.GetString("P9304", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9305() As String
            Get
                Return ResourceManager.GetString("P9305", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9306() As String
            Get
                Return ResourceManager.GetString("P9306", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9307() As String
            Get
                Return ResourceManager.GetString("P9307", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9308() As String
            Get
                Return ResourceManager.GetString("P9308", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9309() As String
            Get
                Return ResourceManager.GetString("P9309", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P931() As String
            Get
                Return ResourceManager.GetString("P931", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9310() As String
            Get
                Return ResourceManager.GetString("P9310", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9311() As String
            Get
                Return ResourceManager.GetString("P9311", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9312() As String
            Get
                Return ResourceManager.GetString("P9312", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9313() As String
            Get
                Return ResourceManager.GetString("P9313", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9314() As String
            Get
                Return ResourceManager.GetString("P9314", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9315() As String
            Get
                Return ResourceManager.GetString("P9315", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9316() As String
            Get
                Return ResourceManager.GetString("P9316", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9317() As String
            Get
                Return ResourceManager.GetString("P9317", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9318() As String
            Get
                Return ResourceManager.GetString("P9318", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9319() As String
            Get
                Return ResourceManager.GetString("P9319", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P932() As String
            Get
                Return ResourceManager.GetString("P932", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9320() As String
            Get
                Return ResourceManager.GetString("P9320", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9321() As String
            Get
                Return ResourceManager.GetString("P9321", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9322() As String
            Get
                Return ResourceManager.GetString("P9322", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9323() As String
            Get
                Return ResourceManager.GetString("P9323", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9324() As String
            Get
                Return ResourceManager.GetString("P9324", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9325() As String
            Get
                Return ResourceManager.GetString("P9325", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9326() As String
            Get
                Return ResourceManager.GetString("P9326", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9327() As String
            Get
                Return ResourceManager.GetString("P9327", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9328() As String
            Get
                Return ResourceManager.GetString("P9328", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9329() As String
            Get
                Return ResourceManager.GetString("P9329", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P933() As String
            Get
                Return ResourceManager.GetString("P933", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9330() As String
            Get
                Return ResourceManager.GetString("P9330", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9331() As String
            Get
                Return ResourceManager.GetString("P9331", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9332() As String
            Get
                Return ResourceManager.GetString("P9332", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9333() As String
            Get
                Return ResourceManager.GetString("P9333", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9334() As String
            Get
                Return ResourceManager.GetString("P9334", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9335() As String
            Get
                Return ResourceManager.GetString("P9335", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9336() As String
            Get
                Return ResourceManager.GetString("P9336", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9337() As String
            Get
                Return ResourceManager.GetString("P9337", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9338() As String
            Get
                Return ResourceManager.GetString("P9338", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9339() As String
            Get
                Return ResourceManager.GetString("P9339", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P934() As String
            Get
                Return ResourceManager.GetString("P934", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9340() As String
            Get
                Return ResourceManager.GetString("P9340", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9341() As String
            Get
                Return ResourceManager.GetString("P9341", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9342() As String
            Get
                Return ResourceManager.GetString("P9342", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9343() As String
            Get
                Return ResourceManager.GetString("P9343", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9344() As String
            Get
                Return ResourceManager.GetString("P9344", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9345() As String
            Get
                Return ResourceManager.GetString("P9345", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9346() As String
            Get
                Return ResourceManager.GetString("P9346", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9347() As String
            Get
                Return ResourceManager.GetString("P9347", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9348() As String
            Get
                Return ResourceManager.GetString("P9348", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9349() As String
            Get
                Return ResourceManager.GetString("P9349", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P935() As String
            Get
                Return ResourceManager.GetString("P935", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9350() As String
            Get
                Return ResourceManager.GetString("P9350", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9351() As String
            Get
                Return ResourceManager.GetString("P9351", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9352() As String
            Get
                Return ResourceManager.GetString("P9352", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9353() As String
            Get
                Return ResourceManager.GetString("P9353", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9354() As String
            Get
                Return ResourceManager.GetString("P9354", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9355() As String
            Get
                Return ResourceManager.GetString("P9355", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9356() As String
            Get
                Return ResourceManager.GetString("P9356", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9357() As String
            Get
                Return ResourceManager.GetString("P9357", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9358() As String
            Get
                Return ResourceManager.GetString("P9358", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9359() As String
            Get
                Return ResourceManager.GetString("P9359", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P936() As String
            Get
                Return ResourceManager.GetString("P936", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9360() As String
            Get
                Return ResourceManager.GetString("P9360", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9361() As String
            Get
                Return ResourceManager.GetString("P9361", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9362() As String
            Get
                Return ResourceManager.GetString("P9362", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9363() As String
            Get
                Return ResourceManager.GetString("P9363", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9364() As String
            Get
                Return ResourceManager.GetString("P9364", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9365() As String
            Get
                Return ResourceManager.GetString("P9365", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9366() As String
            Get
                Return ResourceManager.GetString("P9366", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9367() As String
            Get
                Return ResourceManager.GetString("P9367", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9368() As String
            Get
                Return ResourceManager.GetString("P9368", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9369() As String
            Get
                Return ResourceManager.GetString("P9369", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P937() As String
            Get
                Return ResourceManager.GetString("P937", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9370() As String
            Get
                Return ResourceManager.GetString("P9370", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9371() As String
            Get
                Return ResourceManager.GetString("P9371", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9372() As String
            Get
                Return ResourceManager.GetString("P9372", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9373() As String
            Get
                Return ResourceManager.GetString("P9373", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9374() As String
            Get
                Return ResourceManager.GetString("P9374", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9375() As String
            Get
                Return ResourceManager.GetString("P9375", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9376() As String
            Get
                Return ResourceManager.GetString("P9376", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9377() As String
            Get
                Return ResourceManager.GetString("P9377", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9378() As String
            Get
                Return ResourceManager.GetString("P9378", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9379() As String
            Get
                Return ResourceManager.GetString("P9379", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P938() As String
            Get
                Return ResourceManager.GetString("P938", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9380() As String
            Get
                Return ResourceManager.GetString("P9380", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9381() As String
            Get
                Return ResourceManager.GetString("P9381", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9382() As String
            Get
                Return ResourceManager.GetString("P9382", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9383() As String
            Get
                Return ResourceManager.GetString("P9383", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9384() As String
            Get
                Return ResourceManager.GetString("P9384", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9385() As String
            Get
                Return ResourceManager.GetString("P9385", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9386() As String
            Get
                Return ResourceManager.GetString("P9386", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9387() As String
            Get
                Return ResourceManager.GetString("P9387", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9388() As String
            Get
                Return ResourceManager.GetString("P9388", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9389() As String
            Get
                Return ResourceManager.GetString("P9389", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P939() As String
            Get
                Return ResourceManager.GetString("P939", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9390() As String
            Get
                Return ResourceManager.GetString("P9390", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9391() As String
            Get
                Return ResourceManager.GetString("P9391", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9392() As String
            Get
                Return ResourceManager.GetString("P9392", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9393() As String
            Get
                Return ResourceManager.GetString("P9393", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9394() As String
            Get
                Return ResourceManager.GetString("P9394", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9395() As String
            Get
                Return ResourceManager.GetString("P9395", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9396() As String
            Get
                Return ResourceManager.GetString("P9396", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9397() As String
            Get
                Return ResourceManager.GetString("P9397", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9398() As String
            Get
                Return ResourceManager.GetString("P9398", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9399() As String
            Get
                Return ResourceManager.GetString("P9399", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P94() As String
            Get
                Return ResourceManager.GetString("P94", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P940() As String
            Get
                Return ResourceManager.GetString("P940", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9400() As String
            Get
                Return ResourceManager.GetString("P9400", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9401() As String
            Get
                Return ResourceManager.GetString("P9401", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9402() As String
            Get
                Return ResourceManager.GetString("P9402", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9403() As String
            Get
                Return ResourceManager.GetString("P9403", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9404() As String
            Get
                Return ResourceManager.GetString("P9404", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9405() As String
            Get
                Return ResourceManager.GetString("P9405", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9406() As String
            Get
                Return ResourceManager.GetString("P9406", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9407() As String
            Get
                Return ResourceManager.GetString("P9407", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9408() As String
            Get
                Return ResourceManager.GetString("P9408", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9409() As String
            Get
                Return ResourceManager.GetString("P9409", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P941() As String
            Get
                Return ResourceManager.GetString("P941", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9410() As String
            Get
                Return ResourceManager.GetString("P9410", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9411() As String
            Get
                Return ResourceManager.GetString("P9411", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9412() As String
            Get
                Return ResourceManager.GetString("P9412", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9413() As String
            Get
                Return ResourceManager.GetString("P9413", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9414() As String
            Get
                Return ResourceManager.GetString("P9414", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9415() As String
            Get
                Return ResourceManager.GetString("P9415", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9416() As String
            Get
                Return ResourceManager.GetString("P9416", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9417() As String
            Get
                Return ResourceManager.GetString("P9417", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9418() As String
            Get
                Return ResourceManager.GetString("P9418", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9419() As String
            Get
                Return ResourceManager.GetString("P9419", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P942() As String
            Get
                Return ResourceManager.GetString("P942", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9420() As String
            Get
                Return ResourceManager.GetString("P9420", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9421() As String
            Get
                Return ResourceManager.GetString("P9421", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9422() As String
            Get
                Return ResourceManager.GetString("P9422", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9423() As String
            Get
                Return ResourceManager.GetString("P9423", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9424() As String
            Get
                Return ResourceManager.GetString("P9424", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9425() As String
            Get
                Return ResourceManager.GetString("P9425", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9426() As String
            Get
                Return ResourceManager.GetString("P9426", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9427() As String
            Get
                Return ResourceManager.GetString("P9427", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9428() As String
            Get
                Return ResourceManager.GetString("P9428", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9429() As String
            Get
                Return ResourceManager.GetString("P9429", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P943() As String
            Get
                Return ResourceManager.GetString("P943", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9430() As String
            Get
                Return ResourceManager.GetString("P9430", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9431() As String
            Get
                Return ResourceManager.GetString("P9431", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9432() As String
            Get
                Return ResourceManager.GetString("P9432", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9433() As String
            Get
                Return ResourceManager.GetString("P9433", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9434() As String
            Get
                Return ResourceManager.GetString("P9434", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9435() As String
            Get
                Return ResourceManager.GetString("P9435", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9436() As String
            Get
                Return ResourceManager.GetString("P9436", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9437() As String
            Get
                Return ResourceManager.GetString("P9437", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9438() As String
            Get
                Return ResourceManager.GetString("P9438", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9439() As String
            Get
                Return ResourceManager.GetString("P9439", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P944() As String
            Get
                Return ResourceManager.GetString("P944", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9440() As String
            Get
                Return ResourceManager.GetString("P9440", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9441() As String
            Get
                Return ResourceManager.GetString("P9441", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9442() As String
            Get
                Return ResourceManager.GetString("P9442", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9443() As String
            Get
                Return ResourceManager.GetString("P9443", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9444() As String
            Get
                Return ResourceManager.GetString("P9444", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9445() As String
            Get
                Return ResourceManager.GetString("P9445", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9446() As String
            Get
                Return ResourceManager.GetString("P9446", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9447() As String
            Get
                Return ResourceManager.GetString("P9447", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9448() As String
            Get
                Return ResourceManager.GetString("P9448", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9449() As String
            Get
                Return ResourceManager.GetString("P9449", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P945() As String
            Get
                Return ResourceManager.GetString("P945", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9450() As String
            Get
                Return ResourceManager.GetString("P9450", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9451() As String
            Get
                Return ResourceManager.GetString("P9451", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9452() As String
            Get
                Return ResourceManager.GetString("P9452", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9453() As String
            Get
                Return ResourceManager.GetString("P9453", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9454() As String
            Get
                Return ResourceManager.GetString("P9454", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9455() As String
            Get
                Return ResourceManager.GetString("P9455", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9456() As String
            Get
                Return ResourceManager.GetString("P9456", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9457() As String
            Get
                Return ResourceManager.GetString("P9457", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9458() As String
            Get
                Return ResourceManager.GetString("P9458", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9459() As String
            Get
                Return ResourceManager.GetString("P9459", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P946() As String
            Get
                Return ResourceManager.GetString("P946", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9460() As String
            Get
                Return ResourceManager.GetString("P9460", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9461() As String
            Get
                Return ResourceManager.GetString("P9461", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9462() As String
            Get
                Return ResourceManager.GetString("P9462", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9463() As String
            Get
                Return ResourceManager.GetString("P9463", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9464() As String
            Get
                Return ResourceManager.GetString("P9464", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9465() As String
            Get
                Return ResourceManager.GetString("P9465", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9466() As String
            Get
                Return ResourceManager.GetString("P9466", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9467() As String
            Get
                Return ResourceManager.GetString("P9467", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9468() As String
            Get
                Return ResourceManager.GetString("P9468", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9469() As String
            Get
                Return ResourceManager.GetString("P9469", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P947() As String
            Get
                Return ResourceManager.GetString("P947", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9470() As String
            Get
                Return ResourceManager.GetString("P9470", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9471() As String
            Get
                Return ResourceManager.GetString("P9471", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9472() As String
            Get
                Return ResourceManager.GetString("P9472", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9473() As String
            Get
                Return ResourceManager.GetString("P9473", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9474() As String
            Get
                Return ResourceManager.GetString("P9474", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9475() As String
            Get
                Return ResourceManager.GetString("P9475", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9476() As String
            Get
                Return ResourceManager.GetString("P9476", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9477() As String
            Get
                Return ResourceManager.GetString("P9477", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9478() As String
            Get
                Return ResourceManager.GetString("P9478", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9479() As String
            Get
                Return ResourceManager.GetString("P9479", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P948() As String
            Get
                Return ResourceManager.GetString("P948", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9480() As String
            Get
                Return ResourceManager.GetString("P9480", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9481() As String
            Get
                Return ResourceManager.GetString("P9481", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9482() As String
            Get
                Return ResourceManager.GetString("P9482", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9483() As String
            Get
                Return ResourceManager.GetString("P9483", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9484() As String
            Get
                Return ResourceManager.GetString("P9484", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9485() As String
            Get
                Return ResourceManager.GetString("P9485", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9486() As String
            Get
                Return ResourceManager.GetString("P9486", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9487() As String
            Get
                Return ResourceManager.GetString("P9487", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9488() As String
            Get
                Return ResourceManager.GetString("P9488", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9489() As String
            Get
                Return ResourceManager.GetString("P9489", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P949() As String
            Get
                Return ResourceManager.GetString("P949", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9490() As String
            Get
                Return ResourceManager.GetString("P9490", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9491() As String
            Get
                Return ResourceManager.GetString("P9491", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9492() As String
            Get
                Return ResourceManager.GetString("P9492", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9493() As String
            Get
                Return ResourceManager.GetString("P9493", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9494() As String
            Get
                Return ResourceManager.GetString("P9494", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9495() As String
            Get
                Return ResourceManager.GetString("P9495", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9496() As String
            Get
                Return ResourceManager.GetString("P9496", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9497() As String
            Get
                Return ResourceManager.GetString("P9497", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9498() As String
            Get
                Return ResourceManager.GetString("P9498", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9499() As String
            Get
                Return ResourceManager.GetString("P9499", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P95() As String
            Get
                Return ResourceManager.GetString("P95", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P950() As String
            Get
                Return ResourceManager.GetString("P950", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9500() As String
            Get
                Return ResourceManager.GetString("P9500", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9501() As String
            Get
                Return ResourceManager.GetString("P9501", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9502() As String
            Get
                Return ResourceManager.GetString("P9502", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9503() As String
            Get
                Return ResourceManager.GetString("P9503", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9504() As String
            Get
                Return ResourceManager.GetString("P9504", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9505() As String
            Get
                Return ResourceManager.GetString("P9505", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9506() As String
            Get
                Return ResourceManager.GetString("P9506", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9507() As String
            Get
                Return ResourceManager.GetString("P9507", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9508() As String
            Get
                Return ResourceManager.GetString("P9508", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9509() As String
            Get
                Return ResourceManager.GetString("P9509", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P951() As String
            Get
                Return ResourceManager.GetString("P951", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9510() As String
            Get
                Return ResourceManager.GetString("P9510", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9511() As String
            Get
                Return ResourceManager.GetString("P9511", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9512() As String
            Get
                Return ResourceManager.GetString("P9512", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9513() As String
            Get
                Return ResourceManager.GetString("P9513", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9514() As String
            Get
                Return ResourceManager.GetString("P9514", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9515() As String
            Get
                Return ResourceManager.GetString("P9515", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9516() As String
            Get
                Return ResourceManager.GetString("P9516", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9517() As String
            Get
                Return ResourceManager.GetString("P9517", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9518() As String
            Get
                Return ResourceManager.GetString("P9518", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9519() As String
            Get
                Return ResourceManager.GetString("P9519", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P952() As String
            Get
                Return ResourceManager.GetString("P952", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9520() As String
            Get
                Return ResourceManager.GetString("P9520", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9521() As String
            Get
                Return ResourceManager.GetString("P9521", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9522() As String
            Get
                Return ResourceManager.GetString("P9522", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9523() As String
            Get
                Return ResourceManager.GetString("P9523", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9524() As String
            Get
                Return ResourceManager.GetString("P9524", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9525() As String
            Get
                Return ResourceManager.GetString("P9525", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9526() As String
            Get
                Return ResourceManager.GetString("P9526", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9527() As String
            Get
                Return ResourceManager.GetString("P9527", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9528() As String
            Get
                Return ResourceManager.GetString("P9528", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9529() As String
            Get
                Return ResourceManager.GetString("P9529", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P953() As String
            Get
                Return ResourceManager.GetString("P953", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9530() As String
            Get
                Return ResourceManager.GetString("P9530", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9531() As String
            Get
                Return ResourceManager.GetString("P9531", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9532() As String
            Get
                Return ResourceManager.GetString("P9532", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9533() As String
            Get
                Return ResourceManager.GetString("P9533", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9534() As String
            Get
                Return ResourceManager.GetString("P9534", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9535() As String
            Get
                Return ResourceManager.GetString("P9535", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9536() As String
            Get
                Return ResourceManager.GetString("P9536", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9537() As String
            Get
                Return ResourceManager.GetString("P9537", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9538() As String
            Get
                Return ResourceManager.GetString("P9538", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9539() As String
            Get
                Return ResourceManager.GetString("P9539", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P954() As String
            Get
                Return ResourceManager.GetString("P954", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9540() As String
            Get
                Return ResourceManager.GetString("P9540", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9541() As String
            Get
                Return ResourceManager.GetString("P9541", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9542() As String
            Get
                Return ResourceManager.GetString("P9542", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9543() As String
            Get
                Return ResourceManager.GetString("P9543", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9544() As String
            Get
                Return ResourceManager.GetString("P9544", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P9545() As String
            Get
                Return ResourceManager.GetString("P9545", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
