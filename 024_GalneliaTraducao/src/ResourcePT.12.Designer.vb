Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P12822() As String
            Get
                Return ResourceManager.GetString("P12822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12823() As String
            Get
                Return ResourceManager.GetString("P12823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12824() As String
            Get
                Return ResourceManager.GetString("P12824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12825() As String
            Get
                Return ResourceManager.GetString("P12825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12826() As String
            Get
                Return ResourceManager.GetString("P12826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12827() As String
            Get
                Return ResourceManager.GetString("P12827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12828() As String
            Get
                Return ResourceManager.GetString("P12828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12829() As String
            Get
                Return ResourceManager.GetString("P12829", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1283() As String
            Get
                Return ResourceManager.GetString("P1283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12830() As String
            Get
                Return ResourceManager.GetString("P12830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12831() As String
            Get
                Return ResourceManager.GetString("P12831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12832() As String
            Get
                Return ResourceManager.GetString("P12832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12833() As String
            Get
                Return ResourceManager.GetString("P12833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12834() As String
            Get
                Return ResourceManager.GetString("P12834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12835() As String
            Get
                Return ResourceManager.GetString("P12835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12836() As String
            Get
                Return ResourceManager.GetString("P12836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12837() As String
            Get
                Return ResourceManager.GetString("P12837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12838() As String
            Get
                Return ResourceManager.GetString("P12838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12839() As String
            Get
                Return ResourceManager.GetString("P12839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1284() As String
            Get
                Return ResourceManager.GetString("P1284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12840() As String
            Get
                Return ResourceManager.GetString("P12840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12841() As String
            Get
                Return ResourceManager.GetString("P12841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12842() As String
            Get
                Return ResourceManager.GetString("P12842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12843() As String
            Get
                Return ResourceManager.GetString("P12843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12844() As String
            Get
                Return ResourceManager.GetString("P12844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12845() As String
            Get
                Return ResourceManager.GetString("P12845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12846() As String
            Get
                Return ResourceManager.GetString("P12846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12847() As String
            Get
                Return ResourceManager.GetString("P12847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12848() As String
            Get
                Return ResourceManager.GetString("P12848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12849() As String
            Get
                Return ResourceManager.GetString("P12849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1285() As String
            Get
                Return ResourceManager.GetString("P1285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12850() As String
            Get
                Return ResourceManager.GetString("P12850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12851() As String
            Get
                Return ResourceManager.GetString("P12851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12852() As String
            Get
                Return ResourceManager.GetString("P12852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12853() As String
            Get
                Return ResourceManager.GetString("P12853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12854() As String
            Get
                Return ResourceManager.GetString("P12854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12855() As String
            Get
                Return ResourceManager.GetString("P12855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12856() As String
            Get
                Return ResourceManager.GetString("P12856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12857() As String
            Get
                Return ResourceManager.GetString("P12857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12858() As String
            Get
                Return ResourceManager.GetString("P12858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12859() As String
            Get
                Return ResourceManager.GetString("P12859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1286() As String
            Get
                Return ResourceManager.GetString("P1286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12860() As String
            Get
                Return ResourceManager.GetString("P12860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12861() As String
            Get
                Return ResourceManager.GetString("P12861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12862() As String
            Get
                Return ResourceManager.GetString("P12862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12863() As String
            Get
                Return ResourceManager.GetString("P12863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12864() As String
            Get
                Return ResourceManager.GetString("P12864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12865() As String
            Get
                Return ResourceManager.GetString("P12865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12866() As String
            Get
                Return ResourceManager.GetString("P12866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12867() As String
            Get
                Return ResourceManager.GetString("P12867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12868() As String
            Get
                Return ResourceManager.GetString("P12868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12869() As String
            Get
                Return ResourceManager.GetString("P12869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1287() As String
            Get
                Return ResourceManager.GetString("P1287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12870() As String
            Get
                Return ResourceManager.GetString("P12870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12871() As String
            Get
                Return ResourceManager.GetString("P12871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12872() As String
            Get
                Return ResourceManager.GetString("P12872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12873() As String
            Get
                Return ResourceManager.GetString("P12873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12874() As String
            Get
                Return ResourceManager.GetString("P12874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12875() As String
            Get
                Return ResourceManager.GetString("P12875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12876() As String
            Get
                Return ResourceManager.GetString("P12876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12877() As String
            Get
                Return ResourceManager.GetString("P12877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12878() As String
            Get
                Return ResourceManager.GetString("P12878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12879() As String
            Get
                Return ResourceManager.GetString("P12879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1288() As String
            Get
                Return ResourceManager.GetString("P1288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12880() As String
            Get
                Return ResourceManager.GetString("P12880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12881() As String
            Get
                Return ResourceManager.GetString("P12881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12882() As String
            Get
                Return ResourceManager.GetString("P12882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12883() As String
            Get
                Return ResourceManager.GetString("P12883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12884() As String
            Get
                Return ResourceManager.GetString("P12884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12885() As String
            Get
                Return ResourceManager.GetString("P12885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12886() As String
            Get
                Return ResourceManager.GetString("P12886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12887() As String
            Get
                Return ResourceManager.GetString("P12887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12888() As String
            Get
                Return ResourceManager.GetString("P12888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12889() As String
            Get
                Return ResourceManager.GetString("P12889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1289() As String
            Get
                Return ResourceManager.GetString("P1289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12890() As String
            Get
                Return ResourceManager.GetString("P12890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12891() As String
            Get
                Return ResourceManager.GetString("P12891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12892() As String
            Get
                Return ResourceManager.GetString("P12892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12893() As String
            Get
                Return ResourceManager.GetString("P12893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12894() As String
            Get
                Return ResourceManager.GetString("P12894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12895() As String
            Get
                Return ResourceManager.GetString("P12895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12896() As String
            Get
                Return ResourceManager.GetString("P12896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12897() As String
            Get
                Return ResourceManager.GetString("P12897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12898() As String
            Get
                Return ResourceManager.GetString("P12898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12899() As String
            Get
                Return ResourceManager.GetString("P12899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P129() As String
            Get
                Return ResourceManager.GetString("P129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1290() As String
            Get
                Return ResourceManager.GetString("P1290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12900() As String
            Get
                Return ResourceManager.GetString("P12900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12901() As String
            Get
                Return ResourceManager.GetString("P12901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12902() As String
            Get
                Return ResourceManager.GetString("P12902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12903() As String
            Get
                Return ResourceManager.GetString("P12903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12904() As String
            Get
                Return ResourceManager.GetString("P12904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12905() As String
            Get
                Return ResourceManager.GetString("P12905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12906() As String
            Get
                Return ResourceManager.GetString("P12906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12907() As String
            Get
                Return ResourceManager.GetString("P12907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12908() As String
            Get
                Return ResourceManager.GetString("P12908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12909() As String
            Get
                Return ResourceManager.GetString("P12909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1291() As String
            Get
                Return ResourceManager.GetString("P1291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12910() As String
            Get
                Return ResourceManager.GetString("P12910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12911() As String
            Get
                Return ResourceManager.GetString("P12911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12912() As String
            Get
                Return ResourceManager.GetString("P12912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12913() As String
            Get
                Return ResourceManager.GetString("P12913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12914() As String
            Get
                Return ResourceManager.GetString("P12914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12915() As String
            Get
                Return ResourceManager.GetString("P12915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12916() As String
            Get
                Return ResourceManager.GetString("P12916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12917() As String
            Get
                Return ResourceManager.GetString("P12917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12918() As String
            Get
                Return ResourceManager.GetString("P12918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12919() As String
            Get
                Return ResourceManager.GetString("P12919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1292() As String
            Get
                Return ResourceManager.GetString("P1292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12920() As String
            Get
                Return ResourceManager.GetString("P12920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12921() As String
            Get
                Return ResourceManager.GetString("P12921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12922() As String
            Get
                Return ResourceManager.GetString("P12922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12923() As String
            Get
                Return ResourceManager.GetString("P12923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12924() As String
            Get
                Return ResourceManager.GetString("P12924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12925() As String
            Get
                Return ResourceManager.GetString("P12925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12926() As String
            Get
                Return ResourceManager.GetString("P12926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12927() As String
            Get
                Return ResourceManager.GetString("P12927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12928() As String
            Get
                Return ResourceManager.GetString("P12928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12929() As String
            Get
                Return ResourceManager.GetString("P12929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1293() As String
            Get
                Return ResourceManager.GetString("P1293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12930() As String
            Get
                Return ResourceManager.GetString("P12930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12931() As String
            Get
                Return ResourceManager.GetString("P12931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12932() As String
            Get
                Return ResourceManager.GetString("P12932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12933() As String
            Get
                Return ResourceManager.GetString("P12933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12934() As String
            Get
                Return ResourceManager.GetString("P12934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12935() As String
            Get
                Return ResourceManager.GetString("P12935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12936() As String
            Get
                Return ResourceManager.GetString("P12936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12937() As String
            Get
                Return ResourceManager.GetString("P12937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12938() As String
            Get
                Return ResourceManager.GetString("P12938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12939() As String
            Get
                Return ResourceManager.GetString("P12939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1294() As String
            Get
                Return ResourceManager.GetString("P1294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12940() As String
            Get
                Return ResourceManager.GetString("P12940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12941() As String
            Get
                Return ResourceManager.GetString("P12941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12942() As String
            Get
                Return ResourceManager.GetString("P12942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12943() As String
            Get
                Return ResourceManager.GetString("P12943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12944() As String
            Get
                Return ResourceManager.GetString("P12944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12945() As String
            Get
                Return ResourceManager.GetString("P12945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12946() As String
            Get
                Return ResourceManager.GetString("P12946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12947() As String
            Get
                Return ResourceManager.GetString("P12947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12948() As String
            Get
                Return ResourceManager.GetString("P12948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12949() As String
            Get
                Return ResourceManager.GetString("P12949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1295() As String
            Get
                Return ResourceManager.GetString("P1295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12950() As String
            Get
                Return ResourceManager.GetString("P12950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12951() As String
            Get
                Return ResourceManager.GetString("P12951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12952() As String
            Get
                Return ResourceManager.GetString("P12952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12953() As String
            Get
                Return ResourceManager.GetString("P12953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12954() As String
            Get
                Return ResourceManager.GetString("P12954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12955() As String
            Get
                Return ResourceManager.GetString("P12955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12956() As String
            Get
                Return ResourceManager.GetString("P12956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12957() As String
            Get
                Return ResourceManager.GetString("P12957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12958() As String
            Get
                Return ResourceManager.GetString("P12958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12959() As String
            Get
                Return ResourceManager.GetString("P12959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1296() As String
            Get
                Return ResourceManager.GetString("P1296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12960() As String
            Get
                Return ResourceManager.GetString("P12960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12961() As String
            Get
                Return ResourceManager.GetString("P12961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12962() As String
            Get
                Return ResourceManager.GetString("P12962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12963() As String
            Get
                Return ResourceManager.GetString("P12963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12964() As String
            Get
                Return ResourceManager.GetString("P12964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12965() As String
            Get
                Return ResourceManager.GetString("P12965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12966() As String
            Get
                Return ResourceManager.GetString("P12966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12967() As String
            Get
                Return ResourceManager.GetString("P12967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12968() As String
            Get
                Return ResourceManager.GetString("P12968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12969() As String
            Get
                Return ResourceManager.GetString("P12969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1297() As String
            Get
                Return ResourceManager.GetString("P1297", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12970() As String
            Get
                Return ResourceManager.GetString("P12970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12971() As String
            Get
                Return ResourceManager.GetString("P12971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12972() As String
            Get
                Return ResourceManager.GetString("P12972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12973() As String
            Get
                Return ResourceManager.GetString("P12973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12974() As String
            Get
                Return ResourceManager.GetString("P12974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12975() As String
            Get
                Return ResourceManager.GetString("P12975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12976() As String
            Get
                Return ResourceManager.GetString("P12976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12977() As String
            Get
                Return ResourceManager.GetString("P12977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12978() As String
            Get
                Return ResourceManager.GetString("P12978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12979() As String
            Get
                Return ResourceManager.GetString("P12979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1298() As String
            Get
                Return ResourceManager.GetString("P1298", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12980() As String
            Get
                Return ResourceManager.GetString("P12980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12981() As String
            Get
                Return ResourceManager.GetString("P12981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12982() As String
            Get
                Return ResourceManager.GetString("P12982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12983() As String
            Get
                Return ResourceManager.GetString("P12983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12984() As String
            Get
                Return ResourceManager.GetString("P12984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12985() As String
            Get
                Return ResourceManager.GetString("P12985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12986() As String
            Get
                Return ResourceManager.GetString("P12986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12987() As String
            Get
                Return ResourceManager.GetString("P12987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12988() As String
            Get
                Return ResourceManager.GetString("P12988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12989() As String
            Get
                Return ResourceManager.GetString("P12989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1299() As String
            Get
                Return ResourceManager.GetString("P1299", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12990() As String
            Get
                Return ResourceManager.GetString("P12990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12991() As String
            Get
                Return ResourceManager.GetString("P12991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12992() As String
            Get
                Return ResourceManager.GetString("P12992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12993() As String
            Get
                Return ResourceManager.GetString("P12993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12994() As String
            Get
                Return ResourceManager.GetString("P12994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12995() As String
            Get
                Return ResourceManager.GetString("P12995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12996() As String
            Get
                Return ResourceManager.GetString("P12996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12997() As String
            Get
                Return ResourceManager.GetString("P12997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12998() As String
            Get
                Return ResourceManager.GetString("P12998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12999() As String
            Get
                Return ResourceManager.GetString("P12999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13() As String
            Get
                Return ResourceManager.GetString("P13", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P130() As String
            Get
                Return ResourceManager.GetString("P130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1300() As String
            Get
                Return ResourceManager.GetString("P1300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13000() As String
            Get
                Return ResourceManager.GetString("P13000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13001() As String
            Get
                Return ResourceManager.GetString("P13001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13002() As String
            Get
                Return ResourceManager.GetString("P13002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13003() As String
            Get
                Return ResourceManager.GetString("P13003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13004() As String
            Get
                Return ResourceManager.GetString("P13004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13005() As String
            Get
                Return ResourceManager.GetString("P13005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13006() As String
            Get
                Return ResourceManager.GetString("P13006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13007() As String
            Get
                Return ResourceManager.GetString("P13007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13008() As String
            Get
                Return ResourceManager.GetString("P13008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13009() As String
            Get
                Return ResourceManager.GetString("P13009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1301() As String
            Get
                Return ResourceManager.GetString("P1301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13010() As String
            Get
                Return ResourceManager.GetString("P13010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13011() As String
            Get
                Return ResourceManager.GetString("P13011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13012() As String
            Get
                Return ResourceManager.GetString("P13012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13013() As String
            Get
                Return ResourceManager.GetString("P13013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13014() As String
            Get
                Return ResourceManager.GetString("P13014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13015() As String
            Get
                Return ResourceManager.GetString("P13015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13016() As String
            Get
                Return ResourceManager.GetString("P13016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13017() As String
            Get
                Return ResourceManager.GetString("P13017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13018() As String
            Get
                Return ResourceManager.GetString("P13018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13019() As String
            Get
                Return ResourceManager.GetString("P13019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1302() As String
            Get
                Return ResourceManager.GetString("P1302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13020() As String
            Get
                Return ResourceManager.GetString("P13020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13021() As String
            Get
                Return ResourceManager.GetString("P13021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13022() As String
            Get
                Return ResourceManager.GetString("P13022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13023() As String
            Get
                Return ResourceManager.GetString("P13023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13024() As String
            Get
                Return ResourceManager.GetString("P13024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13025() As String
            Get
                Return ResourceManager.GetString("P13025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13026() As String
            Get
                Return ResourceManager.GetString("P13026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13027() As String
            Get
                Return ResourceManager.GetString("P13027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13028() As String
            Get
                Return ResourceManager.GetString("P13028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13029() As String
            Get
                Return ResourceManager.GetString("P13029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1303() As String
            Get
                Return ResourceManager.GetString("P1303", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13030() As String
            Get
                Return ResourceManager.GetString("P13030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13031() As String
            Get
                Return ResourceManager.GetString("P13031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13032() As String
            Get
                Return ResourceManager.GetString("P13032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13033() As String
            Get
                Return ResourceManager.GetString("P13033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13034() As String
            Get
                Return ResourceManager.GetString("P13034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13035() As String
            Get
                Return ResourceManager.GetString("P13035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13036() As String
            Get
                Return ResourceManager.GetString("P13036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13037() As String
            Get
                Return ResourceManager.GetString("P13037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13038() As String
            Get
                Return ResourceManager.GetString("P13038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13039() As String
            Get
                Return ResourceManager.GetString("P13039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1304() As String
            Get
                Return ResourceManager.GetString("P1304", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13040() As String
            Get
                Return ResourceManager.GetString("P13040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13041() As String
            Get
                Return ResourceManager.GetString("P13041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13042() As String
            Get
                Return ResourceManager.GetString("P13042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13043() As String
            Get
                Return ResourceManager.GetString("P13043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13044() As String
            Get
                Return ResourceManager.GetString("P13044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13045() As String
            Get
                Return ResourceManager.GetString("P13045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13046() As String
            Get
                Return ResourceManager.GetString("P13046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13047() As String
            Get
                Return ResourceManager.GetString("P13047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13048() As String
            Get
                Return ResourceManager.GetString("P13048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13049() As String
            Get
                Return ResourceManager.GetString("P13049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1305() As String
            Get
                Return ResourceManager.GetString("P1305", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13050() As String
            Get
                Return ResourceManager.GetString("P13050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13051() As String
            Get
                Return ResourceManager.GetString("P13051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13052() As String
            Get
                Return ResourceManager.GetString("P13052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13053() As String
            Get
                Return ResourceManager.GetString("P13053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13054() As String
            Get
                Return ResourceManager.GetString("P13054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13055() As String
            Get
                Return ResourceManager.GetString("P13055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13056() As String
            Get
                Return ResourceManager.GetString("P13056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13057() As String
            Get
                Return ResourceManager.GetString("P13057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13058() As String
            Get
                Return ResourceManager.GetString("P13058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13059() As String
            Get
                Return ResourceManager.GetString("P13059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1306() As String
            Get
                Return ResourceManager.GetString("P1306", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13060() As String
            Get
                Return ResourceManager.GetString("P13060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13061() As String
            Get
                Return ResourceManager.GetString("P13061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13062() As String
            Get
                Return ResourceManager.GetString("P13062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13063() As String
            Get
                Return ResourceManager.GetString("P13063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13064() As String
            Get
                Return ResourceManager.GetString("P13064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13065() As String
            Get
                Return ResourceManager.GetString("P13065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13066() As String
            Get
                Return ResourceManager.GetString("P13066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13067() As String
            Get
                Return ResourceManager.GetString("P13067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13068() As String
            Get
                Return ResourceManager.GetString("P13068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13069() As String
            Get
                Return ResourceManager.GetString("P13069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1307() As String
            Get
                Return ResourceManager.GetString("P1307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13070() As String
            Get
                Return ResourceManager.GetString("P13070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13071() As String
            Get
                Return ResourceManager.GetString("P13071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13072() As String
            Get
                Return ResourceManager.GetString("P13072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13073() As String
            Get
                Return ResourceManager.GetString("P13073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13074() As String
            Get
                Return ResourceManager.GetString("P13074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13075() As String
            Get
                Return ResourceManager.GetString("P13075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13076() As String
            Get
                Return ResourceManager.GetString("P13076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13077() As String
            Get
                Return ResourceManager.GetString("P13077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13078() As String
            Get
                Return ResourceManager.GetString("P13078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13079() As String
            Get
                Return ResourceManager.GetString("P13079", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
