Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P11793() As String
            Get
                Return ResourceManager.GetString("P11793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11794() As String
            Get
                Return ResourceManager.GetString("P11794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11795() As String
            Get
                Return ResourceManager.GetString("P11795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11796() As String
            Get
                Return ResourceManager.GetString("P11796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11797() As String
            Get
                Return ResourceManager.GetString("P11797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11798() As String
            Get
                Return ResourceManager.GetString("P11798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11799() As String
            Get
                Return ResourceManager.GetString("P11799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P118() As String
            Get
                Return ResourceManager.GetString("P118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1180() As String
            Get
                Return ResourceManager.GetString("P1180", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11800() As String
            Get
                Return ResourceManager.GetString("P11800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11801() As String
            Get
                Return ResourceManager.GetString("P11801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11802() As String
            Get
                Return ResourceManager.GetString("P11802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11803() As String
            Get
                Return ResourceManager.GetString("P11803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11804() As String
            Get
                Return ResourceManager.GetString("P11804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11805() As String
            Get
                Return ResourceManager.GetString("P11805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11806() As String
            Get
                Return ResourceManager.GetString("P11806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11807() As String
            Get
                Return ResourceManager.GetString("P11807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11808() As String
            Get
                Return ResourceManager.GetString("P11808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11809() As String
            Get
                Return ResourceManager.GetString("P11809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1181() As String
            Get
                Return ResourceManager.GetString("P1181", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11810() As String
            Get
                Return ResourceManager.GetString("P11810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11811() As String
            Get
                Return ResourceManager.GetString("P11811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11812() As String
            Get
                Return ResourceManager.GetString("P11812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11813() As String
            Get
                Return ResourceManager.GetString("P11813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11814() As String
            Get
                Return ResourceManager.GetString("P11814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11815() As String
            Get
                Return ResourceManager.GetString("P11815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11816() As String
            Get
                Return ResourceManager.GetString("P11816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11817() As String
            Get
                Return ResourceManager.GetString("P11817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11818() As String
            Get
                Return ResourceManager.GetString("P11818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11819() As String
            Get
                Return ResourceManager.GetString("P11819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1182() As String
            Get
                Return ResourceManager.GetString("P1182", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11820() As String
            Get
                Return ResourceManager.GetString("P11820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11821() As String
            Get
                Return ResourceManager.GetString("P11821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11822() As String
            Get
                Return ResourceManager.GetString("P11822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11823() As String
            Get
                Return ResourceManager.GetString("P11823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11824() As String
            Get
                Return ResourceManager.GetString("P11824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11825() As String
            Get
                Return ResourceManager.GetString("P11825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11826() As String
            Get
                Return ResourceManager.GetString("P11826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11827() As String
            Get
                Return ResourceManager.GetString("P11827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11828() As String
            Get
                Return ResourceManager.GetString("P11828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11829() As String
            Get
                Return ResourceManager.GetString("P11829", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1183() As String
            Get
                Return ResourceManager.GetString("P1183", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11830() As String
            Get
                Return ResourceManager.GetString("P11830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11831() As String
            Get
                Return ResourceManager.GetString("P11831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11832() As String
            Get
                Return ResourceManager.GetString("P11832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11833() As String
            Get
                Return ResourceManager.GetString("P11833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11834() As String
            Get
                Return ResourceManager.GetString("P11834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11835() As String
            Get
                Return ResourceManager.GetString("P11835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11836() As String
            Get
                Return ResourceManager.GetString("P11836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11837() As String
            Get
                Return ResourceManager.GetString("P11837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11838() As String
            Get
                Return ResourceManager.GetString("P11838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11839() As String
            Get
                Return ResourceManager.GetString("P11839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1184() As String
            Get
                Return ResourceManager.GetString("P1184", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11840() As String
            Get
                Return ResourceManager.GetString("P11840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11841() As String
            Get
                Return ResourceManager.GetString("P11841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11842() As String
            Get
                Return ResourceManager.GetString("P11842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11843() As String
            Get
                Return ResourceManager.GetString("P11843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11844() As String
            Get
                Return ResourceManager.GetString("P11844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11845() As String
            Get
                Return ResourceManager.GetString("P11845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11846() As String
            Get
                Return ResourceManager.GetString("P11846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11847() As String
            Get
                Return ResourceManager.GetString("P11847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11848() As String
            Get
                Return ResourceManager.GetString("P11848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11849() As String
            Get
                Return ResourceManager.GetString("P11849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1185() As String
            Get
                Return ResourceManager.GetString("P1185", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11850() As String
            Get
                Return ResourceManager.GetString("P11850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11851() As String
            Get
                Return ResourceManager.GetString("P11851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11852() As String
            Get
                Return ResourceManager.GetString("P11852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11853() As String
            Get
                Return ResourceManager.GetString("P11853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11854() As String
            Get
                Return ResourceManager.GetString("P11854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11855() As String
            Get
                Return ResourceManager.GetString("P11855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11856() As String
            Get
                Return ResourceManager.GetString("P11856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11857() As String
            Get
                Return ResourceManager.GetString("P11857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11858() As String
            Get
                Return ResourceManager.GetString("P11858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11859() As String
            Get
                Return ResourceManager.GetString("P11859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1186() As String
            Get
                Return ResourceManager.GetString("P1186", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11860() As String
            Get
                Return ResourceManager.GetString("P11860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11861() As String
            Get
                Return ResourceManager.GetString("P11861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11862() As String
            Get
                Return ResourceManager.GetString("P11862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11863() As String
            Get
                Return ResourceManager.GetString("P11863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11864() As String
            Get
                Return ResourceManager.GetString("P11864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11865() As String
            Get
                Return ResourceManager.GetString("P11865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11866() As String
            Get
                Return ResourceManager.GetString("P11866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11867() As String
            Get
                Return ResourceManager.GetString("P11867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11868() As String
            Get
                Return ResourceManager.GetString("P11868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11869() As String
            Get
                Return ResourceManager.GetString("P11869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1187() As String
            Get
                Return ResourceManager.GetString("P1187", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11870() As String
            Get
                Return ResourceManager.GetString("P11870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11871() As String
            Get
                Return ResourceManager.GetString("P11871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11872() As String
            Get
                Return ResourceManager.GetString("P11872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11873() As String
            Get
                Return ResourceManager.GetString("P11873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11874() As String
            Get
                Return ResourceManager.GetString("P11874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11875() As String
            Get
                Return ResourceManager.GetString("P11875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11876() As String
            Get
                Return ResourceManager.GetString("P11876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11877() As String
            Get
                Return ResourceManager.GetString("P11877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11878() As String
            Get
                Return ResourceManager.GetString("P11878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11879() As String
            Get
                Return ResourceManager.GetString("P11879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1188() As String
            Get
                Return ResourceManager.GetString("P1188", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11880() As String
            Get
                Return ResourceManager.GetString("P11880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11881() As String
            Get
                Return ResourceManager.GetString("P11881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11882() As String
            Get
                Return ResourceManager.GetString("P11882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11883() As String
            Get
                Return ResourceManager.GetString("P11883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11884() As String
            Get
                Return ResourceManager.GetString("P11884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11885() As String
            Get
                Return ResourceManager.GetString("P11885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11886() As String
            Get
                Return ResourceManager.GetString("P11886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11887() As String
            Get
                Return ResourceManager.GetString("P11887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11888() As String
            Get
                Return ResourceManager.GetString("P11888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11889() As String
            Get
                Return ResourceManager.GetString("P11889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1189() As String
            Get
                Return ResourceManager.GetString("P1189", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11890() As String
            Get
                Return ResourceManager.GetString("P11890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11891() As String
            Get
                Return ResourceManager.GetString("P11891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11892() As String
            Get
                Return ResourceManager.GetString("P11892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11893() As String
            Get
                Return ResourceManager.GetString("P11893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11894() As String
            Get
                Return ResourceManager.GetString("P11894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11895() As String
            Get
                Return ResourceManager.GetString("P11895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11896() As String
            Get
                Return ResourceManager.GetString("P11896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11897() As String
            Get
                Return ResourceManager.GetString("P11897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11898() As String
            Get
                Return ResourceManager.GetString("P11898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11899() As String
            Get
                Return ResourceManager.GetString("P11899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P119() As String
            Get
                Return ResourceManager.GetString("P119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1190() As String
            Get
                Return ResourceManager.GetString("P1190", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11900() As String
            Get
                Return ResourceManager.GetString("P11900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11901() As String
            Get
                Return ResourceManager.GetString("P11901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11902() As String
            Get
                Return ResourceManager.GetString("P11902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11903() As String
            Get
                Return ResourceManager.GetString("P11903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11904() As String
            Get
                Return ResourceManager.GetString("P11904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11905() As String
            Get
                Return ResourceManager.GetString("P11905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11906() As String
            Get
                Return ResourceManager.GetString("P11906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11907() As String
            Get
                Return ResourceManager.GetString("P11907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11908() As String
            Get
                Return ResourceManager.GetString("P11908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11909() As String
            Get
                Return ResourceManager.GetString("P11909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1191() As String
            Get
                Return ResourceManager.GetString("P1191", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11910() As String
            Get
                Return ResourceManager.GetString("P11910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11911() As String
            Get
                Return ResourceManager.GetString("P11911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11912() As String
            Get
                Return ResourceManager.GetString("P11912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11913() As String
            Get
                Return ResourceManager.GetString("P11913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11914() As String
            Get
                Return ResourceManager.GetString("P11914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11915() As String
            Get
                Return ResourceManager.GetString("P11915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11916() As String
            Get
                Return ResourceManager.GetString("P11916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11917() As String
            Get
                Return ResourceManager.GetString("P11917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11918() As String
            Get
                Return ResourceManager.GetString("P11918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11919() As String
            Get
                Return ResourceManager.GetString("P11919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1192() As String
            Get
                Return ResourceManager.GetString("P1192", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11920() As String
            Get
                Return ResourceManager.GetString("P11920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11921() As String
            Get
                Return ResourceManager.GetString("P11921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11922() As String
            Get
                Return ResourceManager.GetString("P11922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11923() As String
            Get
                Return ResourceManager.GetString("P11923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11924() As String
            Get
                Return ResourceManager.GetString("P11924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11925() As String
            Get
                Return ResourceManager.GetString("P11925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11926() As String
            Get
                Return ResourceManager.GetString("P11926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11927() As String
            Get
                Return ResourceManager.GetString("P11927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11928() As String
            Get
                Return ResourceManager.GetString("P11928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11929() As String
            Get
                Return ResourceManager.GetString("P11929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1193() As String
            Get
                Return ResourceManager.GetString("P1193", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11930() As String
            Get
                Return ResourceManager.GetString("P11930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11931() As String
            Get
                Return ResourceManager.GetString("P11931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11932() As String
            Get
                Return ResourceManager.GetString("P11932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11933() As String
            Get
                Return ResourceManager.GetString("P11933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11934() As String
            Get
                Return ResourceManager.GetString("P11934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11935() As String
            Get
                Return ResourceManager.GetString("P11935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11936() As String
            Get
                Return ResourceManager.GetString("P11936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11937() As String
            Get
                Return ResourceManager.GetString("P11937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11938() As String
            Get
                Return ResourceManager.GetString("P11938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11939() As String
            Get
                Return ResourceManager.GetString("P11939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1194() As String
            Get
                Return ResourceManager.GetString("P1194", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11940() As String
            Get
                Return ResourceManager.GetString("P11940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11941() As String
            Get
                Return ResourceManager.GetString("P11941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11942() As String
            Get
                Return ResourceManager.GetString("P11942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11943() As String
            Get
                Return ResourceManager.GetString("P11943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11944() As String
            Get
                Return ResourceManager.GetString("P11944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11945() As String
            Get
                Return ResourceManager.GetString("P11945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11946() As String
            Get
                Return ResourceManager.GetString("P11946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11947() As String
            Get
                Return ResourceManager.GetString("P11947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11948() As String
            Get
                Return ResourceManager.GetString("P11948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11949() As String
            Get
                Return ResourceManager.GetString("P11949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1195() As String
            Get
                Return ResourceManager.GetString("P1195", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11950() As String
            Get
                Return ResourceManager.GetString("P11950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11951() As String
            Get
                Return ResourceManager.GetString("P11951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11952() As String
            Get
                Return ResourceManager.GetString("P11952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11953() As String
            Get
                Return ResourceManager.GetString("P11953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11954() As String
            Get
                Return ResourceManager.GetString("P11954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11955() As String
            Get
                Return ResourceManager.GetString("P11955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11956() As String
            Get
                Return ResourceManager.GetString("P11956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11957() As String
            Get
                Return ResourceManager.GetString("P11957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11958() As String
            Get
                Return ResourceManager.GetString("P11958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11959() As String
            Get
                Return ResourceManager.GetString("P11959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1196() As String
            Get
                Return ResourceManager.GetString("P1196", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11960() As String
            Get
                Return ResourceManager.GetString("P11960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11961() As String
            Get
                Return ResourceManager.GetString("P11961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11962() As String
            Get
                Return ResourceManager.GetString("P11962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11963() As String
            Get
                Return ResourceManager.GetString("P11963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11964() As String
            Get
                Return ResourceManager.GetString("P11964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11965() As String
            Get
                Return ResourceManager.GetString("P11965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11966() As String
            Get
                Return ResourceManager.GetString("P11966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11967() As String
            Get
                Return ResourceManager.GetString("P11967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11968() As String
            Get
                Return ResourceManager.GetString("P11968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11969() As String
            Get
                Return ResourceManager.GetString("P11969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1197() As String
            Get
                Return ResourceManager.GetString("P1197", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11970() As String
            Get
                Return ResourceManager.GetString("P11970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11971() As String
            Get
                Return ResourceManager.GetString("P11971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11972() As String
            Get
                Return ResourceManager.GetString("P11972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11973() As String
            Get
                Return ResourceManager.GetString("P11973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11974() As String
            Get
                Return ResourceManager.GetString("P11974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11975() As String
            Get
                Return ResourceManager.GetString("P11975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11976() As String
            Get
                Return ResourceManager.GetString("P11976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11977() As String
            Get
                Return ResourceManager.GetString("P11977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11978() As String
            Get
                Return ResourceManager.GetString("P11978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11979() As String
            Get
                Return ResourceManager.GetString("P11979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1198() As String
            Get
                Return ResourceManager.GetString("P1198", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11980() As String
            Get
                Return ResourceManager.GetString("P11980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11981() As String
            Get
                Return ResourceManager.GetString("P11981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11982() As String
            Get
                Return ResourceManager.GetString("P11982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11983() As String
            Get
                Return ResourceManager.GetString("P11983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11984() As String
            Get
                Return ResourceManager.GetString("P11984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11985() As String
            Get
                Return ResourceManager.GetString("P11985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11986() As String
            Get
                Return ResourceManager.GetString("P11986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11987() As String
            Get
                Return ResourceManager.GetString("P11987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11988() As String
            Get
                Return ResourceManager.GetString("P11988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11989() As String
            Get
                Return ResourceManager.GetString("P11989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1199() As String
            Get
                Return ResourceManager.GetString("P1199", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11990() As String
            Get
                Return ResourceManager.GetString("P11990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11991() As String
            Get
                Return ResourceManager.GetString("P11991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11992() As String
            Get
                Return ResourceManager.GetString("P11992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11993() As String
            Get
                Return ResourceManager.GetString("P11993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11994() As String
            Get
                Return ResourceManager.GetString("P11994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11995() As String
            Get
                Return ResourceManager.GetString("P11995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11996() As String
            Get
                Return ResourceManager.GetString("P11996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11997() As String
            Get
                Return ResourceManager.GetString("P11997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11998() As String
            Get
                Return ResourceManager.GetString("P11998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11999() As String
            Get
                Return ResourceManager.GetString("P11999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12() As String
            Get
                Return ResourceManager.GetString("P12", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P120() As String
            Get
                Return ResourceManager.GetString("P120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1200() As String
            Get
                Return ResourceManager.GetString("P1200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12000() As String
            Get
                Return ResourceManager.GetString("P12000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12001() As String
            Get
                Return ResourceManager.GetString("P12001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12002() As String
            Get
                Return ResourceManager.GetString("P12002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12003() As String
            Get
                Return ResourceManager.GetString("P12003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12004() As String
            Get
                Return ResourceManager.GetString("P12004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12005() As String
            Get
                Return ResourceManager.GetString("P12005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12006() As String
            Get
                Return ResourceManager.GetString("P12006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12007() As String
            Get
                Return ResourceManager.GetString("P12007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12008() As String
            Get
                Return ResourceManager.GetString("P12008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12009() As String
            Get
                Return ResourceManager.GetString("P12009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1201() As String
            Get
                Return ResourceManager.GetString("P1201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12010() As String
            Get
                Return ResourceManager.GetString("P12010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12011() As String
            Get
                Return ResourceManager.GetString("P12011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12012() As String
            Get
                Return ResourceManager.GetString("P12012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12013() As String
            Get
                Return ResourceManager.GetString("P12013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12014() As String
            Get
                Return ResourceManager.GetString("P12014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12015() As String
            Get
                Return ResourceManager.GetString("P12015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12016() As String
            Get
                Return ResourceManager.GetString("P12016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12017() As String
            Get
                Return ResourceManager.GetString("P12017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12018() As String
            Get
                Return ResourceManager.GetString("P12018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12019() As String
            Get
                Return ResourceManager.GetString("P12019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1202() As String
            Get
                Return ResourceManager.GetString("P1202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12020() As String
            Get
                Return ResourceManager.GetString("P12020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12021() As String
            Get
                Return ResourceManager.GetString("P12021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12022() As String
            Get
                Return ResourceManager.GetString("P12022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12023() As String
            Get
                Return ResourceManager.GetString("P12023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12024() As String
            Get
                Return ResourceManager.GetString("P12024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12025() As String
            Get
                Return ResourceManager.GetString("P12025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12026() As String
            Get
                Return ResourceManager.GetString("P12026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12027() As String
            Get
                Return ResourceManager.GetString("P12027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12028() As String
            Get
                Return ResourceManager.GetString("P12028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12029() As String
            Get
                Return ResourceManager.GetString("P12029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1203() As String
            Get
                Return ResourceManager.GetString("P1203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12030() As String
            Get
                Return ResourceManager.GetString("P12030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12031() As String
            Get
                Return ResourceManager.GetString("P12031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12032() As String
            Get
                Return ResourceManager.GetString("P12032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12033() As String
            Get
                Return ResourceManager.GetString("P12033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12034() As String
            Get
                Return ResourceManager.GetString("P12034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12035() As String
            Get
                Return ResourceManager.GetString("P12035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12036() As String
            Get
                Return ResourceManager.GetString("P12036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12037() As String
            Get
                Return ResourceManager.GetString("P12037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12038() As String
            Get
                Return ResourceManager.GetString("P12038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12039() As String
            Get
                Return ResourceManager.GetString("P12039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1204() As String
            Get
                Return ResourceManager.GetString("P1204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12040() As String
            Get
                Return ResourceManager.GetString("P12040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12041() As String
            Get
                Return ResourceManager.GetString("P12041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12042() As String
            Get
                Return ResourceManager.GetString("P12042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12043() As String
            Get
                Return ResourceManager.GetString("P12043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12044() As String
            Get
                Return ResourceManager.GetString("P12044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12045() As String
            Get
                Return ResourceManager.GetString("P12045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12046() As String
            Get
                Return ResourceManager.GetString("P12046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12047() As String
            Get
                Return ResourceManager.GetString("P12047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12048() As String
            Get
                Return ResourceManager.GetString("P12048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12049() As String
            Get
                Return ResourceManager.GetString("P12049", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
