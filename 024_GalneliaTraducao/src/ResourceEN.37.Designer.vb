Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P7220() As String
            Get
                Return ResourceManager.GetString("P7220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7221() As String
            Get
                Return ResourceManager.GetString("P7221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7222() As String
            Get
                Return ResourceManager.GetString("P7222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7223() As String
            Get
                Return ResourceManager.GetString("P7223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7224() As String
            Get
                Return ResourceManager.GetString("P7224", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7225() As String
            Get
                Return ResourceManager.GetString("P7225", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7226() As String
            Get
                Return ResourceManager.GetString("P7226", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7227() As String
            Get
                Return ResourceManager.GetString("P7227", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7228() As String
            Get
                Return ResourceManager.GetString("P7228", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7229() As String
            Get
                Return ResourceManager.GetString("P7229", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P723() As String
            Get
                Return ResourceManager.GetString("P723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7230() As String
            Get
                Return ResourceManager.GetString("P7230", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7231() As String
            Get
                Return ResourceManager.GetString("P7231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7232() As String
            Get
                Return ResourceManager.GetString("P7232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7233() As String
            Get
                Return ResourceManager.GetString("P7233", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7234() As String
            Get
                Return ResourceManager.GetString("P7234", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7235() As String
            Get
                Return ResourceManager.GetString("P7235", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7236() As String
            Get
                Return ResourceManager.GetString("P7236", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7237() As String
            Get
                Return ResourceManager.GetString("P7237", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7238() As String
            Get
                Return ResourceManager.GetString("P7238", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7239() As String
            Get
                Return ResourceManager.GetString("P7239", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P724() As String
            Get
                Return ResourceManager.GetString("P724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7240() As String
            Get
                Return ResourceManager.GetString("P7240", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7241() As String
            Get
                Return ResourceManager.GetString("P7241", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7242() As String
            Get
                Return ResourceManager.GetString("P7242", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7243() As String
            Get
                Return ResourceManager.GetString("P7243", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7244() As String
            Get
                Return ResourceManager.GetString("P7244", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7245() As String
            Get
                Return ResourceManager.GetString("P7245", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7246() As String
            Get
                Return ResourceManager.GetString("P7246", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7247() As String
            Get
                Return ResourceManager.GetString("P7247", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7248() As String
            Get
                Return ResourceManager.GetString("P7248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7249() As String
            Get
                Return ResourceManager.GetString("P7249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P725() As String
            Get
                Return ResourceManager.GetString("P725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7250() As String
            Get
                Return ResourceManager.GetString("P7250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7251() As String
            Get
                Return ResourceManager.GetString("P7251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7252() As String
            Get
                Return ResourceManager.GetString("P7252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7253() As String
            Get
                Return ResourceManager.GetString("P7253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7254() As String
            Get
                Return ResourceManager.GetString("P7254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7255() As String
            Get
                Return ResourceManager.GetString("P7255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7256() As String
            Get
                Return ResourceManager.GetString("P7256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7257() As String
            Get
                Return ResourceManager.GetString("P7257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7258() As String
            Get
                Return ResourceManager.GetString("P7258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7259() As String
            Get
                Return ResourceManager.GetString("P7259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P726() As String
            Get
                Return ResourceManager.GetString("P726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7260() As String
            Get
                Return ResourceManager.GetString("P7260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7261() As String
            Get
                Return ResourceManager.GetString("P7261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7262() As String
            Get
                Return ResourceManager.GetString("P7262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7263() As String
            Get
                Return ResourceManager.GetString("P7263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7264() As String
            Get
                Return ResourceManager.GetString("P7264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7265() As String
            Get
                Return ResourceManager.GetString("P7265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7266() As String
            Get
                Return ResourceManager.GetString("P7266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7267() As String
            Get
                Return ResourceManager.GetString("P7267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7268() As String
            Get
                Return ResourceManager.GetString("P7268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7269() As String
            Get
                Return ResourceManager.GetString("P7269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P727() As String
            Get
                Return ResourceManager.GetString("P727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7270() As String
            Get
                Return ResourceManager.GetString("P7270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7271() As String
            Get
                Return ResourceManager.GetString("P7271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7272() As String
            Get
                Return ResourceManager.GetString("P7272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7273() As String
            Get
                Return ResourceManager.GetString("P7273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7274() As String
            Get
                Return ResourceManager.GetString("P7274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7275() As String
            Get
                Return ResourceManager.GetString("P7275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7276() As String
            Get
                Return ResourceManager.GetString("P7276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7277() As String
            Get
                Return ResourceManager.GetString("P7277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7278() As String
            Get
                Return ResourceManager.GetString("P7278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7279() As String
            Get
                Return ResourceManager.GetString("P7279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P728() As String
            Get
                Return ResourceManager.GetString("P728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7280() As String
            Get
                Return ResourceManager.GetString("P7280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7281() As String
            Get
                Return ResourceManager.GetString("P7281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7282() As String
            Get
                Return ResourceManager.GetString("P7282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7283() As String
            Get
                Return ResourceManager.GetString("P7283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7284() As String
            Get
                Return ResourceManager.GetString("P7284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7285() As String
            Get
                Return ResourceManager.GetString("P7285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7286() As String
            Get
                Return ResourceManager.GetString("P7286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7287() As String
            Get
                Return ResourceManager.GetString("P7287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7288() As String
            Get
                Return ResourceManager.GetString("P7288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7289() As String
            Get
                Return ResourceManager.GetString("P7289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P729() As String
            Get
                Return ResourceManager.GetString("P729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7290() As String
            Get
                Return ResourceManager.GetString("P7290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7291() As String
            Get
                Return ResourceManager.GetString("P7291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7292() As String
            Get
                Return ResourceManager.GetString("P7292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7293() As String
            Get
                Return ResourceManager.GetString("P7293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7294() As String
            Get
                Return ResourceManager.GetString("P7294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7295() As String
            Get
                Return ResourceManager.GetString("P7295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7296() As String
            Get
                Return ResourceManager.GetString("P7296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7297() As String
            Get
                Return ResourceManager.GetString("P7297", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7298() As String
            Get
                Return ResourceManager.GetString("P7298", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7299() As String
            Get
                Return ResourceManager.GetString("P7299", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P73() As String
            Get
                Return ResourceManager.GetString("P73", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P730() As String
            Get
                Return ResourceManager.GetString("P730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7300() As String
            Get
                Return ResourceManager.GetString("P7300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7301() As String
            Get
                Return ResourceManager.GetString("P7301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7302() As String
            Get
                Return ResourceManager.GetString("P7302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7303() As String
            Get
                Return ResourceManager.GetString("P7303", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7304() As String
            Get
                Return ResourceManager.GetString("P7304", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7305() As String
            Get
                Return ResourceManager.GetString("P7305", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7306() As String
            Get
                Return ResourceManager.GetString("P7306", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7307() As String
            Get
                Return ResourceManager.GetString("P7307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7308() As String
            Get
                Return ResourceManager.GetString("P7308", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7309() As String
            Get
                Return ResourceManager.GetString("P7309", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P731() As String
            Get
                Return ResourceManager.GetString("P731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7310() As String
            Get
                Return ResourceManager.GetString("P7310", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7311() As String
            Get
                Return ResourceManager.GetString("P7311", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7312() As String
            Get
                Return ResourceManager.GetString("P7312", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7313() As String
            Get
                Return ResourceManager.GetString("P7313", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7314() As String
            Get
                Return ResourceManager.GetString("P7314", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7315() As String
            Get
                Return ResourceManager.GetString("P7315", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7316() As String
            Get
                Return ResourceManager.GetString("P7316", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7317() As String
            Get
                Return ResourceManager.GetString("P7317", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7318() As String
            Get
                Return ResourceManager.GetString("P7318", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7319() As String
            Get
                Return ResourceManager.GetString("P7319", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P732() As String
            Get
                Return ResourceManager.GetString("P732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7320() As String
            Get
                Return ResourceManager.GetString("P7320", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7321() As String
            Get
                Return ResourceManager.GetString("P7321", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7322() As String
            Get
                Return ResourceManager.GetString("P7322", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7323() As String
            Get
                Return ResourceManager.GetString("P7323", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7324() As String
            Get
                Return ResourceManager.GetString("P7324", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7325() As String
            Get
                Return ResourceManager.GetString("P7325", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7326() As String
            Get
                Return ResourceManager.GetString("P7326", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7327() As String
            Get
                Return ResourceManager.GetString("P7327", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7328() As String
            Get
                Return ResourceManager.GetString("P7328", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7329() As String
            Get
                Return ResourceManager.GetString("P7329", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P733() As String
            Get
                Return ResourceManager.GetString("P733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7330() As String
            Get
                Return ResourceManager.GetString("P7330", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7331() As String
            Get
                Return ResourceManager.GetString("P7331", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7332() As String
            Get
                Return ResourceManager.GetString("P7332", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7333() As String
            Get
                Return ResourceManager.GetString("P7333", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7334() As String
            Get
                Return ResourceManager.GetString("P7334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7335() As String
            Get
                Return ResourceManager.GetString("P7335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7336() As String
            Get
                Return ResourceManager.GetString("P7336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7337() As String
            Get
                Return ResourceManager.GetString("P7337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7338() As String
            Get
                Return ResourceManager.GetString("P7338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7339() As String
            Get
                Return ResourceManager.GetString("P7339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P734() As String
            Get
                Return ResourceManager.GetString("P734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7340() As String
            Get
                Return ResourceManager.GetString("P7340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7341() As String
            Get
                Return ResourceManager.GetString("P7341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7342() As String
            Get
                Return ResourceManager.GetString("P7342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7343() As String
            Get
                Return ResourceManager.GetString("P7343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7344() As String
            Get
                Return ResourceManager.GetString("P7344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7345() As String
            Get
                Return ResourceManager.GetString("P7345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7346() As String
            Get
                Return ResourceManager.GetString("P7346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7347() As String
            Get
                Return ResourceManager.GetString("P7347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7348() As String
            Get
                Return ResourceManager.GetString("P7348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7349() As String
            Get
                Return ResourceManager.GetString("P7349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P735() As String
            Get
                Return ResourceManager.GetString("P735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7350() As String
            Get
                Return ResourceManager.GetString("P7350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7351() As String
            Get
                Return ResourceManager.GetString("P7351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7352() As String
            Get
                Return ResourceManager.GetString("P7352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7353() As String
            Get
                Return ResourceManager.GetString("P7353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7354() As String
            Get
                Return ResourceManager.GetString("P7354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7355() As String
            Get
                Return ResourceManager.GetString("P7355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7356() As String
            Get
                Return ResourceManager.GetString("P7356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7357() As String
            Get
                Return ResourceManager.GetString("P7357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7358() As String
            Get
                Return ResourceManager.GetString("P7358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7359() As String
            Get
                Return ResourceManager.GetString("P7359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P736() As String
            Get
                Return ResourceManager.GetString("P736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7360() As String
            Get
                Return ResourceManager.GetString("P7360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7361() As String
            Get
                Return ResourceManager.GetString("P7361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7362() As String
            Get
                Return ResourceManager.GetString("P7362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7363() As String
            Get
                Return ResourceManager.GetString("P7363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7364() As String
            Get
                Return ResourceManager.GetString("P7364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7365() As String
            Get
                Return ResourceManager.GetString("P7365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7366() As String
            Get
                Return ResourceManager.GetString("P7366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7367() As String
            Get
                Return ResourceManager.GetString("P7367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7368() As String
            Get
                Return ResourceManager.GetString("P7368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7369() As String
            Get
                Return ResourceManager.GetString("P7369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P737() As String
            Get
                Return ResourceManager.GetString("P737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7370() As String
            Get
                Return ResourceManager.GetString("P7370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7371() As String
            Get
                Return ResourceManager.GetString("P7371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7372() As String
            Get
                Return ResourceManager.GetString("P7372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7373() As String
            Get
                Return ResourceManager.GetString("P7373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7374() As String
            Get
                Return ResourceManager.GetString("P7374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7375() As String
            Get
                Return ResourceManager.GetString("P7375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7376() As String
            Get
                Return ResourceManager.GetString("P7376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7377() As String
            Get
                Return ResourceManager.GetString("P7377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7378() As String
            Get
                Return ResourceManager.GetString("P7378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7379() As String
            Get
                Return ResourceManager.GetString("P7379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P738() As String
            Get
                Return ResourceManager.GetString("P738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7380() As String
            Get
                Return ResourceManager.GetString("P7380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7381() As String
            Get
                Return ResourceManager.GetString("P7381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7382() As String
            Get
                Return ResourceManager.GetString("P7382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7383() As String
            Get
                Return ResourceManager.GetString("P7383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7384() As String
            Get
                Return ResourceManager.GetString("P7384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7385() As String
            Get
                Return ResourceManager.GetString("P7385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7386() As String
            Get
                Return ResourceManager.GetString("P7386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7387() As String
            Get
                Return ResourceManager.GetString("P7387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7388() As String
            Get
                Return ResourceManager.GetString("P7388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7389() As String
            Get
                Return ResourceManager.GetString("P7389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P739() As String
            Get
                Return ResourceManager.GetString("P739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7390() As String
            Get
                Return ResourceManager.GetString("P7390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7391() As String
            Get
                Return ResourceManager.GetString("P7391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7392() As String
            Get
                Return ResourceManager.GetString("P7392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7393() As String
            Get
                Return ResourceManager.GetString("P7393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7394() As String
            Get
                Return ResourceManager.GetString("P7394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7395() As String
            Get
                Return ResourceManager.GetString("P7395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7396() As String
            Get
                Return ResourceManager.GetString("P7396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7397() As String
            Get
                Return ResourceManager.GetString("P7397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7398() As String
            Get
                Return ResourceManager.GetString("P7398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7399() As String
            Get
                Return ResourceManager.GetString("P7399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P74() As String
            Get
                Return ResourceManager.GetString("P74", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P740() As String
            Get
                Return ResourceManager.GetString("P740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7400() As String
            Get
                Return ResourceManager.GetString("P7400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7401() As String
            Get
                Return ResourceManager.GetString("P7401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7402() As String
            Get
                Return ResourceManager.GetString("P7402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7403() As String
            Get
                Return ResourceManager.GetString("P7403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7404() As String
            Get
                Return ResourceManager.GetString("P7404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7405() As String
            Get
                Return ResourceManager.GetString("P7405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7406() As String
            Get
                Return ResourceManager.GetString("P7406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7407() As String
            Get
                Return ResourceManager.GetString("P7407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7408() As String
            Get
                Return ResourceManager.GetString("P7408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7409() As String
            Get
                Return ResourceManager.GetString("P7409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P741() As String
            Get
                Return ResourceManager.GetString("P741", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7410() As String
            Get
                Return ResourceManager.GetString("P7410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7411() As String
            Get
                Return ResourceManager.GetString("P7411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7412() As String
            Get
                Return ResourceManager.GetString("P7412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7413() As String
            Get
                Return ResourceManager.GetString("P7413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7414() As String
            Get
                Return ResourceManager.GetString("P7414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7415() As String
            Get
                Return ResourceManager.GetString("P7415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7416() As String
            Get
                Return ResourceManager.GetString("P7416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7417() As String
            Get
                Return ResourceManager.GetString("P7417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7418() As String
            Get
                Return ResourceManager.GetString("P7418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7419() As String
            Get
                Return ResourceManager.GetString("P7419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P742() As String
            Get
                Return ResourceManager.GetString("P742", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7420() As String
            Get
                Return ResourceManager.GetString("P7420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7421() As String
            Get
                Return ResourceManager.GetString("P7421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7422() As String
            Get
                Return ResourceManager.GetString("P7422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7423() As String
            Get
                Return ResourceManager.GetString("P7423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7424() As String
            Get
                Return ResourceManager.GetString("P7424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7425() As String
            Get
                Return ResourceManager.GetString("P7425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7426() As String
            Get
                Return ResourceManager.GetString("P7426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7427() As String
            Get
                Return ResourceManager.GetString("P7427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7428() As String
            Get
                Return ResourceManager.GetString("P7428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7429() As String
            Get
                Return ResourceManager.GetString("P7429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P743() As String
            Get
                Return ResourceManager.GetString("P743", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7430() As String
            Get
                Return ResourceManager.GetString("P7430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7431() As String
            Get
                Return ResourceManager.GetString("P7431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7432() As String
            Get
                Return ResourceManager.GetString("P7432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7433() As String
            Get
                Return ResourceManager.GetString("P7433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7434() As String
            Get
                Return ResourceManager.GetString("P7434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7435() As String
            Get
                Return ResourceManager.GetString("P7435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7436() As String
            Get
                Return ResourceManager.GetString("P7436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7437() As String
            Get
                Return ResourceManager.GetString("P7437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7438() As String
            Get
                Return ResourceManager.GetString("P7438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7439() As String
            Get
                Return ResourceManager.GetString("P7439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P744() As String
            Get
                Return ResourceManager.GetString("P744", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7440() As String
            Get
                Return ResourceManager.GetString("P7440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7441() As String
            Get
                Return ResourceManager.GetString("P7441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7442() As String
            Get
                Return ResourceManager.GetString("P7442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7443() As String
            Get
                Return ResourceManager.GetString("P7443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7444() As String
            Get
                Return ResourceManager.GetString("P7444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7445() As String
            Get
                Return ResourceManager.GetString("P7445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7446() As String
            Get
                Return ResourceManager.GetString("P7446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7447() As String
            Get
                Return ResourceManager.GetString("P7447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7448() As String
            Get
                Return ResourceManager.GetString("P7448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7449() As String
            Get
                Return ResourceManager.GetString("P7449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P745() As String
            Get
                Return ResourceManager.GetString("P745", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7450() As String
            Get
                Return ResourceManager.GetString("P7450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7451() As String
            Get
                Return ResourceManager.GetString("P7451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7452() As String
            Get
                Return ResourceManager.GetString("P7452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7453() As String
            Get
                Return ResourceManager.GetString("P7453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7454() As String
            Get
                Return ResourceManager.GetString("P7454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7455() As String
            Get
                Return ResourceManager.GetString("P7455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7456() As String
            Get
                Return ResourceManager.GetString("P7456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7457() As String
            Get
                Return ResourceManager.GetString("P7457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7458() As String
            Get
                Return ResourceManager.GetString("P7458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7459() As String
            Get
                Return ResourceManager.GetString("P7459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P746() As String
            Get
                Return ResourceManager.GetString("P746", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7460() As String
            Get
                Return ResourceManager.GetString("P7460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7461() As String
            Get
                Return ResourceManager.GetString("P7461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7462() As String
            Get
                Return ResourceManager.GetString("P7462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7463() As String
            Get
                Return ResourceManager.GetString("P7463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7464() As String
            Get
                Return ResourceManager.GetString("P7464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7465() As String
            Get
                Return ResourceManager.GetString("P7465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7466() As String
            Get
                Return ResourceManager.GetString("P7466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7467() As String
            Get
                Return ResourceManager.GetString("P7467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7468() As String
            Get
                Return ResourceManager.GetString("P7468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7469() As String
            Get
                Return ResourceManager.GetString("P7469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P747() As String
            Get
                Return ResourceManager.GetString("P747", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7470() As String
            Get
                Return ResourceManager.GetString("P7470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7471() As String
            Get
                Return ResourceManager.GetString("P7471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7472() As String
            Get
                Return ResourceManager.GetString("P7472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7473() As String
            Get
                Return ResourceManager.GetString("P7473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7474() As String
            Get
                Return ResourceManager.GetString("P7474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7475() As String
            Get
                Return ResourceManager.GetString("P7475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7476() As String
            Get
                Return ResourceManager.GetString("P7476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7477() As String
            Get
                Return ResourceManager.GetString("P7477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7478() As String
            Get
                Return ResourceManager.GetString("P7478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7479() As String
            Get
                Return ResourceManager.GetString("P7479", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
