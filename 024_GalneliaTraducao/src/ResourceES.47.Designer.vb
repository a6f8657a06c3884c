Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P9804() As String
            Get
                Return ResourceManager.GetString("P9804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9805() As String
            Get
                Return ResourceManager.GetString("P9805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9806() As String
            Get
                Return ResourceManager.GetString("P9806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9807() As String
            Get
                Return ResourceManager.GetString("P9807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9808() As String
            Get
                Return ResourceManager.GetString("P9808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9809() As String
            Get
                Return ResourceManager.GetString("P9809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P981() As String
            Get
                Return ResourceManager.GetString("P981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9810() As String
            Get
                Return ResourceManager.GetString("P9810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9811() As String
            Get
                Return ResourceManager.GetString("P9811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9812() As String
            Get
                Return ResourceManager.GetString("P9812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9813() As String
            Get
                Return ResourceManager.GetString("P9813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9814() As String
            Get
                Return ResourceManager.GetString("P9814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9815() As String
            Get
                Return ResourceManager.GetString("P9815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9816() As String
            Get
                Return ResourceManager.GetString("P9816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9817() As String
            Get
                Return ResourceManager.GetString("P9817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9818() As String
            Get
                Return ResourceManager.GetString("P9818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9819() As String
            Get
                Return ResourceManager.GetString("P9819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P982() As String
            Get
                Return ResourceManager.GetString("P982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9820() As String
            Get
                Return ResourceManager.GetString("P9820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9821() As String
            Get
                Return ResourceManager.GetString("P9821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9822() As String
            Get
                Return ResourceManager.GetString("P9822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9823() As String
            Get
                Return ResourceManager.GetString("P9823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9824() As String
            Get
                Return ResourceManager.GetString("P9824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9825() As String
            Get
                Return ResourceManager.GetString("P9825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9826() As String
            Get
                Return ResourceManager.GetString("P9826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9827() As String
            Get
                Return ResourceManager.GetString("P9827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9828() As String
            Get
                Return ResourceManager.GetString("P9828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9829() As String
            Get
                Return ResourceManager.GetString("P9829", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P983() As String
            Get
                Return ResourceManager.GetString("P983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9830() As String
            Get
                Return ResourceManager.GetString("P9830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9831() As String
            Get
                Return ResourceManager.GetString("P9831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9832() As String
            Get
                Return ResourceManager.GetString("P9832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9833() As String
            Get
                Return ResourceManager.GetString("P9833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9834() As String
            Get
                Return ResourceManager.GetString("P9834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9835() As String
            Get
                Return ResourceManager.GetString("P9835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9836() As String
            Get
                Return ResourceManager.GetString("P9836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9837() As String
            Get
                Return ResourceManager.GetString("P9837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9838() As String
            Get
                Return ResourceManager.GetString("P9838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9839() As String
            Get
                Return ResourceManager.GetString("P9839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P984() As String
            Get
                Return ResourceManager.GetString("P984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9840() As String
            Get
                Return ResourceManager.GetString("P9840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9841() As String
            Get
                Return ResourceManager.GetString("P9841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9842() As String
            Get
                Return ResourceManager.GetString("P9842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9843() As String
            Get
                Return ResourceManager.GetString("P9843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9844() As String
            Get
                Return ResourceManager.GetString("P9844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9845() As String
            Get
                Return ResourceManager.GetString("P9845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9846() As String
            Get
                Return ResourceManager.GetString("P9846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9847() As String
            Get
                Return ResourceManager.GetString("P9847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9848() As String
            Get
                Return ResourceManager.GetString("P9848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9849() As String
            Get
                Return ResourceManager.GetString("P9849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P985() As String
            Get
                Return ResourceManager.GetString("P985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9850() As String
            Get
                Return ResourceManager.GetString("P9850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9851() As String
            Get
                Return ResourceManager.GetString("P9851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9852() As String
            Get
                Return ResourceManager.GetString("P9852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9853() As String
            Get
                Return ResourceManager.GetString("P9853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9854() As String
            Get
                Return ResourceManager.GetString("P9854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9855() As String
            Get
                Return ResourceManager.GetString("P9855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9856() As String
            Get
                Return ResourceManager.GetString("P9856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9857() As String
            Get
                Return ResourceManager.GetString("P9857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9858() As String
            Get
                Return ResourceManager.GetString("P9858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9859() As String
            Get
                Return ResourceManager.GetString("P9859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P986() As String
            Get
                Return ResourceManager.GetString("P986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9860() As String
            Get
                Return ResourceManager.GetString("P9860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9861() As String
            Get
                Return ResourceManager.GetString("P9861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9862() As String
            Get
                Return ResourceManager.GetString("P9862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9863() As String
            Get
                Return ResourceManager.GetString("P9863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9864() As String
            Get
                Return ResourceManager.GetString("P9864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9865() As String
            Get
                Return ResourceManager.GetString("P9865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9866() As String
            Get
                Return ResourceManager.GetString("P9866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9867() As String
            Get
                Return ResourceManager.GetString("P9867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9868() As String
            Get
                Return ResourceManager.GetString("P9868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9869() As String
            Get
                Return ResourceManager.GetString("P9869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P987() As String
            Get
                Return ResourceManager.GetString("P987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9870() As String
            Get
                Return ResourceManager.GetString("P9870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9871() As String
            Get
                Return ResourceManager.GetString("P9871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9872() As String
            Get
                Return ResourceManager.GetString("P9872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9873() As String
            Get
                Return ResourceManager.GetString("P9873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9874() As String
            Get
                Return ResourceManager.GetString("P9874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9875() As String
            Get
                Return ResourceManager.GetString("P9875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9876() As String
            Get
                Return ResourceManager.GetString("P9876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9877() As String
            Get
                Return ResourceManager.GetString("P9877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9878() As String
            Get
                Return ResourceManager.GetString("P9878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9879() As String
            Get
                Return ResourceManager.GetString("P9879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P988() As String
            Get
                Return ResourceManager.GetString("P988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9880() As String
            Get
                Return ResourceManager.GetString("P9880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9881() As String
            Get
                Return ResourceManager.GetString("P9881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9882() As String
            Get
                Return ResourceManager.GetString("P9882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9883() As String
            Get
                Return ResourceManager.GetString("P9883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9884() As String
            Get
                Return ResourceManager.GetString("P9884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9885() As String
            Get
                Return ResourceManager.GetString("P9885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9886() As String
            Get
                Return ResourceManager.GetString("P9886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9887() As String
            Get
                Return ResourceManager.GetString("P9887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9888() As String
            Get
                Return ResourceManager.GetString("P9888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9889() As String
            Get
                Return ResourceManager.GetString("P9889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P989() As String
            Get
                Return ResourceManager.GetString("P989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9890() As String
            Get
                Return ResourceManager.GetString("P9890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9891() As String
            Get
                Return ResourceManager.GetString("P9891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9892() As String
            Get
                Return ResourceManager.GetString("P9892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9893() As String
            Get
                Return ResourceManager.GetString("P9893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9894() As String
            Get
                Return ResourceManager.GetString("P9894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9895() As String
            Get
                Return ResourceManager.GetString("P9895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9896() As String
            Get
                Return ResourceManager.GetString("P9896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9897() As String
            Get
                Return ResourceManager.GetString("P9897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9898() As String
            Get
                Return ResourceManager.GetString("P9898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9899() As String
            Get
                Return ResourceManager.GetString("P9899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P99() As String
            Get
                Return ResourceManager.GetString("P99", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P990() As String
            Get
                Return ResourceManager.GetString("P990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9900() As String
            Get
                Return ResourceManager.GetString("P9900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9901() As String
            Get
                Return ResourceManager.GetString("P9901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9902() As String
            Get
                Return ResourceManager.GetString("P9902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9903() As String
            Get
                Return ResourceManager.GetString("P9903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9904() As String
            Get
                Return ResourceManager.GetString("P9904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9905() As String
            Get
                Return ResourceManager.GetString("P9905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9906() As String
            Get
                Return ResourceManager.GetString("P9906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9907() As String
            Get
                Return ResourceManager.GetString("P9907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9908() As String
            Get
                Return ResourceManager.GetString("P9908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9909() As String
            Get
                Return ResourceManager.GetString("P9909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P991() As String
            Get
                Return ResourceManager.GetString("P991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9910() As String
            Get
                Return ResourceManager.GetString("P9910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9911() As String
            Get
                Return ResourceManager.GetString("P9911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9912() As String
            Get
                Return ResourceManager.GetString("P9912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9913() As String
            Get
                Return ResourceManager.GetString("P9913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9914() As String
            Get
                Return ResourceManager.GetString("P9914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9915() As String
            Get
                Return ResourceManager.GetString("P9915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9916() As String
            Get
                Return ResourceManager.GetString("P9916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9917() As String
            Get
                Return ResourceManager.GetString("P9917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9918() As String
            Get
                Return ResourceManager.GetString("P9918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9919() As String
            Get
                Return ResourceManager.GetString("P9919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P992() As String
            Get
                Return ResourceManager.GetString("P992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9920() As String
            Get
                Return ResourceManager.GetString("P9920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9921() As String
            Get
                Return ResourceManager.GetString("P9921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9922() As String
            Get
                Return ResourceManager.GetString("P9922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9923() As String
            Get
                Return ResourceManager.GetString("P9923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9924() As String
            Get
                Return ResourceManager.GetString("P9924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9925() As String
            Get
                Return ResourceManager.GetString("P9925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9926() As String
            Get
                Return ResourceManager.GetString("P9926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9927() As String
            Get
                Return ResourceManager.GetString("P9927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9928() As String
            Get
                Return ResourceManager.GetString("P9928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9929() As String
            Get
                Return ResourceManager.GetString("P9929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P993() As String
            Get
                Return ResourceManager.GetString("P993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9930() As String
            Get
                Return ResourceManager.GetString("P9930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9931() As String
            Get
                Return ResourceManager.GetString("P9931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9932() As String
            Get
                Return ResourceManager.GetString("P9932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9933() As String
            Get
                Return ResourceManager.GetString("P9933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9934() As String
            Get
                Return ResourceManager.GetString("P9934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9935() As String
            Get
                Return ResourceManager.GetString("P9935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9936() As String
            Get
                Return ResourceManager.GetString("P9936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9937() As String
            Get
                Return ResourceManager.GetString("P9937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9938() As String
            Get
                Return ResourceManager.GetString("P9938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9939() As String
            Get
                Return ResourceManager.GetString("P9939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P994() As String
            Get
                Return ResourceManager.GetString("P994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9940() As String
            Get
                Return ResourceManager.GetString("P9940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9941() As String
            Get
                Return ResourceManager.GetString("P9941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9942() As String
            Get
                Return ResourceManager.GetString("P9942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9943() As String
            Get
                Return ResourceManager.GetString("P9943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9944() As String
            Get
                Return ResourceManager.GetString("P9944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9945() As String
            Get
                Return ResourceManager.GetString("P9945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9946() As String
            Get
                Return ResourceManager.GetString("P9946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9947() As String
            Get
                Return ResourceManager.GetString("P9947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9948() As String
            Get
                Return ResourceManager.GetString("P9948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9949() As String
            Get
                Return ResourceManager.GetString("P9949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P995() As String
            Get
                Return ResourceManager.GetString("P995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9950() As String
            Get
                Return ResourceManager.GetString("P9950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9951() As String
            Get
                Return ResourceManager.GetString("P9951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9952() As String
            Get
                Return ResourceManager.GetString("P9952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9953() As String
            Get
                Return ResourceManager.GetString("P9953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9954() As String
            Get
                Return ResourceManager.GetString("P9954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9955() As String
            Get
                Return ResourceManager.GetString("P9955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9956() As String
            Get
                Return ResourceManager.GetString("P9956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9957() As String
            Get
                Return ResourceManager.GetString("P9957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9958() As String
            Get
                Return ResourceManager.GetString("P9958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9959() As String
            Get
                Return ResourceManager.GetString("P9959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P996() As String
            Get
                Return ResourceManager.GetString("P996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9960() As String
            Get
                Return ResourceManager.GetString("P9960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9961() As String
            Get
                Return ResourceManager.GetString("P9961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9962() As String
            Get
                Return ResourceManager.GetString("P9962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9963() As String
            Get
                Return ResourceManager.GetString("P9963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9964() As String
            Get
                Return ResourceManager.GetString("P9964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9965() As String
            Get
                Return ResourceManager.GetString("P9965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9966() As String
            Get
                Return ResourceManager.GetString("P9966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9967() As String
            Get
                Return ResourceManager.GetString("P9967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9968() As String
            Get
                Return ResourceManager.GetString("P9968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9969() As String
            Get
                Return ResourceManager.GetString("P9969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P997() As String
            Get
                Return ResourceManager.GetString("P997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9970() As String
            Get
                Return ResourceManager.GetString("P9970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9971() As String
            Get
                Return ResourceManager.GetString("P9971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9972() As String
            Get
                Return ResourceManager.GetString("P9972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9973() As String
            Get
                Return ResourceManager.GetString("P9973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9974() As String
            Get
                Return ResourceManager.GetString("P9974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9975() As String
            Get
                Return ResourceManager.GetString("P9975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9976() As String
            Get
                Return ResourceManager.GetString("P9976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9977() As String
            Get
                Return ResourceManager.GetString("P9977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9978() As String
            Get
                Return ResourceManager.GetString("P9978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9979() As String
            Get
                Return ResourceManager.GetString("P9979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P998() As String
            Get
                Return ResourceManager.GetString("P998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9980() As String
            Get
                Return ResourceManager.GetString("P9980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9981() As String
            Get
                Return ResourceManager.GetString("P9981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9982() As String
            Get
                Return ResourceManager.GetString("P9982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9983() As String
            Get
                Return ResourceManager.GetString("P9983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9984() As String
            Get
                Return ResourceManager.GetString("P9984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9985() As String
            Get
                Return ResourceManager.GetString("P9985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9986() As String
            Get
                Return ResourceManager.GetString("P9986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9987() As String
            Get
                Return ResourceManager.GetString("P9987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9988() As String
            Get
                Return ResourceManager.GetString("P9988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9989() As String
            Get
                Return ResourceManager.GetString("P9989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P999() As String
            Get
                Return ResourceManager.GetString("P999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9990() As String
            Get
                Return ResourceManager.GetString("P9990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9991() As String
            Get
                Return ResourceManager.GetString("P9991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9992() As String
            Get
                Return ResourceManager.GetString("P9992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9993() As String
            Get
                Return ResourceManager.GetString("P9993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9994() As String
            Get
                Return ResourceManager.GetString("P9994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9995() As String
            Get
                Return ResourceManager.GetString("P9995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9996() As String
            Get
                Return ResourceManager.GetString("P9996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9997() As String
            Get
                Return ResourceManager.GetString("P9997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9998() As String
            Get
                Return ResourceManager.GetString("P9998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9999() As String
            Get
                Return ResourceManager.GetString("P9999", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
