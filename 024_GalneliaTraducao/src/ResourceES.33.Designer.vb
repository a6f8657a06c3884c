Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P6188() As String
            Get
                Return ResourceManager.GetString("P6188", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6189() As String
            Get
                Return ResourceManager.GetString("P6189", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P619() As String
            Get
                Return ResourceManager.GetString("P619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6190() As String
            Get
                Return ResourceManager.GetString("P6190", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6191() As String
            Get
                Return ResourceManager.GetString("P6191", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6192() As String
            Get
                Return ResourceManager.GetString("P6192", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6193() As String
            Get
                Return ResourceManager.GetString("P6193", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6194() As String
            Get
                Return ResourceManager.GetString("P6194", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6195() As String
            Get
                Return ResourceManager.GetString("P6195", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6196() As String
            Get
                Return ResourceManager.GetString("P6196", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6197() As String
            Get
                Return ResourceManager.GetString("P6197", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6198() As String
            Get
                Return ResourceManager.GetString("P6198", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6199() As String
            Get
                Return ResourceManager.GetString("P6199", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P62() As String
            Get
                Return ResourceManager.GetString("P62", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P620() As String
            Get
                Return ResourceManager.GetString("P620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6200() As String
            Get
                Return ResourceManager.GetString("P6200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6201() As String
            Get
                Return ResourceManager.GetString("P6201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6202() As String
            Get
                Return ResourceManager.GetString("P6202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6203() As String
            Get
                Return ResourceManager.GetString("P6203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6204() As String
            Get
                Return ResourceManager.GetString("P6204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6205() As String
            Get
                Return ResourceManager.GetString("P6205", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6206() As String
            Get
                Return ResourceManager.GetString("P6206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6207() As String
            Get
                Return ResourceManager.GetString("P6207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6208() As String
            Get
                Return ResourceManager.GetString("P6208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6209() As String
            Get
                Return ResourceManager.GetString("P6209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P621() As String
            Get
                Return ResourceManager.GetString("P621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6210() As String
            Get
                Return ResourceManager.GetString("P6210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6211() As String
            Get
                Return ResourceManager.GetString("P6211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6212() As String
            Get
                Return ResourceManager.GetString("P6212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6213() As String
            Get
                Return ResourceManager.GetString("P6213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6214() As String
            Get
                Return ResourceManager.GetString("P6214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6215() As String
            Get
                Return ResourceManager.GetString("P6215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6216() As String
            Get
                Return ResourceManager.GetString("P6216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6217() As String
            Get
                Return ResourceManager.GetString("P6217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6218() As String
            Get
                Return ResourceManager.GetString("P6218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6219() As String
            Get
                Return ResourceManager.GetString("P6219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P622() As String
            Get
                Return ResourceManager.GetString("P622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6220() As String
            Get
                Return ResourceManager.GetString("P6220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6221() As String
            Get
                Return ResourceManager.GetString("P6221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6222() As String
            Get
                Return ResourceManager.GetString("P6222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6223() As String
            Get
                Return ResourceManager.GetString("P6223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6224() As String
            Get
                Return ResourceManager.GetString("P6224", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6225() As String
            Get
                Return ResourceManager.GetString("P6225", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6226() As String
            Get
                Return ResourceManager.GetString("P6226", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6227() As String
            Get
                Return ResourceManager.GetString("P6227", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6228() As String
            Get
                Return ResourceManager.GetString("P6228", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6229() As String
            Get
                Return ResourceManager.GetString("P6229", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P623() As String
            Get
                Return ResourceManager.GetString("P623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6230() As String
            Get
                Return ResourceManager.GetString("P6230", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6231() As String
            Get
                Return ResourceManager.GetString("P6231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6232() As String
            Get
                Return ResourceManager.GetString("P6232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6233() As String
            Get
                Return ResourceManager.GetString("P6233", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6234() As String
            Get
                Return ResourceManager.GetString("P6234", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6235() As String
            Get
                Return ResourceManager.GetString("P6235", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6236() As String
            Get
                Return ResourceManager.GetString("P6236", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6237() As String
            Get
                Return ResourceManager.GetString("P6237", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6238() As String
            Get
                Return ResourceManager.GetString("P6238", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6239() As String
            Get
                Return ResourceManager.GetString("P6239", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P624() As String
            Get
                Return ResourceManager.GetString("P624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6240() As String
            Get
                Return ResourceManager.GetString("P6240", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6241() As String
            Get
                Return ResourceManager.GetString("P6241", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6242() As String
            Get
                Return ResourceManager.GetString("P6242", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6243() As String
            Get
                Return ResourceManager.GetString("P6243", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6244() As String
            Get
                Return ResourceManager.GetString("P6244", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6245() As String
            Get
                Return ResourceManager.GetString("P6245", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6246() As String
            Get
                Return ResourceManager.GetString("P6246", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6247() As String
            Get
                Return ResourceManager.GetString("P6247", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6248() As String
            Get
                Return ResourceManager.GetString("P6248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6249() As String
            Get
                Return ResourceManager.GetString("P6249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P625() As String
            Get
                Return ResourceManager.GetString("P625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6250() As String
            Get
                Return ResourceManager.GetString("P6250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6251() As String
            Get
                Return ResourceManager.GetString("P6251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6252() As String
            Get
                Return ResourceManager.GetString("P6252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6253() As String
            Get
                Return ResourceManager.GetString("P6253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6254() As String
            Get
                Return ResourceManager.GetString("P6254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6255() As String
            Get
                Return ResourceManager.GetString("P6255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6256() As String
            Get
                Return ResourceManager.GetString("P6256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6257() As String
            Get
                Return ResourceManager.GetString("P6257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6258() As String
            Get
                Return ResourceManager.GetString("P6258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6259() As String
            Get
                Return ResourceManager.GetString("P6259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P626() As String
            Get
                Return ResourceManager.GetString("P626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6260() As String
            Get
                Return ResourceManager.GetString("P6260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6261() As String
            Get
                Return ResourceManager.GetString("P6261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6262() As String
            Get
                Return ResourceManager.GetString("P6262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6263() As String
            Get
                Return ResourceManager.GetString("P6263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6264() As String
            Get
                Return ResourceManager.GetString("P6264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6265() As String
            Get
                Return ResourceManager.GetString("P6265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6266() As String
            Get
                Return ResourceManager.GetString("P6266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6267() As String
            Get
                Return ResourceManager.GetString("P6267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6268() As String
            Get
                Return ResourceManager.GetString("P6268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6269() As String
            Get
                Return ResourceManager.GetString("P6269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P627() As String
            Get
                Return ResourceManager.GetString("P627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6270() As String
            Get
                Return ResourceManager.GetString("P6270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6271() As String
            Get
                Return ResourceManager.GetString("P6271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6272() As String
            Get
                Return ResourceManager.GetString("P6272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6273() As String
            Get
                Return ResourceManager.GetString("P6273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6274() As String
            Get
                Return ResourceManager.GetString("P6274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6275() As String
            Get
                Return ResourceManager.GetString("P6275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6276() As String
            Get
                Return ResourceManager.GetString("P6276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6277() As String
            Get
                Return ResourceManager.GetString("P6277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6278() As String
            Get
                Return ResourceManager.GetString("P6278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6279() As String
            Get
                Return ResourceManager.GetString("P6279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P628() As String
            Get
                Return ResourceManager.GetString("P628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6280() As String
            Get
                Return ResourceManager.GetString("P6280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6281() As String
            Get
                Return ResourceManager.GetString("P6281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6282() As String
            Get
                Return ResourceManager.GetString("P6282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6283() As String
            Get
                Return ResourceManager.GetString("P6283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6284() As String
            Get
                Return ResourceManager.GetString("P6284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6285() As String
            Get
                Return ResourceManager.GetString("P6285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6286() As String
            Get
                Return ResourceManager.GetString("P6286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6287() As String
            Get
                Return ResourceManager.GetString("P6287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6288() As String
            Get
                Return ResourceManager.GetString("P6288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6289() As String
            Get
                Return ResourceManager.GetString("P6289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P629() As String
            Get
                Return ResourceManager.GetString("P629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6290() As String
            Get
                Return ResourceManager.GetString("P6290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6291() As String
            Get
                Return ResourceManager.GetString("P6291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6292() As String
            Get
                Return ResourceManager.GetString("P6292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6293() As String
            Get
                Return ResourceManager.GetString("P6293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6294() As String
            Get
                Return ResourceManager.GetString("P6294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6295() As String
            Get
                Return ResourceManager.GetString("P6295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6296() As String
            Get
                Return ResourceManager.GetString("P6296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6297() As String
            Get
                Return ResourceManager.GetString("P6297", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6298() As String
            Get
                Return ResourceManager.GetString("P6298", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6299() As String
            Get
                Return ResourceManager.GetString("P6299", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P63() As String
            Get
                Return ResourceManager.GetString("P63", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P630() As String
            Get
                Return ResourceManager.GetString("P630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6300() As String
            Get
                Return ResourceManager.GetString("P6300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6301() As String
            Get
                Return ResourceManager.GetString("P6301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6302() As String
            Get
                Return ResourceManager.GetString("P6302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6303() As String
            Get
                Return ResourceManager.GetString("P6303", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6304() As String
            Get
                Return ResourceManager.GetString("P6304", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6305() As String
            Get
                Return ResourceManager.GetString("P6305", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6306() As String
            Get
                Return ResourceManager.GetString("P6306", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6307() As String
            Get
                Return ResourceManager.GetString("P6307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6308() As String
            Get
                Return ResourceManager.GetString("P6308", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6309() As String
            Get
                Return ResourceManager.GetString("P6309", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P631() As String
            Get
                Return ResourceManager.GetString("P631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6310() As String
            Get
                Return ResourceManager.GetString("P6310", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6311() As String
            Get
                Return ResourceManager.GetString("P6311", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6312() As String
            Get
                Return ResourceManager.GetString("P6312", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6313() As String
            Get
                Return ResourceManager.GetString("P6313", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6314() As String
            Get
                Return ResourceManager.GetString("P6314", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6315() As String
            Get
                Return ResourceManager.GetString("P6315", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6316() As String
            Get
                Return ResourceManager.GetString("P6316", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6317() As String
            Get
                Return ResourceManager.GetString("P6317", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6318() As String
            Get
                Return ResourceManager.GetString("P6318", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6319() As String
            Get
                Return ResourceManager.GetString("P6319", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P632() As String
            Get
                Return ResourceManager.GetString("P632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6320() As String
            Get
                Return ResourceManager.GetString("P6320", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6321() As String
            Get
                Return ResourceManager.GetString("P6321", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6322() As String
            Get
                Return ResourceManager.GetString("P6322", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6323() As String
            Get
                Return ResourceManager.GetString("P6323", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6324() As String
            Get
                Return ResourceManager.GetString("P6324", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6325() As String
            Get
                Return ResourceManager.GetString("P6325", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6326() As String
            Get
                Return ResourceManager.GetString("P6326", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6327() As String
            Get
                Return ResourceManager.GetString("P6327", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6328() As String
            Get
                Return ResourceManager.GetString("P6328", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6329() As String
            Get
                Return ResourceManager.GetString("P6329", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P633() As String
            Get
                Return ResourceManager.GetString("P633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6330() As String
            Get
                Return ResourceManager.GetString("P6330", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6331() As String
            Get
                Return ResourceManager.GetString("P6331", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6332() As String
            Get
                Return ResourceManager.GetString("P6332", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6333() As String
            Get
                Return ResourceManager.GetString("P6333", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6334() As String
            Get
                Return ResourceManager.GetString("P6334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6335() As String
            Get
                Return ResourceManager.GetString("P6335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6336() As String
            Get
                Return ResourceManager.GetString("P6336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6337() As String
            Get
                Return ResourceManager.GetString("P6337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6338() As String
            Get
                Return ResourceManager.GetString("P6338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6339() As String
            Get
                Return ResourceManager.GetString("P6339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P634() As String
            Get
                Return ResourceManager.GetString("P634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6340() As String
            Get
                Return ResourceManager.GetString("P6340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6341() As String
            Get
                Return ResourceManager.GetString("P6341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6342() As String
            Get
                Return ResourceManager.GetString("P6342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6343() As String
            Get
                Return ResourceManager.GetString("P6343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6344() As String
            Get
                Return ResourceManager.GetString("P6344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6345() As String
            Get
                Return ResourceManager.GetString("P6345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6346() As String
            Get
                Return ResourceManager.GetString("P6346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6347() As String
            Get
                Return ResourceManager.GetString("P6347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6348() As String
            Get
                Return ResourceManager.GetString("P6348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6349() As String
            Get
                Return ResourceManager.GetString("P6349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P635() As String
            Get
                Return ResourceManager.GetString("P635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6350() As String
            Get
                Return ResourceManager.GetString("P6350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6351() As String
            Get
                Return ResourceManager.GetString("P6351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6352() As String
            Get
                Return ResourceManager.GetString("P6352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6353() As String
            Get
                Return ResourceManager.GetString("P6353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6354() As String
            Get
                Return ResourceManager.GetString("P6354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6355() As String
            Get
                Return ResourceManager.GetString("P6355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6356() As String
            Get
                Return ResourceManager.GetString("P6356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6357() As String
            Get
                Return ResourceManager.GetString("P6357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6358() As String
            Get
                Return ResourceManager.GetString("P6358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6359() As String
            Get
                Return ResourceManager.GetString("P6359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P636() As String
            Get
                Return ResourceManager.GetString("P636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6360() As String
            Get
                Return ResourceManager.GetString("P6360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6361() As String
            Get
                Return ResourceManager.GetString("P6361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6362() As String
            Get
                Return ResourceManager.GetString("P6362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6363() As String
            Get
                Return ResourceManager.GetString("P6363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6364() As String
            Get
                Return ResourceManager.GetString("P6364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6365() As String
            Get
                Return ResourceManager.GetString("P6365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6366() As String
            Get
                Return ResourceManager.GetString("P6366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6367() As String
            Get
                Return ResourceManager.GetString("P6367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6368() As String
            Get
                Return ResourceManager.GetString("P6368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6369() As String
            Get
                Return ResourceManager.GetString("P6369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P637() As String
            Get
                Return ResourceManager.GetString("P637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6370() As String
            Get
                Return ResourceManager.GetString("P6370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6371() As String
            Get
                Return ResourceManager.GetString("P6371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6372() As String
            Get
                Return ResourceManager.GetString("P6372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6373() As String
            Get
                Return ResourceManager.GetString("P6373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6374() As String
            Get
                Return ResourceManager.GetString("P6374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6375() As String
            Get
                Return ResourceManager.GetString("P6375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6376() As String
            Get
                Return ResourceManager.GetString("P6376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6377() As String
            Get
                Return ResourceManager.GetString("P6377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6378() As String
            Get
                Return ResourceManager.GetString("P6378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6379() As String
            Get
                Return ResourceManager.GetString("P6379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P638() As String
            Get
                Return ResourceManager.GetString("P638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6380() As String
            Get
                Return ResourceManager.GetString("P6380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6381() As String
            Get
                Return ResourceManager.GetString("P6381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6382() As String
            Get
                Return ResourceManager.GetString("P6382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6383() As String
            Get
                Return ResourceManager.GetString("P6383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6384() As String
            Get
                Return ResourceManager.GetString("P6384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6385() As String
            Get
                Return ResourceManager.GetString("P6385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6386() As String
            Get
                Return ResourceManager.GetString("P6386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6387() As String
            Get
                Return ResourceManager.GetString("P6387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6388() As String
            Get
                Return ResourceManager.GetString("P6388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6389() As String
            Get
                Return ResourceManager.GetString("P6389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P639() As String
            Get
                Return ResourceManager.GetString("P639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6390() As String
            Get
                Return ResourceManager.GetString("P6390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6391() As String
            Get
                Return ResourceManager.GetString("P6391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6392() As String
            Get
                Return ResourceManager.GetString("P6392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6393() As String
            Get
                Return ResourceManager.GetString("P6393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6394() As String
            Get
                Return ResourceManager.GetString("P6394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6395() As String
            Get
                Return ResourceManager.GetString("P6395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6396() As String
            Get
                Return ResourceManager.GetString("P6396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6397() As String
            Get
                Return ResourceManager.GetString("P6397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6398() As String
            Get
                Return ResourceManager.GetString("P6398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6399() As String
            Get
                Return ResourceManager.GetString("P6399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P64() As String
            Get
                Return ResourceManager.GetString("P64", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P640() As String
            Get
                Return ResourceManager.GetString("P640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6400() As String
            Get
                Return ResourceManager.GetString("P6400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6401() As String
            Get
                Return ResourceManager.GetString("P6401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6402() As String
            Get
                Return ResourceManager.GetString("P6402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6403() As String
            Get
                Return ResourceManager.GetString("P6403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6404() As String
            Get
                Return ResourceManager.GetString("P6404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6405() As String
            Get
                Return ResourceManager.GetString("P6405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6406() As String
            Get
                Return ResourceManager.GetString("P6406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6407() As String
            Get
                Return ResourceManager.GetString("P6407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6408() As String
            Get
                Return ResourceManager.GetString("P6408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6409() As String
            Get
                Return ResourceManager.GetString("P6409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P641() As String
            Get
                Return ResourceManager.GetString("P641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6410() As String
            Get
                Return ResourceManager.GetString("P6410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6411() As String
            Get
                Return ResourceManager.GetString("P6411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6412() As String
            Get
                Return ResourceManager.GetString("P6412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6413() As String
            Get
                Return ResourceManager.GetString("P6413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6414() As String
            Get
                Return ResourceManager.GetString("P6414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6415() As String
            Get
                Return ResourceManager.GetString("P6415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6416() As String
            Get
                Return ResourceManager.GetString("P6416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6417() As String
            Get
                Return ResourceManager.GetString("P6417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6418() As String
            Get
                Return ResourceManager.GetString("P6418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6419() As String
            Get
                Return ResourceManager.GetString("P6419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P642() As String
            Get
                Return ResourceManager.GetString("P642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6420() As String
            Get
                Return ResourceManager.GetString("P6420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6421() As String
            Get
                Return ResourceManager.GetString("P6421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6422() As String
            Get
                Return ResourceManager.GetString("P6422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6423() As String
            Get
                Return ResourceManager.GetString("P6423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6424() As String
            Get
                Return ResourceManager.GetString("P6424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6425() As String
            Get
                Return ResourceManager.GetString("P6425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6426() As String
            Get
                Return ResourceManager.GetString("P6426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6427() As String
            Get
                Return ResourceManager.GetString("P6427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6428() As String
            Get
                Return ResourceManager.GetString("P6428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6429() As String
            Get
                Return ResourceManager.GetString("P6429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P643() As String
            Get
                Return ResourceManager.GetString("P643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6430() As String
            Get
                Return ResourceManager.GetString("P6430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6431() As String
            Get
                Return ResourceManager.GetString("P6431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6432() As String
            Get
                Return ResourceManager.GetString("P6432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6433() As String
            Get
                Return ResourceManager.GetString("P6433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6434() As String
            Get
                Return ResourceManager.GetString("P6434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6435() As String
            Get
                Return ResourceManager.GetString("P6435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6436() As String
            Get
                Return ResourceManager.GetString("P6436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6437() As String
            Get
                Return ResourceManager.GetString("P6437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6438() As String
            Get
                Return ResourceManager.GetString("P6438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6439() As String
            Get
                Return ResourceManager.GetString("P6439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P644() As String
            Get
                Return ResourceManager.GetString("P644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6440() As String
            Get
                Return ResourceManager.GetString("P6440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6441() As String
            Get
                Return ResourceManager.GetString("P6441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6442() As String
            Get
                Return ResourceManager.GetString("P6442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6443() As String
            Get
                Return ResourceManager.GetString("P6443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6444() As String
            Get
                Return ResourceManager.GetString("P6444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6445() As String
            Get
                Return ResourceManager.GetString("P6445", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
