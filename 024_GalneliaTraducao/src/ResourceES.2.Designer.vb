Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P10248() As String
            Get
                Return ResourceManager.GetString("P10248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10249() As String
            Get
                Return ResourceManager.GetString("P10249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1025() As String
            Get
                Return ResourceManager.GetString("P1025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10250() As String
            Get
                Return ResourceManager.GetString("P10250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10251() As String
            Get
                Return ResourceManager.GetString("P10251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10252() As String
            Get
                Return ResourceManager.GetString("P10252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10253() As String
            Get
                Return ResourceManager.GetString("P10253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10254() As String
            Get
                Return ResourceManager.GetString("P10254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10255() As String
            Get
                Return ResourceManager.GetString("P10255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10256() As String
            Get
                Return ResourceManager.GetString("P10256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10257() As String
            Get
                Return ResourceManager.GetString("P10257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10258() As String
            Get
                Return ResourceManager.GetString("P10258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10259() As String
            Get
                Return ResourceManager.GetString("P10259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1026() As String
            Get
                Return ResourceManager.GetString("P1026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10260() As String
            Get
                Return ResourceManager.GetString("P10260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10261() As String
            Get
                Return ResourceManager.GetString("P10261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10262() As String
            Get
                Return ResourceManager.GetString("P10262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10263() As String
            Get
                Return ResourceManager.GetString("P10263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10264() As String
            Get
                Return ResourceManager.GetString("P10264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10265() As String
            Get
                Return ResourceManager.GetString("P10265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10266() As String
            Get
                Return ResourceManager.GetString("P10266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10267() As String
            Get
                Return ResourceManager.GetString("P10267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10268() As String
            Get
                Return ResourceManager.GetString("P10268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10269() As String
            Get
                Return ResourceManager.GetString("P10269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1027() As String
            Get
                Return ResourceManager.GetString("P1027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10270() As String
            Get
                Return ResourceManager.GetString("P10270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10271() As String
            Get
                Return ResourceManager.GetString("P10271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10272() As String
            Get
                Return ResourceManager.GetString("P10272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10273() As String
            Get
                Return ResourceManager.GetString("P10273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10274() As String
            Get
                Return ResourceManager.GetString("P10274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10275() As String
            Get
                Return ResourceManager.GetString("P10275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10276() As String
            Get
                Return ResourceManager.GetString("P10276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10277() As String
            Get
                Return ResourceManager.GetString("P10277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10278() As String
            Get
                Return ResourceManager.GetString("P10278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10279() As String
            Get
                Return ResourceManager.GetString("P10279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1028() As String
            Get
                Return ResourceManager.GetString("P1028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10280() As String
            Get
                Return ResourceManager.GetString("P10280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10281() As String
            Get
                Return ResourceManager.GetString("P10281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10282() As String
            Get
                Return ResourceManager.GetString("P10282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10283() As String
            Get
                Return ResourceManager.GetString("P10283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10284() As String
            Get
                Return ResourceManager.GetString("P10284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10285() As String
            Get
                Return ResourceManager.GetString("P10285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10286() As String
            Get
                Return ResourceManager.GetString("P10286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10287() As String
            Get
                Return ResourceManager.GetString("P10287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10288() As String
            Get
                Return ResourceManager.GetString("P10288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10289() As String
            Get
                Return ResourceManager.GetString("P10289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1029() As String
            Get
                Return ResourceManager.GetString("P1029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10290() As String
            Get
                Return ResourceManager.GetString("P10290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10291() As String
            Get
                Return ResourceManager.GetString("P10291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10292() As String
            Get
                Return ResourceManager.GetString("P10292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10293() As String
            Get
                Return ResourceManager.GetString("P10293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10294() As String
            Get
                Return ResourceManager.GetString("P10294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10295() As String
            Get
                Return ResourceManager.GetString("P10295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10296() As String
            Get
                Return ResourceManager.GetString("P10296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10297() As String
            Get
                Return ResourceManager.GetString("P10297", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10298() As String
            Get
                Return ResourceManager.GetString("P10298", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10299() As String
            Get
                Return ResourceManager.GetString("P10299", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P103() As String
            Get
                Return ResourceManager.GetString("P103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1030() As String
            Get
                Return ResourceManager.GetString("P1030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10300() As String
            Get
                Return ResourceManager.GetString("P10300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10301() As String
            Get
                Return ResourceManager.GetString("P10301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10302() As String
            Get
                Return ResourceManager.GetString("P10302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10303() As String
            Get
                Return ResourceManager.GetString("P10303", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10304() As String
            Get
                Return ResourceManager.GetString("P10304", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10305() As String
            Get
                Return ResourceManager.GetString("P10305", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10306() As String
            Get
                Return ResourceManager.GetString("P10306", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10307() As String
            Get
                Return ResourceManager.GetString("P10307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10308() As String
            Get
                Return ResourceManager.GetString("P10308", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10309() As String
            Get
                Return ResourceManager.GetString("P10309", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1031() As String
            Get
                Return ResourceManager.GetString("P1031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10310() As String
            Get
                Return ResourceManager.GetString("P10310", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10311() As String
            Get
                Return ResourceManager.GetString("P10311", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10312() As String
            Get
                Return ResourceManager.GetString("P10312", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10313() As String
            Get
                Return ResourceManager.GetString("P10313", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10314() As String
            Get
                Return ResourceManager.GetString("P10314", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10315() As String
            Get
                Return ResourceManager.GetString("P10315", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10316() As String
            Get
                Return ResourceManager.GetString("P10316", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10317() As String
            Get
                Return ResourceManager.GetString("P10317", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10318() As String
            Get
                Return ResourceManager.GetString("P10318", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10319() As String
            Get
                Return ResourceManager.GetString("P10319", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1032() As String
            Get
                Return ResourceManager.GetString("P1032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10320() As String
            Get
                Return ResourceManager.GetString("P10320", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10321() As String
            Get
                Return ResourceManager.GetString("P10321", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10322() As String
            Get
                Return ResourceManager.GetString("P10322", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10323() As String
            Get
                Return ResourceManager.GetString("P10323", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10324() As String
            Get
                Return ResourceManager.GetString("P10324", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10325() As String
            Get
                Return ResourceManager.GetString("P10325", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10326() As String
            Get
                Return ResourceManager.GetString("P10326", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10327() As String
            Get
                Return ResourceManager.GetString("P10327", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10328() As String
            Get
                Return ResourceManager.GetString("P10328", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10329() As String
            Get
                Return ResourceManager.GetString("P10329", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1033() As String
            Get
                Return ResourceManager.GetString("P1033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10330() As String
            Get
                Return ResourceManager.GetString("P10330", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10331() As String
            Get
                Return ResourceManager.GetString("P10331", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10332() As String
            Get
                Return ResourceManager.GetString("P10332", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10333() As String
            Get
                Return ResourceManager.GetString("P10333", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10334() As String
            Get
                Return ResourceManager.GetString("P10334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10335() As String
            Get
                Return ResourceManager.GetString("P10335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10336() As String
            Get
                Return ResourceManager.GetString("P10336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10337() As String
            Get
                Return ResourceManager.GetString("P10337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10338() As String
            Get
                Return ResourceManager.GetString("P10338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10339() As String
            Get
                Return ResourceManager.GetString("P10339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1034() As String
            Get
                Return ResourceManager.GetString("P1034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10340() As String
            Get
                Return ResourceManager.GetString("P10340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10341() As String
            Get
                Return ResourceManager.GetString("P10341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10342() As String
            Get
                Return ResourceManager.GetString("P10342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10343() As String
            Get
                Return ResourceManager.GetString("P10343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10344() As String
            Get
                Return ResourceManager.GetString("P10344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10345() As String
            Get
                Return ResourceManager.GetString("P10345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10346() As String
            Get
                Return ResourceManager.GetString("P10346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10347() As String
            Get
                Return ResourceManager.GetString("P10347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10348() As String
            Get
                Return ResourceManager.GetString("P10348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10349() As String
            Get
                Return ResourceManager.GetString("P10349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1035() As String
            Get
                Return ResourceManager.GetString("P1035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10350() As String
            Get
                Return ResourceManager.GetString("P10350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10351() As String
            Get
                Return ResourceManager.GetString("P10351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10352() As String
            Get
                Return ResourceManager.GetString("P10352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10353() As String
            Get
                Return ResourceManager.GetString("P10353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10354() As String
            Get
                Return ResourceManager.GetString("P10354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10355() As String
            Get
                Return ResourceManager.GetString("P10355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10356() As String
            Get
                Return ResourceManager.GetString("P10356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10357() As String
            Get
                Return ResourceManager.GetString("P10357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10358() As String
            Get
                Return ResourceManager.GetString("P10358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10359() As String
            Get
                Return ResourceManager.GetString("P10359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1036() As String
            Get
                Return ResourceManager.GetString("P1036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10360() As String
            Get
                Return ResourceManager.GetString("P10360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10361() As String
            Get
                Return ResourceManager.GetString("P10361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10362() As String
            Get
                Return ResourceManager.GetString("P10362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10363() As String
            Get
                Return ResourceManager.GetString("P10363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10364() As String
            Get
                Return ResourceManager.GetString("P10364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10365() As String
            Get
                Return ResourceManager.GetString("P10365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10366() As String
            Get
                Return ResourceManager.GetString("P10366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10367() As String
            Get
                Return ResourceManager.GetString("P10367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10368() As String
            Get
                Return ResourceManager.GetString("P10368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10369() As String
            Get
                Return ResourceManager.GetString("P10369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1037() As String
            Get
                Return ResourceManager.GetString("P1037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10370() As String
            Get
                Return ResourceManager.GetString("P10370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10371() As String
            Get
                Return ResourceManager.GetString("P10371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10372() As String
            Get
                Return ResourceManager.GetString("P10372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10373() As String
            Get
                Return ResourceManager.GetString("P10373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10374() As String
            Get
                Return ResourceManager.GetString("P10374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10375() As String
            Get
                Return ResourceManager.GetString("P10375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10376() As String
            Get
                Return ResourceManager.GetString("P10376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10377() As String
            Get
                Return ResourceManager.GetString("P10377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10378() As String
            Get
                Return ResourceManager.GetString("P10378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10379() As String
            Get
                Return ResourceManager.GetString("P10379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1038() As String
            Get
                Return ResourceManager.GetString("P1038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10380() As String
            Get
                Return ResourceManager.GetString("P10380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10381() As String
            Get
                Return ResourceManager.GetString("P10381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10382() As String
            Get
                Return ResourceManager.GetString("P10382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10383() As String
            Get
                Return ResourceManager.GetString("P10383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10384() As String
            Get
                Return ResourceManager.GetString("P10384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10385() As String
            Get
                Return ResourceManager.GetString("P10385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10386() As String
            Get
                Return ResourceManager.GetString("P10386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10387() As String
            Get
                Return ResourceManager.GetString("P10387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10388() As String
            Get
                Return ResourceManager.GetString("P10388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10389() As String
            Get
                Return ResourceManager.GetString("P10389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1039() As String
            Get
                Return ResourceManager.GetString("P1039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10390() As String
            Get
                Return ResourceManager.GetString("P10390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10391() As String
            Get
                Return ResourceManager.GetString("P10391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10392() As String
            Get
                Return ResourceManager.GetString("P10392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10393() As String
            Get
                Return ResourceManager.GetString("P10393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10394() As String
            Get
                Return ResourceManager.GetString("P10394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10395() As String
            Get
                Return ResourceManager.GetString("P10395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10396() As String
            Get
                Return ResourceManager.GetString("P10396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10397() As String
            Get
                Return ResourceManager.GetString("P10397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10398() As String
            Get
                Return ResourceManager.GetString("P10398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10399() As String
            Get
                Return ResourceManager.GetString("P10399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P104() As String
            Get
                Return ResourceManager.GetString("P104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1040() As String
            Get
                Return ResourceManager.GetString("P1040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10400() As String
            Get
                Return ResourceManager.GetString("P10400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10401() As String
            Get
                Return ResourceManager.GetString("P10401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10402() As String
            Get
                Return ResourceManager.GetString("P10402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10403() As String
            Get
                Return ResourceManager.GetString("P10403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10404() As String
            Get
                Return ResourceManager.GetString("P10404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10405() As String
            Get
                Return ResourceManager.GetString("P10405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10406() As String
            Get
                Return ResourceManager.GetString("P10406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10407() As String
            Get
                Return ResourceManager.GetString("P10407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10408() As String
            Get
                Return ResourceManager.GetString("P10408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10409() As String
            Get
                Return ResourceManager.GetString("P10409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1041() As String
            Get
                Return ResourceManager.GetString("P1041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10410() As String
            Get
                Return ResourceManager.GetString("P10410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10411() As String
            Get
                Return ResourceManager.GetString("P10411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10412() As String
            Get
                Return ResourceManager.GetString("P10412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10413() As String
            Get
                Return ResourceManager.GetString("P10413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10414() As String
            Get
                Return ResourceManager.GetString("P10414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10415() As String
            Get
                Return ResourceManager.GetString("P10415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10416() As String
            Get
                Return ResourceManager.GetString("P10416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10417() As String
            Get
                Return ResourceManager.GetString("P10417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10418() As String
            Get
                Return ResourceManager.GetString("P10418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10419() As String
            Get
                Return ResourceManager.GetString("P10419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1042() As String
            Get
                Return ResourceManager.GetString("P1042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10420() As String
            Get
                Return ResourceManager.GetString("P10420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10421() As String
            Get
                Return ResourceManager.GetString("P10421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10422() As String
            Get
                Return ResourceManager.GetString("P10422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10423() As String
            Get
                Return ResourceManager.GetString("P10423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10424() As String
            Get
                Return ResourceManager.GetString("P10424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10425() As String
            Get
                Return ResourceManager.GetString("P10425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10426() As String
            Get
                Return ResourceManager.GetString("P10426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10427() As String
            Get
                Return ResourceManager.GetString("P10427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10428() As String
            Get
                Return ResourceManager.GetString("P10428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10429() As String
            Get
                Return ResourceManager.GetString("P10429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1043() As String
            Get
                Return ResourceManager.GetString("P1043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10430() As String
            Get
                Return ResourceManager.GetString("P10430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10431() As String
            Get
                Return ResourceManager.GetString("P10431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10432() As String
            Get
                Return ResourceManager.GetString("P10432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10433() As String
            Get
                Return ResourceManager.GetString("P10433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10434() As String
            Get
                Return ResourceManager.GetString("P10434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10435() As String
            Get
                Return ResourceManager.GetString("P10435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10436() As String
            Get
                Return ResourceManager.GetString("P10436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10437() As String
            Get
                Return ResourceManager.GetString("P10437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10438() As String
            Get
                Return ResourceManager.GetString("P10438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10439() As String
            Get
                Return ResourceManager.GetString("P10439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1044() As String
            Get
                Return ResourceManager.GetString("P1044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10440() As String
            Get
                Return ResourceManager.GetString("P10440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10441() As String
            Get
                Return ResourceManager.GetString("P10441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10442() As String
            Get
                Return ResourceManager.GetString("P10442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10443() As String
            Get
                Return ResourceManager.GetString("P10443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10444() As String
            Get
                Return ResourceManager.GetString("P10444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10445() As String
            Get
                Return ResourceManager.GetString("P10445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10446() As String
            Get
                Return ResourceManager.GetString("P10446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10447() As String
            Get
                Return ResourceManager.GetString("P10447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10448() As String
            Get
                Return ResourceManager.GetString("P10448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10449() As String
            Get
                Return ResourceManager.GetString("P10449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1045() As String
            Get
                Return ResourceManager.GetString("P1045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10450() As String
            Get
                Return ResourceManager.GetString("P10450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10451() As String
            Get
                Return ResourceManager.GetString("P10451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10452() As String
            Get
                Return ResourceManager.GetString("P10452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10453() As String
            Get
                Return ResourceManager.GetString("P10453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10454() As String
            Get
                Return ResourceManager.GetString("P10454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10455() As String
            Get
                Return ResourceManager.GetString("P10455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10456() As String
            Get
                Return ResourceManager.GetString("P10456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10457() As String
            Get
                Return ResourceManager.GetString("P10457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10458() As String
            Get
                Return ResourceManager.GetString("P10458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10459() As String
            Get
                Return ResourceManager.GetString("P10459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1046() As String
            Get
                Return ResourceManager.GetString("P1046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10460() As String
            Get
                Return ResourceManager.GetString("P10460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10461() As String
            Get
                Return ResourceManager.GetString("P10461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10462() As String
            Get
                Return ResourceManager.GetString("P10462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10463() As String
            Get
                Return ResourceManager.GetString("P10463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10464() As String
            Get
                Return ResourceManager.GetString("P10464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10465() As String
            Get
                Return ResourceManager.GetString("P10465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10466() As String
            Get
                Return ResourceManager.GetString("P10466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10467() As String
            Get
                Return ResourceManager.GetString("P10467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10468() As String
            Get
                Return ResourceManager.GetString("P10468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10469() As String
            Get
                Return ResourceManager.GetString("P10469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1047() As String
            Get
                Return ResourceManager.GetString("P1047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10470() As String
            Get
                Return ResourceManager.GetString("P10470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10471() As String
            Get
                Return ResourceManager.GetString("P10471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10472() As String
            Get
                Return ResourceManager.GetString("P10472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10473() As String
            Get
                Return ResourceManager.GetString("P10473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10474() As String
            Get
                Return ResourceManager.GetString("P10474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10475() As String
            Get
                Return ResourceManager.GetString("P10475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10476() As String
            Get
                Return ResourceManager.GetString("P10476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10477() As String
            Get
                Return ResourceManager.GetString("P10477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10478() As String
            Get
                Return ResourceManager.GetString("P10478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10479() As String
            Get
                Return ResourceManager.GetString("P10479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1048() As String
            Get
                Return ResourceManager.GetString("P1048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10480() As String
            Get
                Return ResourceManager.GetString("P10480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10481() As String
            Get
                Return ResourceManager.GetString("P10481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10482() As String
            Get
                Return ResourceManager.GetString("P10482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10483() As String
            Get
                Return ResourceManager.GetString("P10483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10484() As String
            Get
                Return ResourceManager.GetString("P10484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10485() As String
            Get
                Return ResourceManager.GetString("P10485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10486() As String
            Get
                Return ResourceManager.GetString("P10486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10487() As String
            Get
                Return ResourceManager.GetString("P10487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10488() As String
            Get
                Return ResourceManager.GetString("P10488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10489() As String
            Get
                Return ResourceManager.GetString("P10489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1049() As String
            Get
                Return ResourceManager.GetString("P1049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10490() As String
            Get
                Return ResourceManager.GetString("P10490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10491() As String
            Get
                Return ResourceManager.GetString("P10491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10492() As String
            Get
                Return ResourceManager.GetString("P10492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10493() As String
            Get
                Return ResourceManager.GetString("P10493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10494() As String
            Get
                Return ResourceManager.GetString("P10494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10495() As String
            Get
                Return ResourceManager.GetString("P10495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10496() As String
            Get
                Return ResourceManager.GetString("P10496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10497() As String
            Get
                Return ResourceManager.GetString("P10497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10498() As String
            Get
                Return ResourceManager.GetString("P10498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10499() As String
            Get
                Return ResourceManager.GetString("P10499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P105() As String
            Get
                Return ResourceManager.GetString("P105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1050() As String
            Get
                Return ResourceManager.GetString("P1050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10500() As String
            Get
                Return ResourceManager.GetString("P10500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10501() As String
            Get
                Return ResourceManager.GetString("P10501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10502() As String
            Get
                Return ResourceManager.GetString("P10502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10503() As String
            Get
                Return ResourceManager.GetString("P10503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10504() As String
            Get
                Return ResourceManager.GetString("P10504", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
