Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P5671() As String
            Get
                Return ResourceManager.GetString("P5671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5672() As String
            Get
                Return ResourceManager.GetString("P5672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5673() As String
            Get
                Return ResourceManager.GetString("P5673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5674() As String
            Get
                Return ResourceManager.GetString("P5674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5675() As String
            Get
                Return ResourceManager.GetString("P5675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5676() As String
            Get
                Return ResourceManager.GetString("P5676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5677() As String
            Get
                Return ResourceManager.GetString("P5677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5678() As String
            Get
                Return ResourceManager.GetString("P5678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5679() As String
            Get
                Return ResourceManager.GetString("P5679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P568() As String
            Get
                Return ResourceManager.GetString("P568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5680() As String
            Get
                Return ResourceManager.GetString("P5680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5681() As String
            Get
                Return ResourceManager.GetString("P5681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5682() As String
            Get
                Return ResourceManager.GetString("P5682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5683() As String
            Get
                Return ResourceManager.GetString("P5683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5684() As String
            Get
                Return ResourceManager.GetString("P5684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5685() As String
            Get
                Return ResourceManager.GetString("P5685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5686() As String
            Get
                Return ResourceManager.GetString("P5686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5687() As String
            Get
                Return ResourceManager.GetString("P5687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5688() As String
            Get
                Return ResourceManager.GetString("P5688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5689() As String
            Get
                Return ResourceManager.GetString("P5689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P569() As String
            Get
                Return ResourceManager.GetString("P569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5690() As String
            Get
                Return ResourceManager.GetString("P5690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5691() As String
            Get
                Return ResourceManager.GetString("P5691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5692() As String
            Get
                Return ResourceManager.GetString("P5692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5693() As String
            Get
                Return ResourceManager.GetString("P5693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5694() As String
            Get
                Return ResourceManager.GetString("P5694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5695() As String
            Get
                Return ResourceManager.GetString("P5695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5696() As String
            Get
                Return ResourceManager.GetString("P5696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5697() As String
            Get
                Return ResourceManager.GetString("P5697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5698() As String
            Get
                Return ResourceManager.GetString("P5698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5699() As String
            Get
                Return ResourceManager.GetString("P5699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P57() As String
            Get
                Return ResourceManager.GetString("P57", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P570() As String
            Get
                Return ResourceManager.GetString("P570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5700() As String
            Get
                Return ResourceManager.GetString("P5700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5701() As String
            Get
                Return ResourceManager.GetString("P5701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5702() As String
            Get
                Return ResourceManager.GetString("P5702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5703() As String
            Get
                Return ResourceManager.GetString("P5703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5704() As String
            Get
                Return ResourceManager.GetString("P5704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5705() As String
            Get
                Return ResourceManager.GetString("P5705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5706() As String
            Get
                Return ResourceManager.GetString("P5706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5707() As String
            Get
                Return ResourceManager.GetString("P5707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5708() As String
            Get
                Return ResourceManager.GetString("P5708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5709() As String
            Get
                Return ResourceManager.GetString("P5709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P571() As String
            Get
                Return ResourceManager.GetString("P571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5710() As String
            Get
                Return ResourceManager.GetString("P5710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5711() As String
            Get
                Return ResourceManager.GetString("P5711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5712() As String
            Get
                Return ResourceManager.GetString("P5712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5713() As String
            Get
                Return ResourceManager.GetString("P5713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5714() As String
            Get
                Return ResourceManager.GetString("P5714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5715() As String
            Get
                Return ResourceManager.GetString("P5715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5716() As String
            Get
                Return ResourceManager.GetString("P5716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5717() As String
            Get
                Return ResourceManager.GetString("P5717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5718() As String
            Get
                Return ResourceManager.GetString("P5718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5719() As String
            Get
                Return ResourceManager.GetString("P5719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P572() As String
            Get
                Return ResourceManager.GetString("P572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5720() As String
            Get
                Return ResourceManager.GetString("P5720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5721() As String
            Get
                Return ResourceManager.GetString("P5721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5722() As String
            Get
                Return ResourceManager.GetString("P5722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5723() As String
            Get
                Return ResourceManager.GetString("P5723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5724() As String
            Get
                Return ResourceManager.GetString("P5724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5725() As String
            Get
                Return ResourceManager.GetString("P5725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5726() As String
            Get
                Return ResourceManager.GetString("P5726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5727() As String
            Get
                Return ResourceManager.GetString("P5727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5728() As String
            Get
                Return ResourceManager.GetString("P5728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5729() As String
            Get
                Return ResourceManager.GetString("P5729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P573() As String
            Get
                Return ResourceManager.GetString("P573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5730() As String
            Get
                Return ResourceManager.GetString("P5730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5731() As String
            Get
                Return ResourceManager.GetString("P5731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5732() As String
            Get
                Return ResourceManager.GetString("P5732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5733() As String
            Get
                Return ResourceManager.GetString("P5733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5734() As String
            Get
                Return ResourceManager.GetString("P5734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5735() As String
            Get
                Return ResourceManager.GetString("P5735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5736() As String
            Get
                Return ResourceManager.GetString("P5736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5737() As String
            Get
                Return ResourceManager.GetString("P5737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5738() As String
            Get
                Return ResourceManager.GetString("P5738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5739() As String
            Get
                Return ResourceManager.GetString("P5739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P574() As String
            Get
                Return ResourceManager.GetString("P574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5740() As String
            Get
                Return ResourceManager.GetString("P5740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5741() As String
            Get
                Return ResourceManager.GetString("P5741", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5742() As String
            Get
                Return ResourceManager.GetString("P5742", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5743() As String
            Get
                Return ResourceManager.GetString("P5743", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5744() As String
            Get
                Return ResourceManager.GetString("P5744", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5745() As String
            Get
                Return ResourceManager.GetString("P5745", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5746() As String
            Get
                Return ResourceManager.GetString("P5746", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5747() As String
            Get
                Return ResourceManager.GetString("P5747", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5748() As String
            Get
                Return ResourceManager.GetString("P5748", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5749() As String
            Get
                Return ResourceManager.GetString("P5749", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P575() As String
            Get
                Return ResourceManager.GetString("P575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5750() As String
            Get
                Return ResourceManager.GetString("P5750", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5751() As String
            Get
                Return ResourceManager.GetString("P5751", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5752() As String
            Get
                Return ResourceManager.GetString("P5752", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5753() As String
            Get
                Return ResourceManager.GetString("P5753", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5754() As String
            Get
                Return ResourceManager.GetString("P5754", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5755() As String
            Get
                Return ResourceManager.GetString("P5755", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5756() As String
            Get
                Return ResourceManager.GetString("P5756", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5757() As String
            Get
                Return ResourceManager.GetString("P5757", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5758() As String
            Get
                Return ResourceManager.GetString("P5758", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5759() As String
            Get
                Return ResourceManager.GetString("P5759", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P576() As String
            Get
                Return ResourceManager.GetString("P576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5760() As String
            Get
                Return ResourceManager.GetString("P5760", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5761() As String
            Get
                Return ResourceManager.GetString("P5761", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5762() As String
            Get
                Return ResourceManager.GetString("P5762", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5763() As String
            Get
                Return ResourceManager.GetString("P5763", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5764() As String
            Get
                Return ResourceManager.GetString("P5764", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5765() As String
            Get
                Return ResourceManager.GetString("P5765", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5766() As String
            Get
                Return ResourceManager.GetString("P5766", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5767() As String
            Get
                Return ResourceManager.GetString("P5767", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5768() As String
            Get
                Return ResourceManager.GetString("P5768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5769() As String
            Get
                Return ResourceManager.GetString("P5769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P577() As String
            Get
                Return ResourceManager.GetString("P577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5770() As String
            Get
                Return ResourceManager.GetString("P5770", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5771() As String
            Get
                Return ResourceManager.GetString("P5771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5772() As String
            Get
                Return ResourceManager.GetString("P5772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5773() As String
            Get
                Return ResourceManager.GetString("P5773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5774() As String
            Get
                Return ResourceManager.GetString("P5774", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5775() As String
            Get
                Return ResourceManager.GetString("P5775", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5776() As String
            Get
                Return ResourceManager.GetString("P5776", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5777() As String
            Get
                Return ResourceManager.GetString("P5777", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5778() As String
            Get
                Return ResourceManager.GetString("P5778", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5779() As String
            Get
                Return ResourceManager.GetString("P5779", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P578() As String
            Get
                Return ResourceManager.GetString("P578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5780() As String
            Get
                Return ResourceManager.GetString("P5780", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5781() As String
            Get
                Return ResourceManager.GetString("P5781", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5782() As String
            Get
                Return ResourceManager.GetString("P5782", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5783() As String
            Get
                Return ResourceManager.GetString("P5783", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5784() As String
            Get
                Return ResourceManager.GetString("P5784", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5785() As String
            Get
                Return ResourceManager.GetString("P5785", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5786() As String
            Get
                Return ResourceManager.GetString("P5786", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5787() As String
            Get
                Return ResourceManager.GetString("P5787", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5788() As String
            Get
                Return ResourceManager.GetString("P5788", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5789() As String
            Get
                Return ResourceManager.GetString("P5789", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P579() As String
            Get
                Return ResourceManager.GetString("P579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5790() As String
            Get
                Return ResourceManager.GetString("P5790", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5791() As String
            Get
                Return ResourceManager.GetString("P5791", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5792() As String
            Get
                Return ResourceManager.GetString("P5792", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5793() As String
            Get
                Return ResourceManager.GetString("P5793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5794() As String
            Get
                Return ResourceManager.GetString("P5794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5795() As String
            Get
                Return ResourceManager.GetString("P5795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5796() As String
            Get
                Return ResourceManager.GetString("P5796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5797() As String
            Get
                Return ResourceManager.GetString("P5797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5798() As String
            Get
                Return ResourceManager.GetString("P5798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5799() As String
            Get
                Return ResourceManager.GetString("P5799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P58() As String
            Get
                Return ResourceManager.GetString("P58", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P580() As String
            Get
                Return ResourceManager.GetString("P580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5800() As String
            Get
                Return ResourceManager.GetString("P5800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5801() As String
            Get
                Return ResourceManager.GetString("P5801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5802() As String
            Get
                Return ResourceManager.GetString("P5802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5803() As String
            Get
                Return ResourceManager.GetString("P5803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5804() As String
            Get
                Return ResourceManager.GetString("P5804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5805() As String
            Get
                Return ResourceManager.GetString("P5805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5806() As String
            Get
                Return ResourceManager.GetString("P5806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5807() As String
            Get
                Return ResourceManager.GetString("P5807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5808() As String
            Get
                Return ResourceManager.GetString("P5808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5809() As String
            Get
                Return ResourceManager.GetString("P5809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P581() As String
            Get
                Return ResourceManager.GetString("P581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5810() As String
            Get
                Return ResourceManager.GetString("P5810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5811() As String
            Get
                Return ResourceManager.GetString("P5811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5812() As String
            Get
                Return ResourceManager.GetString("P5812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5813() As String
            Get
                Return ResourceManager.GetString("P5813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5814() As String
            Get
                Return ResourceManager.GetString("P5814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5815() As String
            Get
                Return ResourceManager.GetString("P5815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5816() As String
            Get
                Return ResourceManager.GetString("P5816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5817() As String
            Get
                Return ResourceManager.GetString("P5817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5818() As String
            Get
                Return ResourceManager.GetString("P5818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5819() As String
            Get
                Return ResourceManager.GetString("P5819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P582() As String
            Get
                Return ResourceManager.GetString("P582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5820() As String
            Get
                Return ResourceManager.GetString("P5820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5821() As String
            Get
                Return ResourceManager.GetString("P5821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5822() As String
            Get
                Return ResourceManager.GetString("P5822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5823() As String
            Get
                Return ResourceManager.GetString("P5823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5824() As String
            Get
                Return ResourceManager.GetString("P5824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5825() As String
            Get
                Return ResourceManager.GetString("P5825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5826() As String
            Get
                Return ResourceManager.GetString("P5826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5827() As String
            Get
                Return ResourceManager.GetString("P5827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5828() As String
            Get
                Return ResourceManager.GetString("P5828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5829() As String
            Get
                Return ResourceManager.GetString("P5829", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P583() As String
            Get
                Return ResourceManager.GetString("P583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5830() As String
            Get
                Return ResourceManager.GetString("P5830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5831() As String
            Get
                Return ResourceManager.GetString("P5831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5832() As String
            Get
                Return ResourceManager.GetString("P5832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5833() As String
            Get
                Return ResourceManager.GetString("P5833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5834() As String
            Get
                Return ResourceManager.GetString("P5834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5835() As String
            Get
                Return ResourceManager.GetString("P5835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5836() As String
            Get
                Return ResourceManager.GetString("P5836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5837() As String
            Get
                Return ResourceManager.GetString("P5837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5838() As String
            Get
                Return ResourceManager.GetString("P5838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5839() As String
            Get
                Return ResourceManager.GetString("P5839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P584() As String
            Get
                Return ResourceManager.GetString("P584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5840() As String
            Get
                Return ResourceManager.GetString("P5840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5841() As String
            Get
                Return ResourceManager.GetString("P5841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5842() As String
            Get
                Return ResourceManager.GetString("P5842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5843() As String
            Get
                Return ResourceManager.GetString("P5843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5844() As String
            Get
                Return ResourceManager.GetString("P5844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5845() As String
            Get
                Return ResourceManager.GetString("P5845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5846() As String
            Get
                Return ResourceManager.GetString("P5846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5847() As String
            Get
                Return ResourceManager.GetString("P5847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5848() As String
            Get
                Return ResourceManager.GetString("P5848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5849() As String
            Get
                Return ResourceManager.GetString("P5849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P585() As String
            Get
                Return ResourceManager.GetString("P585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5850() As String
            Get
                Return ResourceManager.GetString("P5850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5851() As String
            Get
                Return ResourceManager.GetString("P5851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5852() As String
            Get
                Return ResourceManager.GetString("P5852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5853() As String
            Get
                Return ResourceManager.GetString("P5853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5854() As String
            Get
                Return ResourceManager.GetString("P5854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5855() As String
            Get
                Return ResourceManager.GetString("P5855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5856() As String
            Get
                Return ResourceManager.GetString("P5856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5857() As String
            Get
                Return ResourceManager.GetString("P5857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5858() As String
            Get
                Return ResourceManager.GetString("P5858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5859() As String
            Get
                Return ResourceManager.GetString("P5859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P586() As String
            Get
                Return ResourceManager.GetString("P586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5860() As String
            Get
                Return ResourceManager.GetString("P5860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5861() As String
            Get
                Return ResourceManager.GetString("P5861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5862() As String
            Get
                Return ResourceManager.GetString("P5862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5863() As String
            Get
                Return ResourceManager.GetString("P5863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5864() As String
            Get
                Return ResourceManager.GetString("P5864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5865() As String
            Get
                Return ResourceManager.GetString("P5865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5866() As String
            Get
                Return ResourceManager.GetString("P5866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5867() As String
            Get
                Return ResourceManager.GetString("P5867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5868() As String
            Get
                Return ResourceManager.GetString("P5868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5869() As String
            Get
                Return ResourceManager.GetString("P5869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P587() As String
            Get
                Return ResourceManager.GetString("P587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5870() As String
            Get
                Return ResourceManager.GetString("P5870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5871() As String
            Get
                Return ResourceManager.GetString("P5871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5872() As String
            Get
                Return ResourceManager.GetString("P5872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5873() As String
            Get
                Return ResourceManager.GetString("P5873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5874() As String
            Get
                Return ResourceManager.GetString("P5874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5875() As String
            Get
                Return ResourceManager.GetString("P5875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5876() As String
            Get
                Return ResourceManager.GetString("P5876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5877() As String
            Get
                Return ResourceManager.GetString("P5877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5878() As String
            Get
                Return ResourceManager.GetString("P5878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5879() As String
            Get
                Return ResourceManager.GetString("P5879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P588() As String
            Get
                Return ResourceManager.GetString("P588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5880() As String
            Get
                Return ResourceManager.GetString("P5880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5881() As String
            Get
                Return ResourceManager.GetString("P5881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5882() As String
            Get
                Return ResourceManager.GetString("P5882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5883() As String
            Get
                Return ResourceManager.GetString("P5883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5884() As String
            Get
                Return ResourceManager.GetString("P5884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5885() As String
            Get
                Return ResourceManager.GetString("P5885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5886() As String
            Get
                Return ResourceManager.GetString("P5886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5887() As String
            Get
                Return ResourceManager.GetString("P5887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5888() As String
            Get
                Return ResourceManager.GetString("P5888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5889() As String
            Get
                Return ResourceManager.GetString("P5889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P589() As String
            Get
                Return ResourceManager.GetString("P589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5890() As String
            Get
                Return ResourceManager.GetString("P5890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5891() As String
            Get
                Return ResourceManager.GetString("P5891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5892() As String
            Get
                Return ResourceManager.GetString("P5892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5893() As String
            Get
                Return ResourceManager.GetString("P5893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5894() As String
            Get
                Return ResourceManager.GetString("P5894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5895() As String
            Get
                Return ResourceManager.GetString("P5895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5896() As String
            Get
                Return ResourceManager.GetString("P5896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5897() As String
            Get
                Return ResourceManager.GetString("P5897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5898() As String
            Get
                Return ResourceManager.GetString("P5898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5899() As String
            Get
                Return ResourceManager.GetString("P5899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P59() As String
            Get
                Return ResourceManager.GetString("P59", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P590() As String
            Get
                Return ResourceManager.GetString("P590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5900() As String
            Get
                Return ResourceManager.GetString("P5900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5901() As String
            Get
                Return ResourceManager.GetString("P5901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5902() As String
            Get
                Return ResourceManager.GetString("P5902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5903() As String
            Get
                Return ResourceManager.GetString("P5903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5904() As String
            Get
                Return ResourceManager.GetString("P5904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5905() As String
            Get
                Return ResourceManager.GetString("P5905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5906() As String
            Get
                Return ResourceManager.GetString("P5906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5907() As String
            Get
                Return ResourceManager.GetString("P5907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5908() As String
            Get
                Return ResourceManager.GetString("P5908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5909() As String
            Get
                Return ResourceManager.GetString("P5909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P591() As String
            Get
                Return ResourceManager.GetString("P591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5910() As String
            Get
                Return ResourceManager.GetString("P5910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5911() As String
            Get
                Return ResourceManager.GetString("P5911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5912() As String
            Get
                Return ResourceManager.GetString("P5912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5913() As String
            Get
                Return ResourceManager.GetString("P5913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5914() As String
            Get
                Return ResourceManager.GetString("P5914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5915() As String
            Get
                Return ResourceManager.GetString("P5915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5916() As String
            Get
                Return ResourceManager.GetString("P5916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5917() As String
            Get
                Return ResourceManager.GetString("P5917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5918() As String
            Get
                Return ResourceManager.GetString("P5918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5919() As String
            Get
                Return ResourceManager.GetString("P5919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P592() As String
            Get
                Return ResourceManager.GetString("P592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5920() As String
            Get
                Return ResourceManager.GetString("P5920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5921() As String
            Get
                Return ResourceManager.GetString("P5921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5922() As String
            Get
                Return ResourceManager.GetString("P5922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5923() As String
            Get
                Return ResourceManager.GetString("P5923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5924() As String
            Get
                Return ResourceManager.GetString("P5924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5925() As String
            Get
                Return ResourceManager.GetString("P5925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5926() As String
            Get
                Return ResourceManager.GetString("P5926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5927() As String
            Get
                Return ResourceManager.GetString("P5927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5928() As String
            Get
                Return ResourceManager.GetString("P5928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5929() As String
            Get
                Return ResourceManager.GetString("P5929", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
