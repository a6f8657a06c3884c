Option Strict On
Option Explicit On


Namespace My.Resources
    
    Partial Friend Class ResourceEN
        
        Friend Shared ReadOnly Property P11535() As String
            Get
                Return ResourceManager.GetString("P11535", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11536() As String
            Get
                Return ResourceManager.GetString("P11536", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11537() As String
            Get
                Return ResourceManager.GetString("P11537", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11538() As String
            Get
                Return ResourceManager.GetString("P11538", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11539() As String
            Get
                Return ResourceManager.GetString("P11539", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1154() As String
            Get
                Return ResourceManager.GetString("P1154", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11540() As String
            Get
                Return ResourceManager.GetString("P11540", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11541() As String
            Get
                Return ResourceManager.GetString("P11541", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11542() As String
            Get
                Return ResourceManager.GetString("P11542", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11543() As String
            Get
                Return ResourceManager.GetString("P11543", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11544() As String
            Get
                Return ResourceManager.GetString("P11544", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11545() As String
            Get
                Return ResourceManager.GetString("P11545", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11546() As String
            Get
                Return ResourceManager.GetString("P11546", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11547() As String
            Get
                Return ResourceManager.GetString("P11547", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11548() As String
            Get
                Return ResourceManager.GetString("P11548", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11549() As String
            Get
                Return ResourceManager.GetString("P11549", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1155() As String
            Get
                Return ResourceManager.GetString("P1155", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11550() As String
            Get
                Return ResourceManager.GetString("P11550", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11551() As String
            Get
                Return ResourceManager.GetString("P11551", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11552() As String
            Get
                Return ResourceManager.GetString("P11552", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11553() As String
            Get
                Return ResourceManager.GetString("P11553", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11554() As String
            Get
                Return ResourceManager.GetString("P11554", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11555() As String
            Get
                Return ResourceManager.GetString("P11555", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11556() As String
            Get
                Return ResourceManager.GetString("P11556", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11557() As String
            Get
                Return ResourceManager.GetString("P11557", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11558() As String
            Get
                Return ResourceManager.GetString("P11558", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11559() As String
            Get
                Return ResourceManager.GetString("P11559", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1156() As String
            Get
                Return ResourceManager.GetString("P1156", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11560() As String
            Get
                Return ResourceManager.GetString("P11560", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11561() As String
            Get
                Return ResourceManager.GetString("P11561", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11562() As String
            Get
                Return ResourceManager.GetString("P11562", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11563() As String
            Get
                Return ResourceManager.GetString("P11563", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11564() As String
            Get
                Return ResourceManager.GetString("P11564", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11565() As String
            Get
                Return ResourceManager.GetString("P11565", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11566() As String
            Get
                Return ResourceManager.GetString("P11566", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11567() As String
            Get
                Return ResourceManager.GetString("P11567", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11568() As String
            Get
                Return ResourceManager.GetString("P11568", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11569() As String
            Get
                Return ResourceManager.GetString("P11569", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1157() As String
            Get
                Return ResourceManager.GetString("P1157", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11570() As String
            Get
                Return ResourceManager.GetString("P11570", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11571() As String
            Get
                Return ResourceManager.GetString("P11571", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11572() As String
            Get
                Return ResourceManager.GetString("P11572", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11573() As String
            Get
                Return ResourceManager.GetString("P11573", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11574() As String
            Get
                Return ResourceManager.GetString("P11574", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11575() As String
            Get
                Return ResourceManager.GetString("P11575", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11576() As String
            Get
                Return ResourceManager.GetString("P11576", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11577() As String
            Get
                Return ResourceManager.GetString("P11577", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11578() As String
            Get
                Return ResourceManager.GetString("P11578", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11579() As String
            Get
                Return ResourceManager.GetString("P11579", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1158() As String
            Get
                Return ResourceManager.GetString("P1158", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11580() As String
            Get
                Return ResourceManager.GetString("P11580", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11581() As String
            Get
                Return ResourceManager.GetString("P11581", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11582() As String
            Get
                Return ResourceManager.GetString("P11582", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11583() As String
            Get
                Return ResourceManager.GetString("P11583", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11584() As String
            Get
                Return ResourceManager.GetString("P11584", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11585() As String
            Get
                Return ResourceManager.GetString("P11585", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11586() As String
            Get
                Return ResourceManager.GetString("P11586", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11587() As String
            Get
                Return ResourceManager.GetString("P11587", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11588() As String
            Get
                Return ResourceManager.GetString("P11588", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11589() As String
            Get
                Return ResourceManager.GetString("P11589", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1159() As String
            Get
                Return ResourceManager.GetString("P1159", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11590() As String
            Get
                Return ResourceManager.GetString("P11590", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11591() As String
            Get
                Return ResourceManager.GetString("P11591", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11592() As String
            Get
                Return ResourceManager.GetString("P11592", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11593() As String
            Get
                Return ResourceManager.GetString("P11593", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11594() As String
            Get
                Return ResourceManager.GetString("P11594", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11595() As String
            Get
                Return ResourceManager.GetString("P11595", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11596() As String
            Get
                Return ResourceManager.GetString("P11596", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11597() As String
            Get
                Return ResourceManager.GetString("P11597", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11598() As String
            Get
                Return ResourceManager.GetString("P11598", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11599() As String
            Get
                Return ResourceManager.GetString("P11599", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P116() As String
            Get
                Return ResourceManager.GetString("P116", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1160() As String
            Get
                Return ResourceManager.GetString("P1160", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11600() As String
            Get
                Return ResourceManager.GetString("P11600", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11601() As String
            Get
                Return ResourceManager.GetString("P11601", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11602() As String
            Get
                Return ResourceManager.GetString("P11602", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11603() As String
            Get
                Return ResourceManager.GetString("P11603", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11604() As String
            Get
                Return ResourceManager.GetString("P11604", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11605() As String
            Get
                Return ResourceManager.GetString("P11605", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11606() As String
            Get
                Return ResourceManager.GetString("P11606", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11607() As String
            Get
                Return ResourceManager.GetString("P11607", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11608() As String
            Get
                Return ResourceManager.GetString("P11608", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11609() As String
            Get
                Return ResourceManager.GetString("P11609", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1161() As String
            Get
                Return ResourceManager.GetString("P1161", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11610() As String
            Get
                Return ResourceManager.GetString("P11610", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11611() As String
            Get
                Return ResourceManager.GetString("P11611", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11612() As String
            Get
                Return ResourceManager.GetString("P11612", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11613() As String
            Get
                Return ResourceManager.GetString("P11613", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11614() As String
            Get
                Return ResourceManager.GetString("P11614", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11615() As String
            Get
                Return ResourceManager.GetString("P11615", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11616() As String
            Get
                Return ResourceManager.GetString("P11616", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11617() As String
            Get
                Return ResourceManager.GetString("P11617", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11618() As String
            Get
                Return ResourceManager.GetString("P11618", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11619() As String
            Get
                Return ResourceManager.GetString("P11619", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1162() As String
            Get
                Return ResourceManager.GetString("P1162", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11620() As String
            Get
                Return ResourceManager.GetString("P11620", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11621() As String
            Get
                Return ResourceManager.GetString("P11621", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11622() As String
            Get
                Return ResourceManager.GetString("P11622", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11623() As String
            Get
                Return ResourceManager.GetString("P11623", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11624() As String
            Get
                Return ResourceManager.GetString("P11624", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11625() As String
            Get
                Return ResourceManager.GetString("P11625", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11626() As String
            Get
                Return ResourceManager.GetString("P11626", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11627() As String
            Get
                Return ResourceManager.GetString("P11627", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11628() As String
            Get
                Return ResourceManager.GetString("P11628", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11629() As String
            Get
                Return ResourceManager.GetString("P11629", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1163() As String
            Get
                Return ResourceManager.GetString("P1163", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11630() As String
            Get
                Return ResourceManager.GetString("P11630", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11631() As String
            Get
                Return ResourceManager.GetString("P11631", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11632() As String
            Get
                Return ResourceManager.GetString("P11632", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11633() As String
            Get
                Return ResourceManager.GetString("P11633", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11634() As String
            Get
                Return ResourceManager.GetString("P11634", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11635() As String
            Get
                Return ResourceManager.GetString("P11635", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11636() As String
            Get
                Return ResourceManager.GetString("P11636", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11637() As String
            Get
                Return ResourceManager.GetString("P11637", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11638() As String
            Get
                Return ResourceManager.GetString("P11638", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11639() As String
            Get
                Return ResourceManager.GetString("P11639", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1164() As String
            Get
                Return ResourceManager.GetString("P1164", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11640() As String
            Get
                Return ResourceManager.GetString("P11640", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11641() As String
            Get
                Return ResourceManager.GetString("P11641", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11642() As String
            Get
                Return ResourceManager.GetString("P11642", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11643() As String
            Get
                Return ResourceManager.GetString("P11643", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11644() As String
            Get
                Return ResourceManager.GetString("P11644", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11645() As String
            Get
                Return ResourceManager.GetString("P11645", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11646() As String
            Get
                Return ResourceManager.GetString("P11646", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11647() As String
            Get
                Return ResourceManager.GetString("P11647", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11648() As String
            Get
                Return ResourceManager.GetString("P11648", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11649() As String
            Get
                Return ResourceManager.GetString("P11649", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1165() As String
            Get
                Return ResourceManager.GetString("P1165", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11650() As String
            Get
                Return ResourceManager.GetString("P11650", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11651() As String
            Get
                Return ResourceManager.GetString("P11651", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11652() As String
            Get
                Return ResourceManager.GetString("P11652", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11653() As String
            Get
                Return ResourceManager.GetString("P11653", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11654() As String
            Get
                Return ResourceManager.GetString("P11654", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11655() As String
            Get
                Return ResourceManager.GetString("P11655", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11656() As String
            Get
                Return ResourceManager.GetString("P11656", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11657() As String
            Get
                Return ResourceManager.GetString("P11657", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11658() As String
            Get
                Return ResourceManager.GetString("P11658", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11659() As String
            Get
                Return ResourceManager.GetString("P11659", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1166() As String
            Get
                Return ResourceManager.GetString("P1166", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11660() As String
            Get
                Return ResourceManager.GetString("P11660", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11661() As String
            Get
                Return ResourceManager.GetString("P11661", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11662() As String
            Get
                Return ResourceManager.GetString("P11662", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11663() As String
            Get
                Return ResourceManager.GetString("P11663", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11664() As String
            Get
                Return ResourceManager.GetString("P11664", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11665() As String
            Get
                Return ResourceManager.GetString("P11665", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11666() As String
            Get
                Return ResourceManager.GetString("P11666", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11667() As String
            Get
                Return ResourceManager.GetString("P11667", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11668() As String
            Get
                Return ResourceManager.GetString("P11668", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11669() As String
            Get
                Return ResourceManager.GetString("P11669", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1167() As String
            Get
                Return ResourceManager.GetString("P1167", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11670() As String
            Get
                Return ResourceManager.GetString("P11670", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11671() As String
            Get
                Return ResourceManager.GetString("P11671", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11672() As String
            Get
                Return ResourceManager.GetString("P11672", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11673() As String
            Get
                Return ResourceManager.GetString("P11673", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11674() As String
            Get
                Return ResourceManager.GetString("P11674", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11675() As String
            Get
                Return ResourceManager.GetString("P11675", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11676() As String
            Get
                Return ResourceManager.GetString("P11676", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11677() As String
            Get
                Return ResourceManager.GetString("P11677", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11678() As String
            Get
                Return ResourceManager.GetString("P11678", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11679() As String
            Get
                Return ResourceManager.GetString("P11679", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1168() As String
            Get
                Return ResourceManager.GetString("P1168", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11680() As String
            Get
                Return ResourceManager.GetString("P11680", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11681() As String
            Get
                Return ResourceManager.GetString("P11681", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11682() As String
            Get
                Return ResourceManager.GetString("P11682", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11683() As String
            Get
                Return ResourceManager.GetString("P11683", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11684() As String
            Get
                Return ResourceManager.GetString("P11684", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11685() As String
            Get
                Return ResourceManager.GetString("P11685", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11686() As String
            Get
                Return ResourceManager.GetString("P11686", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11687() As String
            Get
                Return ResourceManager.GetString("P11687", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11688() As String
            Get
                Return ResourceManager.GetString("P11688", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11689() As String
            Get
                Return ResourceManager.GetString("P11689", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1169() As String
            Get
                Return ResourceManager.GetString("P1169", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11690() As String
            Get
                Return ResourceManager.GetString("P11690", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11691() As String
            Get
                Return ResourceManager.GetString("P11691", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11692() As String
            Get
                Return ResourceManager.GetString("P11692", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11693() As String
            Get
                Return ResourceManager.GetString("P11693", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11694() As String
            Get
                Return ResourceManager.GetString("P11694", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11695() As String
            Get
                Return ResourceManager.GetString("P11695", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11696() As String
            Get
                Return ResourceManager.GetString("P11696", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11697() As String
            Get
                Return ResourceManager.GetString("P11697", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11698() As String
            Get
                Return ResourceManager.GetString("P11698", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11699() As String
            Get
                Return ResourceManager.GetString("P11699", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P117() As String
            Get
                Return ResourceManager.GetString("P117", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1170() As String
            Get
                Return ResourceManager.GetString("P1170", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11700() As String
            Get
                Return ResourceManager.GetString("P11700", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11701() As String
            Get
                Return ResourceManager.GetString("P11701", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11702() As String
            Get
                Return ResourceManager.GetString("P11702", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11703() As String
            Get
                Return ResourceManager.GetString("P11703", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11704() As String
            Get
                Return ResourceManager.GetString("P11704", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11705() As String
            Get
                Return ResourceManager.GetString("P11705", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11706() As String
            Get
                Return ResourceManager.GetString("P11706", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11707() As String
            Get
                Return ResourceManager.GetString("P11707", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11708() As String
            Get
                Return ResourceManager.GetString("P11708", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11709() As String
            Get
                Return ResourceManager.GetString("P11709", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1171() As String
            Get
                Return ResourceManager.GetString("P1171", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11710() As String
            Get
                Return ResourceManager.GetString("P11710", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11711() As String
            Get
                Return ResourceManager.GetString("P11711", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11712() As String
            Get
                Return ResourceManager.GetString("P11712", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11713() As String
            Get
                Return ResourceManager.GetString("P11713", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11714() As String
            Get
                Return ResourceManager.GetString("P11714", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11715() As String
            Get
                Return ResourceManager.GetString("P11715", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11716() As String
            Get
                Return ResourceManager.GetString("P11716", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11717() As String
            Get
                Return ResourceManager.GetString("P11717", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11718() As String
            Get
                Return ResourceManager.GetString("P11718", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11719() As String
            Get
                Return ResourceManager.GetString("P11719", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1172() As String
            Get
                Return ResourceManager.GetString("P1172", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11720() As String
            Get
                Return ResourceManager.GetString("P11720", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11721() As String
            Get
                Return ResourceManager.GetString("P11721", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11722() As String
            Get
                Return ResourceManager.GetString("P11722", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11723() As String
            Get
                Return ResourceManager.GetString("P11723", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11724() As String
            Get
                Return ResourceManager.GetString("P11724", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11725() As String
            Get
                Return ResourceManager.GetString("P11725", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11726() As String
            Get
                Return ResourceManager.GetString("P11726", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11727() As String
            Get
                Return ResourceManager.GetString("P11727", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11728() As String
            Get
                Return ResourceManager.GetString("P11728", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11729() As String
            Get
                Return ResourceManager.GetString("P11729", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1173() As String
            Get
                Return ResourceManager.GetString("P1173", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11730() As String
            Get
                Return ResourceManager.GetString("P11730", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11731() As String
            Get
                Return ResourceManager.GetString("P11731", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11732() As String
            Get
                Return ResourceManager.GetString("P11732", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11733() As String
            Get
                Return ResourceManager.GetString("P11733", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11734() As String
            Get
                Return ResourceManager.GetString("P11734", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11735() As String
            Get
                Return ResourceManager.GetString("P11735", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11736() As String
            Get
                Return ResourceManager.GetString("P11736", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11737() As String
            Get
                Return ResourceManager.GetString("P11737", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11738() As String
            Get
                Return ResourceManager.GetString("P11738", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11739() As String
            Get
                Return ResourceManager.GetString("P11739", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1174() As String
            Get
                Return ResourceManager.GetString("P1174", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11740() As String
            Get
                Return ResourceManager.GetString("P11740", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11741() As String
            Get
                Return ResourceManager.GetString("P11741", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11742() As String
            Get
                Return ResourceManager.GetString("P11742", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11743() As String
            Get
                Return ResourceManager.GetString("P11743", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11744() As String
            Get
                Return ResourceManager.GetString("P11744", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11745() As String
            Get
                Return ResourceManager.GetString("P11745", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11746() As String
            Get
                Return ResourceManager.GetString("P11746", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11747() As String
            Get
                Return ResourceManager.GetString("P11747", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11748() As String
            Get
                Return ResourceManager.GetString("P11748", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11749() As String
            Get
                Return ResourceManager.GetString("P11749", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1175() As String
            Get
                Return ResourceManager.GetString("P1175", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11750() As String
            Get
                Return ResourceManager.GetString("P11750", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11751() As String
            Get
                Return ResourceManager.GetString("P11751", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11752() As String
            Get
                Return ResourceManager.GetString("P11752", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11753() As String
            Get
                Return ResourceManager.GetString("P11753", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11754() As String
            Get
                Return ResourceManager.GetString("P11754", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11755() As String
            Get
                Return ResourceManager.GetString("P11755", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11756() As String
            Get
                Return ResourceManager.GetString("P11756", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11757() As String
            Get
                Return ResourceManager.GetString("P11757", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11758() As String
            Get
                Return ResourceManager.GetString("P11758", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11759() As String
            Get
                Return ResourceManager.GetString("P11759", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1176() As String
            Get
                Return ResourceManager.GetString("P1176", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11760() As String
            Get
                Return ResourceManager.GetString("P11760", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11761() As String
            Get
                Return ResourceManager.GetString("P11761", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11762() As String
            Get
                Return ResourceManager.GetString("P11762", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11763() As String
            Get
                Return ResourceManager.GetString("P11763", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11764() As String
            Get
                Return ResourceManager.GetString("P11764", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11765() As String
            Get
                Return ResourceManager.GetString("P11765", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11766() As String
            Get
                Return ResourceManager.GetString("P11766", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11767() As String
            Get
                Return ResourceManager.GetString("P11767", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11768() As String
            Get
                Return ResourceManager.GetString("P11768", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11769() As String
            Get
                Return ResourceManager.GetString("P11769", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1177() As String
            Get
                Return ResourceManager.GetString("P1177", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11770() As String
            Get
                Return ResourceManager.GetString("P11770", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11771() As String
            Get
                Return ResourceManager.GetString("P11771", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11772() As String
            Get
                Return ResourceManager.GetString("P11772", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11773() As String
            Get
                Return ResourceManager.GetString("P11773", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11774() As String
            Get
                Return ResourceManager.GetString("P11774", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11775() As String
            Get
                Return ResourceManager.GetString("P11775", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11776() As String
            Get
                Return ResourceManager.GetString("P11776", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11777() As String
            Get
                Return ResourceManager.GetString("P11777", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11778() As String
            Get
                Return ResourceManager.GetString("P11778", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11779() As String
            Get
                Return ResourceManager.GetString("P11779", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1178() As String
            Get
                Return ResourceManager.GetString("P1178", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11780() As String
            Get
                Return ResourceManager.GetString("P11780", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11781() As String
            Get
                Return ResourceManager.GetString("P11781", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11782() As String
            Get
                Return ResourceManager.GetString("P11782", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11783() As String
            Get
                Return ResourceManager.GetString("P11783", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11784() As String
            Get
                Return ResourceManager.GetString("P11784", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11785() As String
            Get
                Return ResourceManager.GetString("P11785", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11786() As String
            Get
                Return ResourceManager.GetString("P11786", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11787() As String
            Get
                Return ResourceManager.GetString("P11787", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11788() As String
            Get
                Return ResourceManager.GetString("P11788", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11789() As String
            Get
                Return ResourceManager.GetString("P11789", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1179() As String
            Get
                Return ResourceManager.GetString("P1179", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11790() As String
            Get
                Return ResourceManager.GetString("P11790", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11791() As String
            Get
                Return ResourceManager.GetString("P11791", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P11792() As String
            Get
                Return ResourceManager.GetString("P11792", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
