Namespace My.Resources

    Partial Friend Class ResourcePT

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

        Friend Shared ReadOnly Property P593() As String
            Get
                Return ResourceManager.GetString("P593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5930() As String
            Get
                Return ResourceManager.GetString("P5930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5931() As String
            Get
                Return ResourceManager.GetString("P5931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5932() As String
            Get
                Return ResourceManager.GetString("P5932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5933() As String
            Get
                Return ResourceManager.GetString("P5933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5934() As String
            Get
                Return ResourceManager.GetString("P5934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5935() As String
            Get
                Return ResourceManager.GetString("P5935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5936() As String
            Get
                Return ResourceManager.GetString("P5936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5937() As String
            Get
                Return ResourceManager.GetString("P5937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5938() As String
            Get
                Return ResourceManager.GetString("P5938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5939() As String
            Get
                Return ResourceManager.GetString("P5939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P594() As String
            Get
                Return ResourceManager.GetString("P594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5940() As String
            Get
                Return ResourceManager.GetString("P5940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5941() As String
            Get
                Return ResourceManager.GetString("P5941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5942() As String
            Get
                Return ResourceManager.GetString("P5942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5943() As String
            Get
                Return ResourceManager.GetString("P5943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5944() As String
            Get
                Return ResourceManager.GetString("P5944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5945() As String
            Get
                Return ResourceManager.GetString("P5945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5946() As String
            Get
                Return ResourceManager.GetString("P5946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5947() As String
            Get
                Return ResourceManager.GetString("P5947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5948() As String
            Get
                Return ResourceManager.GetString("P5948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5949() As String
            Get
                Return ResourceManager.GetString("P5949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P595() As String
            Get
                Return ResourceManager.GetString("P595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5950() As String
            Get
                Return ResourceManager.GetString("P5950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5951() As String
            Get
                Return ResourceManager.GetString("P5951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5952() As String
            Get
                Return ResourceManager.GetString("P5952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5953() As String
            Get
                Return ResourceManager.GetString("P5953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5954() As String
            Get
                Return ResourceManager.GetString("P5954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5955() As String
            Get
                Return ResourceManager.GetString("P5955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5956() As String
            Get
                Return ResourceManager.GetString("P5956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5957() As String
            Get
                Return ResourceManager.GetString("P5957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5958() As String
            Get
                Return ResourceManager.GetString("P5958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5959() As String
            Get
                Return ResourceManager.GetString("P5959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P596() As String
            Get
                Return ResourceManager.GetString("P596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5960() As String
            Get
                Return ResourceManager.GetString("P5960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5961() As String
            Get
                Return ResourceManager.GetString("P5961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5962() As String
            Get
                Return ResourceManager.GetString("P5962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5963() As String
            Get
                Return ResourceManager.GetString("P5963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5964() As String
            Get
                Return ResourceManager.GetString("P5964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5965() As String
            Get
                Return ResourceManager.GetString("P5965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5966() As String
            Get
                Return ResourceManager.GetString("P5966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5967() As String
            Get
                Return ResourceManager.GetString("P5967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5968() As String
            Get
                Return ResourceManager.GetString("P5968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5969() As String
            Get
                Return ResourceManager.GetString("P5969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P597() As String
            Get
                Return ResourceManager.GetString("P597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5970() As String
            Get
                Return ResourceManager.GetString("P5970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5971() As String
            Get
                Return ResourceManager.GetString("P5971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5972() As String
            Get
                Return ResourceManager.GetString("P5972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5973() As String
            Get
                Return ResourceManager.GetString("P5973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5974() As String
            Get
                Return ResourceManager.GetString("P5974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5975() As String
            Get
                Return ResourceManager.GetString("P5975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5976() As String
            Get
                Return ResourceManager.GetString("P5976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5977() As String
            Get
                Return ResourceManager.GetString("P5977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5978() As String
            Get
                Return ResourceManager.GetString("P5978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5979() As String
            Get
                Return ResourceManager.GetString("P5979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P598() As String
            Get
                Return ResourceManager.GetString("P598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5980() As String
            Get
                Return ResourceManager.GetString("P5980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5981() As String
            Get
                Return ResourceManager.GetString("P5981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5982() As String
            Get
                Return ResourceManager.GetString("P5982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5983() As String
            Get
                Return ResourceManager.GetString("P5983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5984() As String
            Get
                Return ResourceManager.GetString("P5984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5985() As String
            Get
                Return ResourceManager.GetString("P5985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5986() As String
            Get
                Return ResourceManager.GetString("P5986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5987() As String
            Get
                Return ResourceManager.GetString("P5987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5988() As String
            Get
                Return ResourceManager.GetString("P5988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5989() As String
            Get
                Return ResourceManager.GetString("P5989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P599() As String
            Get
                Return ResourceManager.GetString("P599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5990() As String
            Get
                Return ResourceManager.GetString("P5990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5991() As String
            Get
                Return ResourceManager.GetString("P5991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5992() As String
            Get
                Return ResourceManager.GetString("P5992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5993() As String
            Get
                Return ResourceManager.GetString("P5993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5994() As String
            Get
                Return ResourceManager.GetString("P5994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5995() As String
            Get
                Return ResourceManager.GetString("P5995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5996() As String
            Get
                Return ResourceManager.GetString("P5996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5997() As String
            Get
                Return ResourceManager.GetString("P5997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5998() As String
            Get
                Return ResourceManager.GetString("P5998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5999() As String
            Get
                Return ResourceManager.GetString("P5999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6() As String
            Get
                Return ResourceManager.GetString("P6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P60() As String
            Get
                Return ResourceManager.GetString("P60", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P600() As String
            Get
                Return ResourceManager.GetString("P600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6000() As String
            Get
                Return ResourceManager.GetString("P6000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6001() As String
            Get
                Return ResourceManager.GetString("P6001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6002() As String
            Get
                Return ResourceManager.GetString("P6002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6003() As String
            Get
                Return ResourceManager.GetString("P6003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6004() As String
            Get
                Return ResourceManager.GetString("P6004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6005() As String
            Get
                Return ResourceManager.GetString("P6005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6006() As String
            Get
                Return ResourceManager.GetString("P6006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6007() As String
            Get
                Return ResourceManager.GetString("P6007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6008() As String
            Get
                Return ResourceManager.GetString("P6008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6009() As String
            Get
                Return ResourceManager.GetString("P6009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P601() As String
            Get
                Return ResourceManager.GetString("P601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6010() As String
            Get
                Return ResourceManager.GetString("P6010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6011() As String
            Get
                Return ResourceManager.GetString("P6011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6012() As String
            Get
                Return ResourceManager.GetString("P6012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6013() As String
            Get
                Return ResourceManager.GetString("P6013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6014() As String
            Get
                Return ResourceManager.GetString("P6014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6015() As String
            Get
                Return ResourceManager.GetString("P6015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6016() As String
            Get
                Return ResourceManager.GetString("P6016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6017() As String
            Get
                Return ResourceManager.GetString("P6017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6018() As String
            Get
                Return ResourceManager.GetString("P6018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6019() As String
            Get
                Return ResourceManager.GetString("P6019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P602() As String
            Get
                Return ResourceManager.GetString("P602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6020() As String
            Get
                Return ResourceManager.GetString("P6020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6021() As String
            Get
                Return ResourceManager.GetString("P6021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6022() As String
            Get
                Return ResourceManager.GetString("P6022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6023() As String
            Get
                Return ResourceManager.GetString("P6023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6024() As String
            Get
                Return ResourceManager.GetString("P6024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6025() As String
            Get
                Return ResourceManager.GetString("P6025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6026() As String
            Get
                Return ResourceManager.GetString("P6026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6027() As String
            Get
                Return ResourceManager.GetString("P6027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6028() As String
            Get
                Return ResourceManager.GetString("P6028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6029() As String
            Get
                Return ResourceManager.GetString("P6029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P603() As String
            Get
                Return ResourceManager.GetString("P603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6030() As String
            Get
                Return ResourceManager.GetString("P6030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6031() As String
            Get
                Return ResourceManager.GetString("P6031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6032() As String
            Get
                Return ResourceManager.GetString("P6032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6033() As String
            Get
                Return ResourceManager.GetString("P6033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6034() As String
            Get
                Return ResourceManager.GetString("P6034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6035() As String
            Get
                Return ResourceManager.GetString("P6035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6036() As String
            Get
                Return ResourceManager.GetString("P6036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6037() As String
            Get
                Return ResourceManager.GetString("P6037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6038() As String
            Get
                Return ResourceManager.GetString("P6038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6039() As String
            Get
                Return ResourceManager.GetString("P6039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P604() As String
            Get
                Return ResourceManager.GetString("P604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6040() As String
            Get
                Return ResourceManager.GetString("P6040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6041() As String
            Get
                Return ResourceManager.GetString("P6041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6042() As String
            Get
                Return ResourceManager.GetString("P6042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6043() As String
            Get
                Return ResourceManager.GetString("P6043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6044() As String
            Get
                Return ResourceManager.GetString("P6044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6045() As String
            Get
                Return ResourceManager.GetString("P6045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6046() As String
            Get
                Return ResourceManager.GetString("P6046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6047() As String
            Get
                Return ResourceManager.GetString("P6047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6048() As String
            Get
                Return ResourceManager.GetString("P6048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6049() As String
            Get
                Return ResourceManager.GetString("P6049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P605() As String
            Get
                Return ResourceManager.GetString("P605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6050() As String
            Get
                Return ResourceManager.GetString("P6050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6051() As String
            Get
                Return ResourceManager.GetString("P6051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6052() As String
            Get
                Return ResourceManager.GetString("P6052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6053() As String
            Get
                Return ResourceManager.GetString("P6053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6054() As String
            Get
                Return ResourceManager.GetString("P6054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6055() As String
            Get
                Return ResourceManager.GetString("P6055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6056() As String
            Get
                Return ResourceManager.GetString("P6056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6057() As String
            Get
                Return ResourceManager.GetString("P6057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6058() As String
            Get
                Return ResourceManager.GetString("P6058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6059() As String
            Get
                Return ResourceManager.GetString("P6059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P606() As String
            Get
                Return ResourceManager.GetString("P606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6060() As String
            Get
                Return ResourceManager.GetString("P6060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6061() As String
            Get
                Return ResourceManager.GetString("P6061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6062() As String
            Get
                Return ResourceManager.GetString("P6062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6063() As String
            Get
                Return ResourceManager.GetString("P6063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6064() As String
            Get
                Return ResourceManager.GetString("P6064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6065() As String
            Get
                Return ResourceManager.GetString("P6065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6066() As String
            Get
                Return ResourceManager.GetString("P6066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6067() As String
            Get
                Return ResourceManager.GetString("P6067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6068() As String
            Get
                Return ResourceManager.GetString("P6068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6069() As String
            Get
                Return ResourceManager.GetString("P6069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P607() As String
            Get
                Return ResourceManager.GetString("P607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6070() As String
            Get
                Return ResourceManager.GetString("P6070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6071() As String
            Get
                Return ResourceManager.GetString("P6071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6072() As String
            Get
                Return ResourceManager.GetString("P6072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6073() As String
            Get
                Return ResourceManager.GetString("P6073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6074() As String
            Get
                Return ResourceManager.GetString("P6074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6075() As String
            Get
                Return ResourceManager.GetString("P6075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6076() As String
            Get
                Return ResourceManager.GetString("P6076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6077() As String
            Get
                Return ResourceManager.GetString("P6077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6078() As String
            Get
                Return ResourceManager.GetString("P6078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6079() As String
            Get
                Return ResourceManager.GetString("P6079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P608() As String
            Get
                Return ResourceManager.GetString("P608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6080() As String
            Get
                Return ResourceManager.GetString("P6080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6081() As String
            Get
                Return ResourceManager.GetString("P6081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6082() As String
            Get
                Return ResourceManager.GetString("P6082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6083() As String
            Get
                Return ResourceManager.GetString("P6083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6084() As String
            Get
                Return ResourceManager.GetString("P6084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6085() As String
            Get
                Return ResourceManager.GetString("P6085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6086() As String
            Get
                Return ResourceManager.GetString("P6086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6087() As String
            Get
                Return ResourceManager.GetString("P6087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6088() As String
            Get
                Return ResourceManager.GetString("P6088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6089() As String
            Get
                Return ResourceManager.GetString("P6089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P609() As String
            Get
                Return ResourceManager.GetString("P609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6090() As String
            Get
                Return ResourceManager.GetString("P6090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6091() As String
            Get
                Return ResourceManager.GetString("P6091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6092() As String
            Get
                Return ResourceManager.GetString("P6092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6093() As String
            Get
                Return ResourceManager.GetString("P6093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6094() As String
            Get
                Return ResourceManager.GetString("P6094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6095() As String
            Get
                Return ResourceManager.GetString("P6095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6096() As String
            Get
                Return ResourceManager.GetString("P6096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6097() As String
            Get
                Return ResourceManager.GetString("P6097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6098() As String
            Get
                Return ResourceManager.GetString("P6098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6099() As String
            Get
                Return ResourceManager.GetString("P6099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P61() As String
            Get
                Return ResourceManager.GetString("P61", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P610() As String
            Get
                Return ResourceManager.GetString("P610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6100() As String
            Get
                Return ResourceManager.GetString("P6100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6101() As String
            Get
                Return ResourceManager.GetString("P6101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6102() As String
            Get
                Return ResourceManager.GetString("P6102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6103() As String
            Get
                Return ResourceManager.GetString("P6103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6104() As String
            Get
                Return ResourceManager.GetString("P6104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6105() As String
            Get
                Return ResourceManager.GetString("P6105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6106() As String
            Get
                Return ResourceManager.GetString("P6106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6107() As String
            Get
                Return ResourceManager.GetString("P6107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6108() As String
            Get
                Return ResourceManager.GetString("P6108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6109() As String
            Get
                Return ResourceManager.GetString("P6109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P611() As String
            Get
                Return ResourceManager.GetString("P611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6110() As String
            Get
                Return ResourceManager.GetString("P6110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6111() As String
            Get
                Return ResourceManager.GetString("P6111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6112() As String
            Get
                Return ResourceManager.GetString("P6112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6113() As String
            Get
                Return ResourceManager.GetString("P6113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6114() As String
            Get
                Return ResourceManager.GetString("P6114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6115() As String
            Get
                Return ResourceManager.GetString("P6115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6116() As String
            Get
                Return ResourceManager.GetString("P6116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6117() As String
            Get
                Return ResourceManager.GetString("P6117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6118() As String
            Get
                Return ResourceManager.GetString("P6118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6119() As String
            Get
                Return ResourceManager.GetString("P6119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P612() As String
            Get
                Return ResourceManager.GetString("P612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6120() As String
            Get
                Return ResourceManager.GetString("P6120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6121() As String
            Get
                Return ResourceManager.GetString("P6121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6122() As String
            Get
                Return ResourceManager.GetString("P6122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6123() As String
            Get
                Return ResourceManager.GetString("P6123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6124() As String
            Get
                Return ResourceManager.GetString("P6124", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
