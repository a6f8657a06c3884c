Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Friend Class ResourcePT
        
        Friend Shared ReadOnly Property P13852() As String
            Get
                Return ResourceManager.GetString("P13852", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13853() As String
            Get
                Return ResourceManager.GetString("P13853", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13854() As String
            Get
                Return ResourceManager.GetString("P13854", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13855() As String
            Get
                Return ResourceManager.GetString("P13855", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13856() As String
            Get
                Return ResourceManager.GetString("P13856", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13857() As String
            Get
                Return ResourceManager.GetString("P13857", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13858() As String
            Get
                Return ResourceManager.GetString("P13858", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13859() As String
            Get
                Return ResourceManager.GetString("P13859", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1386() As String
            Get
                Return ResourceManager.GetString("P1386", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13860() As String
            Get
                Return ResourceManager.GetString("P13860", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13861() As String
            Get
                Return ResourceManager.GetString("P13861", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13862() As String
            Get
                Return ResourceManager.GetString("P13862", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13863() As String
            Get
                Return ResourceManager.GetString("P13863", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13864() As String
            Get
                Return ResourceManager.GetString("P13864", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13865() As String
            Get
                Return ResourceManager.GetString("P13865", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13866() As String
            Get
                Return ResourceManager.GetString("P13866", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13867() As String
            Get
                Return ResourceManager.GetString("P13867", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13868() As String
            Get
                Return ResourceManager.GetString("P13868", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13869() As String
            Get
                Return ResourceManager.GetString("P13869", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1387() As String
            Get
                Return ResourceManager.GetString("P1387", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13870() As String
            Get
                Return ResourceManager.GetString("P13870", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13871() As String
            Get
                Return ResourceManager.GetString("P13871", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13872() As String
            Get
                Return ResourceManager.GetString("P13872", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13873() As String
            Get
                Return ResourceManager.GetString("P13873", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13874() As String
            Get
                Return ResourceManager.GetString("P13874", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13875() As String
            Get
                Return ResourceManager.GetString("P13875", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13876() As String
            Get
                Return ResourceManager.GetString("P13876", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13877() As String
            Get
                Return ResourceManager.GetString("P13877", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13878() As String
            Get
                Return ResourceManager.GetString("P13878", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13879() As String
            Get
                Return ResourceManager.GetString("P13879", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1388() As String
            Get
                Return ResourceManager.GetString("P1388", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13880() As String
            Get
                Return ResourceManager.GetString("P13880", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13881() As String
            Get
                Return ResourceManager.GetString("P13881", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13882() As String
            Get
                Return ResourceManager.GetString("P13882", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13883() As String
            Get
                Return ResourceManager.GetString("P13883", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13884() As String
            Get
                Return ResourceManager.GetString("P13884", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13885() As String
            Get
                Return ResourceManager.GetString("P13885", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13886() As String
            Get
                Return ResourceManager.GetString("P13886", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13887() As String
            Get
                Return ResourceManager.GetString("P13887", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13888() As String
            Get
                Return ResourceManager.GetString("P13888", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13889() As String
            Get
                Return ResourceManager.GetString("P13889", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1389() As String
            Get
                Return ResourceManager.GetString("P1389", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13890() As String
            Get
                Return ResourceManager.GetString("P13890", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13891() As String
            Get
                Return ResourceManager.GetString("P13891", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13892() As String
            Get
                Return ResourceManager.GetString("P13892", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13893() As String
            Get
                Return ResourceManager.GetString("P13893", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13894() As String
            Get
                Return ResourceManager.GetString("P13894", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13895() As String
            Get
                Return ResourceManager.GetString("P13895", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13896() As String
            Get
                Return ResourceManager.GetString("P13896", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13897() As String
            Get
                Return ResourceManager.GetString("P13897", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13898() As String
            Get
                Return ResourceManager.GetString("P13898", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13899() As String
            Get
                Return ResourceManager.GetString("P13899", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P139() As String
            Get
                Return ResourceManager.GetString("P139", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1390() As String
            Get
                Return ResourceManager.GetString("P1390", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13900() As String
            Get
                Return ResourceManager.GetString("P13900", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13901() As String
            Get
                Return ResourceManager.GetString("P13901", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13902() As String
            Get
                Return ResourceManager.GetString("P13902", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13903() As String
            Get
                Return ResourceManager.GetString("P13903", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13904() As String
            Get
                Return ResourceManager.GetString("P13904", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13905() As String
            Get
                Return ResourceManager.GetString("P13905", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13906() As String
            Get
                Return ResourceManager.GetString("P13906", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13907() As String
            Get
                Return ResourceManager.GetString("P13907", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13908() As String
            Get
                Return ResourceManager.GetString("P13908", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13909() As String
            Get
                Return ResourceManager.GetString("P13909", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1391() As String
            Get
                Return ResourceManager.GetString("P1391", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13910() As String
            Get
                Return ResourceManager.GetString("P13910", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13911() As String
            Get
                Return ResourceManager.GetString("P13911", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13912() As String
            Get
                Return ResourceManager.GetString("P13912", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13913() As String
            Get
                Return ResourceManager.GetString("P13913", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13914() As String
            Get
                Return ResourceManager.GetString("P13914", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13915() As String
            Get
                Return ResourceManager.GetString("P13915", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13916() As String
            Get
                Return ResourceManager.GetString("P13916", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13917() As String
            Get
                Return ResourceManager.GetString("P13917", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13918() As String
            Get
                Return ResourceManager.GetString("P13918", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13919() As String
            Get
                Return ResourceManager.GetString("P13919", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1392() As String
            Get
                Return ResourceManager.GetString("P1392", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13920() As String
            Get
                Return ResourceManager.GetString("P13920", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13921() As String
            Get
                Return ResourceManager.GetString("P13921", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13922() As String
            Get
                Return ResourceManager.GetString("P13922", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13923() As String
            Get
                Return ResourceManager.GetString("P13923", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13924() As String
            Get
                Return ResourceManager.GetString("P13924", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13925() As String
            Get
                Return ResourceManager.GetString("P13925", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13926() As String
            Get
                Return ResourceManager.GetString("P13926", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13927() As String
            Get
                Return ResourceManager.GetString("P13927", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13928() As String
            Get
                Return ResourceManager.GetString("P13928", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13929() As String
            Get
                Return ResourceManager.GetString("P13929", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1393() As String
            Get
                Return ResourceManager.GetString("P1393", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13930() As String
            Get
                Return ResourceManager.GetString("P13930", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13931() As String
            Get
                Return ResourceManager.GetString("P13931", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13932() As String
            Get
                Return ResourceManager.GetString("P13932", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13933() As String
            Get
                Return ResourceManager.GetString("P13933", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13934() As String
            Get
                Return ResourceManager.GetString("P13934", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13935() As String
            Get
                Return ResourceManager.GetString("P13935", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13936() As String
            Get
                Return ResourceManager.GetString("P13936", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13937() As String
            Get
                Return ResourceManager.GetString("P13937", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13938() As String
            Get
                Return ResourceManager.GetString("P13938", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13939() As String
            Get
                Return ResourceManager.GetString("P13939", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1394() As String
            Get
                Return ResourceManager.GetString("P1394", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13940() As String
            Get
                Return ResourceManager.GetString("P13940", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13941() As String
            Get
                Return ResourceManager.GetString("P13941", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13942() As String
            Get
                Return ResourceManager.GetString("P13942", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13943() As String
            Get
                Return ResourceManager.GetString("P13943", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13944() As String
            Get
                Return ResourceManager.GetString("P13944", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13945() As String
            Get
                Return ResourceManager.GetString("P13945", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13946() As String
            Get
                Return ResourceManager.GetString("P13946", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13947() As String
            Get
                Return ResourceManager.GetString("P13947", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13948() As String
            Get
                Return ResourceManager.GetString("P13948", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13949() As String
            Get
                Return ResourceManager.GetString("P13949", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1395() As String
            Get
                Return ResourceManager.GetString("P1395", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13950() As String
            Get
                Return ResourceManager.GetString("P13950", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13951() As String
            Get
                Return ResourceManager.GetString("P13951", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13952() As String
            Get
                Return ResourceManager.GetString("P13952", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13953() As String
            Get
                Return ResourceManager.GetString("P13953", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13954() As String
            Get
                Return ResourceManager.GetString("P13954", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13955() As String
            Get
                Return ResourceManager.GetString("P13955", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13956() As String
            Get
                Return ResourceManager.GetString("P13956", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13957() As String
            Get
                Return ResourceManager.GetString("P13957", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13958() As String
            Get
                Return ResourceManager.GetString("P13958", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13959() As String
            Get
                Return ResourceManager.GetString("P13959", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1396() As String
            Get
                Return ResourceManager.GetString("P1396", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13960() As String
            Get
                Return ResourceManager.GetString("P13960", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13961() As String
            Get
                Return ResourceManager.GetString("P13961", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13962() As String
            Get
                Return ResourceManager.GetString("P13962", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13963() As String
            Get
                Return ResourceManager.GetString("P13963", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13964() As String
            Get
                Return ResourceManager.GetString("P13964", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13965() As String
            Get
                Return ResourceManager.GetString("P13965", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13966() As String
            Get
                Return ResourceManager.GetString("P13966", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13967() As String
            Get
                Return ResourceManager.GetString("P13967", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13968() As String
            Get
                Return ResourceManager.GetString("P13968", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13969() As String
            Get
                Return ResourceManager.GetString("P13969", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1397() As String
            Get
                Return ResourceManager.GetString("P1397", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13970() As String
            Get
                Return ResourceManager.GetString("P13970", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13971() As String
            Get
                Return ResourceManager.GetString("P13971", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13972() As String
            Get
                Return ResourceManager.GetString("P13972", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13973() As String
            Get
                Return ResourceManager.GetString("P13973", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13974() As String
            Get
                Return ResourceManager.GetString("P13974", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13975() As String
            Get
                Return ResourceManager.GetString("P13975", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13976() As String
            Get
                Return ResourceManager.GetString("P13976", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13977() As String
            Get
                Return ResourceManager.GetString("P13977", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13978() As String
            Get
                Return ResourceManager.GetString("P13978", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13979() As String
            Get
                Return ResourceManager.GetString("P13979", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1398() As String
            Get
                Return ResourceManager.GetString("P1398", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13980() As String
            Get
                Return ResourceManager.GetString("P13980", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13981() As String
            Get
                Return ResourceManager.GetString("P13981", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13982() As String
            Get
                Return ResourceManager.GetString("P13982", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13983() As String
            Get
                Return ResourceManager.GetString("P13983", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13984() As String
            Get
                Return ResourceManager.GetString("P13984", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13985() As String
            Get
                Return ResourceManager.GetString("P13985", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13986() As String
            Get
                Return ResourceManager.GetString("P13986", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13987() As String
            Get
                Return ResourceManager.GetString("P13987", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13988() As String
            Get
                Return ResourceManager.GetString("P13988", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13989() As String
            Get
                Return ResourceManager.GetString("P13989", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1399() As String
            Get
                Return ResourceManager.GetString("P1399", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13990() As String
            Get
                Return ResourceManager.GetString("P13990", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13991() As String
            Get
                Return ResourceManager.GetString("P13991", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13992() As String
            Get
                Return ResourceManager.GetString("P13992", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13993() As String
            Get
                Return ResourceManager.GetString("P13993", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13994() As String
            Get
                Return ResourceManager.GetString("P13994", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13995() As String
            Get
                Return ResourceManager.GetString("P13995", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13996() As String
            Get
                Return ResourceManager.GetString("P13996", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13997() As String
            Get
                Return ResourceManager.GetString("P13997", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13998() As String
            Get
                Return ResourceManager.GetString("P13998", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13999() As String
            Get
                Return ResourceManager.GetString("P13999", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14() As String
            Get
                Return ResourceManager.GetString("P14", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P140() As String
            Get
                Return ResourceManager.GetString("P140", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1400() As String
            Get
                Return ResourceManager.GetString("P1400", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14000() As String
            Get
                Return ResourceManager.GetString("P14000", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14001() As String
            Get
                Return ResourceManager.GetString("P14001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14002() As String
            Get
                Return ResourceManager.GetString("P14002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14003() As String
            Get
                Return ResourceManager.GetString("P14003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14004() As String
            Get
                Return ResourceManager.GetString("P14004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14005() As String
            Get
                Return ResourceManager.GetString("P14005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14006() As String
            Get
                Return ResourceManager.GetString("P14006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14007() As String
            Get
                Return ResourceManager.GetString("P14007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14008() As String
            Get
                Return ResourceManager.GetString("P14008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14009() As String
            Get
                Return ResourceManager.GetString("P14009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1401() As String
            Get
                Return ResourceManager.GetString("P1401", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14010() As String
            Get
                Return ResourceManager.GetString("P14010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14011() As String
            Get
                Return ResourceManager.GetString("P14011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14012() As String
            Get
                Return ResourceManager.GetString("P14012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14013() As String
            Get
                Return ResourceManager.GetString("P14013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14014() As String
            Get
                Return ResourceManager.GetString("P14014", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14015() As String
            Get
                Return ResourceManager.GetString("P14015", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14016() As String
            Get
                Return ResourceManager.GetString("P14016", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14017() As String
            Get
                Return ResourceManager.GetString("P14017", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14018() As String
            Get
                Return ResourceManager.GetString("P14018", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14019() As String
            Get
                Return ResourceManager.GetString("P14019", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1402() As String
            Get
                Return ResourceManager.GetString("P1402", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14020() As String
            Get
                Return ResourceManager.GetString("P14020", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14021() As String
            Get
                Return ResourceManager.GetString("P14021", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14022() As String
            Get
                Return ResourceManager.GetString("P14022", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14023() As String
            Get
                Return ResourceManager.GetString("P14023", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14024() As String
            Get
                Return ResourceManager.GetString("P14024", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14025() As String
            Get
                Return ResourceManager.GetString("P14025", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14026() As String
            Get
                Return ResourceManager.GetString("P14026", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14027() As String
            Get
                Return ResourceManager.GetString("P14027", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14028() As String
            Get
                Return ResourceManager.GetString("P14028", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14029() As String
            Get
                Return ResourceManager.GetString("P14029", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1403() As String
            Get
                Return ResourceManager.GetString("P1403", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14030() As String
            Get
                Return ResourceManager.GetString("P14030", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14031() As String
            Get
                Return ResourceManager.GetString("P14031", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14032() As String
            Get
                Return ResourceManager.GetString("P14032", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14033() As String
            Get
                Return ResourceManager.GetString("P14033", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14034() As String
            Get
                Return ResourceManager.GetString("P14034", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14035() As String
            Get
                Return ResourceManager.GetString("P14035", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14036() As String
            Get
                Return ResourceManager.GetString("P14036", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P14037() As String
            Get
                Return ResourceManager.GetString("P14037", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1404() As String
            Get
                Return ResourceManager.GetString("P1404", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1405() As String
            Get
                Return ResourceManager.GetString("P1405", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1406() As String
            Get
                Return ResourceManager.GetString("P1406", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1407() As String
            Get
                Return ResourceManager.GetString("P1407", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1408() As String
            Get
                Return ResourceManager.GetString("P1408", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1409() As String
            Get
                Return ResourceManager.GetString("P1409", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P141() As String
            Get
                Return ResourceManager.GetString("P141", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1410() As String
            Get
                Return ResourceManager.GetString("P1410", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1411() As String
            Get
                Return ResourceManager.GetString("P1411", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1412() As String
            Get
                Return ResourceManager.GetString("P1412", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1413() As String
            Get
                Return ResourceManager.GetString("P1413", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1414() As String
            Get
                Return ResourceManager.GetString("P1414", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1415() As String
            Get
                Return ResourceManager.GetString("P1415", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1416() As String
            Get
                Return ResourceManager.GetString("P1416", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1417() As String
            Get
                Return ResourceManager.GetString("P1417", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1418() As String
            Get
                Return ResourceManager.GetString("P1418", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1419() As String
            Get
                Return ResourceManager.GetString("P1419", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P142() As String
            Get
                Return ResourceManager.GetString("P142", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1420() As String
            Get
                Return ResourceManager.GetString("P1420", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1421() As String
            Get
                Return ResourceManager.GetString("P1421", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1422() As String
            Get
                Return ResourceManager.GetString("P1422", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1423() As String
            Get
                Return ResourceManager.GetString("P1423", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1424() As String
            Get
                Return ResourceManager.GetString("P1424", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1425() As String
            Get
                Return ResourceManager.GetString("P1425", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1426() As String
            Get
                Return ResourceManager.GetString("P1426", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1427() As String
            Get
                Return ResourceManager.GetString("P1427", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1428() As String
            Get
                Return ResourceManager.GetString("P1428", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1429() As String
            Get
                Return ResourceManager.GetString("P1429", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P143() As String
            Get
                Return ResourceManager.GetString("P143", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1430() As String
            Get
                Return ResourceManager.GetString("P1430", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1431() As String
            Get
                Return ResourceManager.GetString("P1431", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1432() As String
            Get
                Return ResourceManager.GetString("P1432", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1433() As String
            Get
                Return ResourceManager.GetString("P1433", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1434() As String
            Get
                Return ResourceManager.GetString("P1434", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1435() As String
            Get
                Return ResourceManager.GetString("P1435", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1436() As String
            Get
                Return ResourceManager.GetString("P1436", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1437() As String
            Get
                Return ResourceManager.GetString("P1437", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1438() As String
            Get
                Return ResourceManager.GetString("P1438", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1439() As String
            Get
                Return ResourceManager.GetString("P1439", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P144() As String
            Get
                Return ResourceManager.GetString("P144", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1440() As String
            Get
                Return ResourceManager.GetString("P1440", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1441() As String
            Get
                Return ResourceManager.GetString("P1441", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1442() As String
            Get
                Return ResourceManager.GetString("P1442", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1443() As String
            Get
                Return ResourceManager.GetString("P1443", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1444() As String
            Get
                Return ResourceManager.GetString("P1444", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1445() As String
            Get
                Return ResourceManager.GetString("P1445", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1446() As String
            Get
                Return ResourceManager.GetString("P1446", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1447() As String
            Get
                Return ResourceManager.GetString("P1447", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1448() As String
            Get
                Return ResourceManager.GetString("P1448", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1449() As String
            Get
                Return ResourceManager.GetString("P1449", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P145() As String
            Get
                Return ResourceManager.GetString("P145", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1450() As String
            Get
                Return ResourceManager.GetString("P1450", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1451() As String
            Get
                Return ResourceManager.GetString("P1451", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1452() As String
            Get
                Return ResourceManager.GetString("P1452", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1453() As String
            Get
                Return ResourceManager.GetString("P1453", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1454() As String
            Get
                Return ResourceManager.GetString("P1454", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1455() As String
            Get
                Return ResourceManager.GetString("P1455", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1456() As String
            Get
                Return ResourceManager.GetString("P1456", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1457() As String
            Get
                Return ResourceManager.GetString("P1457", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1458() As String
            Get
                Return ResourceManager.GetString("P1458", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1459() As String
            Get
                Return ResourceManager.GetString("P1459", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P146() As String
            Get
                Return ResourceManager.GetString("P146", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1460() As String
            Get
                Return ResourceManager.GetString("P1460", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1461() As String
            Get
                Return ResourceManager.GetString("P1461", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1462() As String
            Get
                Return ResourceManager.GetString("P1462", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1463() As String
            Get
                Return ResourceManager.GetString("P1463", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1464() As String
            Get
                Return ResourceManager.GetString("P1464", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1465() As String
            Get
                Return ResourceManager.GetString("P1465", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1466() As String
            Get
                Return ResourceManager.GetString("P1466", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1467() As String
            Get
                Return ResourceManager.GetString("P1467", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1468() As String
            Get
                Return ResourceManager.GetString("P1468", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1469() As String
            Get
                Return ResourceManager.GetString("P1469", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P147() As String
            Get
                Return ResourceManager.GetString("P147", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1470() As String
            Get
                Return ResourceManager.GetString("P1470", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1471() As String
            Get
                Return ResourceManager.GetString("P1471", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1472() As String
            Get
                Return ResourceManager.GetString("P1472", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1473() As String
            Get
                Return ResourceManager.GetString("P1473", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1474() As String
            Get
                Return ResourceManager.GetString("P1474", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1475() As String
            Get
                Return ResourceManager.GetString("P1475", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
