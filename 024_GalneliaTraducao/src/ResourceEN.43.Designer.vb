Option Strict On
Option Explicit On


Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P8771() As String
            Get
                Return ResourceManager.GetString("P8771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8772() As String
            Get
                Return ResourceManager.GetString("P8772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8773() As String
            Get
                Return ResourceManager.GetString("P8773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8774() As String
            Get
                Return ResourceManager.GetString("P8774", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8775() As String
            Get
                Return ResourceManager.GetString("P8775", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8776() As String
            Get
                Return ResourceManager.GetString("P8776", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8777() As String
            Get
                Return ResourceManager.GetString("P8777", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8778() As String
            Get
                Return ResourceManager.GetString("P8778", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8779() As String
            Get
                Return ResourceManager.GetString("P8779", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P878() As String
            Get
                Return ResourceManager.GetString("P878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8780() As String
            Get
                Return ResourceManager.GetString("P8780", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8781() As String
            Get
                Return ResourceManager.GetString("P8781", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8782() As String
            Get
                Return ResourceManager.GetString("P8782", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8783() As String
            Get
                Return ResourceManager.GetString("P8783", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8784() As String
            Get
                Return ResourceManager.GetString("P8784", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8785() As String
            Get
                Return ResourceManager.GetString("P8785", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8786() As String
            Get
                Return ResourceManager.GetString("P8786", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8787() As String
            Get
                Return ResourceManager.GetString("P8787", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8788() As String
            Get
                Return ResourceManager.GetString("P8788", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8789() As String
            Get
                Return ResourceManager.GetString("P8789", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P879() As String
            Get
                Return ResourceManager.GetString("P879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8790() As String
            Get
                Return ResourceManager.GetString("P8790", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8791() As String
            Get
                Return ResourceManager.GetString("P8791", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8792() As String
            Get
                Return ResourceManager.GetString("P8792", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8793() As String
            Get
                Return ResourceManager.GetString("P8793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8794() As String
            Get
                Return ResourceManager.GetString("P8794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8795() As String
            Get
                Return ResourceManager.GetString("P8795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8796() As String
            Get
                Return ResourceManager.GetString("P8796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8797() As String
            Get
                Return ResourceManager.GetString("P8797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8798() As String
            Get
                Return ResourceManager.GetString("P8798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8799() As String
            Get
                Return ResourceManager.GetString("P8799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P88() As String
            Get
                Return ResourceManager.GetString("P88", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P880() As String
            Get
                Return ResourceManager.GetString("P880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8800() As String
            Get
                Return ResourceManager.GetString("P8800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8801() As String
            Get
                Return ResourceManager.GetString("P8801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8802() As String
            Get
                Return ResourceManager.GetString("P8802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8803() As String
            Get
                Return ResourceManager.GetString("P8803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8804() As String
            Get
                Return ResourceManager.GetString("P8804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8805() As String
            Get
                Return ResourceManager.GetString("P8805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8806() As String
            Get
                Return ResourceManager.GetString("P8806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8807() As String
            Get
                Return ResourceManager.GetString("P8807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8808() As String
            Get
                Return ResourceManager.GetString("P8808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8809() As String
            Get
                Return ResourceManager.GetString("P8809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P881() As String
            Get
                Return ResourceManager.GetString("P881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8810() As String
            Get
                Return ResourceManager.GetString("P8810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8811() As String
            Get
                Return ResourceManager.GetString("P8811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8812() As String
            Get
                Return ResourceManager.GetString("P8812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8813() As String
            Get
                Return ResourceManager.GetString("P8813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8814() As String
            Get
                Return ResourceManager.GetString("P8814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8815() As String
            Get
                Return ResourceManager.GetString("P8815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8816() As String
            Get
                Return ResourceManager.GetString("P8816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8817() As String
            Get
                Return ResourceManager.GetString("P8817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8818() As String
            Get
                Return ResourceManager.GetString("P8818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8819() As String
            Get
                Return ResourceManager.GetString("P8819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P882() As String
            Get
                Return ResourceManager.GetString("P882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8820() As String
            Get
                Return ResourceManager.GetString("P8820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8821() As String
            Get
                Return ResourceManager.GetString("P8821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8822() As String
            Get
                Return ResourceManager.GetString("P8822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8823() As String
            Get
                Return ResourceManager.GetString("P8823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8824() As String
            Get
                Return ResourceManager.GetString("P8824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8825() As String
            Get
                Return ResourceManager.GetString("P8825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8826() As String
            Get
                Return ResourceManager.GetString("P8826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8827() As String
            Get
                Return ResourceManager.GetString("P8827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8828() As String
            Get
                Return ResourceManager.GetString("P8828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8829() As String
            Get
                Return ResourceManager.GetString("P8829", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P883() As String
            Get
                Return ResourceManager.GetString("P883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8830() As String
            Get
                Return ResourceManager.GetString("P8830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8831() As String
            Get
                Return ResourceManager.GetString("P8831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8832() As String
            Get
                Return ResourceManager.GetString("P8832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8833() As String
            Get
                Return ResourceManager.GetString("P8833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8834() As String
            Get
                Return ResourceManager.GetString("P8834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8835() As String
            Get
                Return ResourceManager.GetString("P8835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8836() As String
            Get
                Return ResourceManager.GetString("P8836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8837() As String
            Get
                Return ResourceManager.GetString("P8837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8838() As String
            Get
                Return ResourceManager.GetString("P8838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8839() As String
            Get
                Return ResourceManager.GetString("P8839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P884() As String
            Get
                Return ResourceManager.GetString("P884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8840() As String
            Get
                Return ResourceManager.GetString("P8840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8841() As String
            Get
                Return ResourceManager.GetString("P8841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8842() As String
            Get
                Return ResourceManager.GetString("P8842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8843() As String
            Get
                Return ResourceManager.GetString("P8843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8844() As String
            Get
                Return ResourceManager.GetString("P8844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8845() As String
            Get
                Return ResourceManager.GetString("P8845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8846() As String
            Get
                Return ResourceManager.GetString("P8846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8847() As String
            Get
                Return ResourceManager.GetString("P8847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8848() As String
            Get
                Return ResourceManager.GetString("P8848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8849() As String
            Get
                Return ResourceManager.GetString("P8849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P885() As String
            Get
                Return ResourceManager.GetString("P885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8850() As String
            Get
                Return ResourceManager.GetString("P8850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8851() As String
            Get
                Return ResourceManager.GetString("P8851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8852() As String
            Get
                Return ResourceManager.GetString("P8852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8853() As String
            Get
                Return ResourceManager.GetString("P8853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8854() As String
            Get
                Return ResourceManager.GetString("P8854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8855() As String
            Get
                Return ResourceManager.GetString("P8855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8856() As String
            Get
                Return ResourceManager.GetString("P8856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8857() As String
            Get
                Return ResourceManager.GetString("P8857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8858() As String
            Get
                Return ResourceManager.GetString("P8858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8859() As String
            Get
                Return ResourceManager.GetString("P8859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P886() As String
            Get
                Return ResourceManager.GetString("P886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8860() As String
            Get
                Return ResourceManager.GetString("P8860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8861() As String
            Get
                Return ResourceManager.GetString("P8861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8862() As String
            Get
                Return ResourceManager.GetString("P8862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8863() As String
            Get
                Return ResourceManager.GetString("P8863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8864() As String
            Get
                Return ResourceManager.GetString("P8864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8865() As String
            Get
                Return ResourceManager.GetString("P8865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8866() As String
            Get
                Return ResourceManager.GetString("P8866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8867() As String
            Get
                Return ResourceManager.GetString("P8867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8868() As String
            Get
                Return ResourceManager.GetString("P8868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8869() As String
            Get
                Return ResourceManager.GetString("P8869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P887() As String
            Get
                Return ResourceManager.GetString("P887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8870() As String
            Get
                Return ResourceManager.GetString("P8870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8871() As String
            Get
                Return ResourceManager.GetString("P8871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8872() As String
            Get
                Return ResourceManager.GetString("P8872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8873() As String
            Get
                Return ResourceManager.GetString("P8873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8874() As String
            Get
                Return ResourceManager.GetString("P8874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8875() As String
            Get
                Return ResourceManager.GetString("P8875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8876() As String
            Get
                Return ResourceManager.GetString("P8876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8877() As String
            Get
                Return ResourceManager.GetString("P8877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8878() As String
            Get
                Return ResourceManager.GetString("P8878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8879() As String
            Get
                Return ResourceManager.GetString("P8879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P888() As String
            Get
                Return ResourceManager.GetString("P888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8880() As String
            Get
                Return ResourceManager.GetString("P8880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8881() As String
            Get
                Return ResourceManager.GetString("P8881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8882() As String
            Get
                Return ResourceManager.GetString("P8882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8883() As String
            Get
                Return ResourceManager.GetString("P8883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8884() As String
            Get
                Return ResourceManager.GetString("P8884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8885() As String
            Get
                Return ResourceManager.GetString("P8885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8886() As String
            Get
                Return ResourceManager.GetString("P8886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8887() As String
            Get
                Return ResourceManager.GetString("P8887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8888() As String
            Get
                Return ResourceManager.GetString("P8888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8889() As String
            Get
                Return ResourceManager.GetString("P8889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P889() As String
            Get
                Return ResourceManager.GetString("P889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8890() As String
            Get
                Return ResourceManager.GetString("P8890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8891() As String
            Get
                Return ResourceManager.GetString("P8891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8892() As String
            Get
                Return ResourceManager.GetString("P8892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8893() As String
            Get
                Return ResourceManager.GetString("P8893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8894() As String
            Get
                Return ResourceManager.GetString("P8894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8895() As String
            Get
                Return ResourceManager.GetString("P8895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8896() As String
            Get
                Return ResourceManager.GetString("P8896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8897() As String
            Get
                Return ResourceManager.GetString("P8897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8898() As String
            Get
                Return ResourceManager.GetString("P8898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8899() As String
            Get
                Return ResourceManager.GetString("P8899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P89() As String
            Get
                Return ResourceManager.GetString("P89", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P890() As String
            Get
                Return ResourceManager.GetString("P890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8900() As String
            Get
                Return ResourceManager.GetString("P8900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8901() As String
            Get
                Return ResourceManager.GetString("P8901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8902() As String
            Get
                Return ResourceManager.GetString("P8902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8903() As String
            Get
                Return ResourceManager.GetString("P8903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8904() As String
            Get
                Return ResourceManager.GetString("P8904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8905() As String
            Get
                Return ResourceManager.GetString("P8905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8906() As String
            Get
                Return ResourceManager.GetString("P8906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8907() As String
            Get
                Return ResourceManager.GetString("P8907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8908() As String
            Get
                Return ResourceManager.GetString("P8908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8909() As String
            Get
                Return ResourceManager.GetString("P8909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P891() As String
            Get
                Return ResourceManager.GetString("P891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8910() As String
            Get
                Return ResourceManager.GetString("P8910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8911() As String
            Get
                Return ResourceManager.GetString("P8911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8912() As String
            Get
                Return ResourceManager.GetString("P8912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8913() As String
            Get
                Return ResourceManager.GetString("P8913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8914() As String
            Get
                Return ResourceManager.GetString("P8914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8915() As String
            Get
                Return ResourceManager.GetString("P8915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8916() As String
            Get
                Return ResourceManager.GetString("P8916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8917() As String
            Get
                Return ResourceManager.GetString("P8917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8918() As String
            Get
                Return ResourceManager.GetString("P8918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8919() As String
            Get
                Return ResourceManager.GetString("P8919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P892() As String
            Get
                Return ResourceManager.GetString("P892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8920() As String
            Get
                Return ResourceManager.GetString("P8920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8921() As String
            Get
                Return ResourceManager.GetString("P8921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8922() As String
            Get
                Return ResourceManager.GetString("P8922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8923() As String
            Get
                Return ResourceManager.GetString("P8923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8924() As String
            Get
                Return ResourceManager.GetString("P8924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8925() As String
            Get
                Return ResourceManager.GetString("P8925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8926() As String
            Get
                Return ResourceManager.GetString("P8926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8927() As String
            Get
                Return ResourceManager.GetString("P8927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8928() As String
            Get
                Return ResourceManager.GetString("P8928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8929() As String
            Get
                Return ResourceManager.GetString("P8929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P893() As String
            Get
                Return ResourceManager.GetString("P893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8930() As String
            Get
                Return ResourceManager.GetString("P8930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8931() As String
            Get
                Return ResourceManager.GetString("P8931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8932() As String
            Get
                Return ResourceManager.GetString("P8932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8933() As String
            Get
                Return ResourceManager.GetString("P8933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8934() As String
            Get
                Return ResourceManager.GetString("P8934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8935() As String
            Get
                Return ResourceManager.GetString("P8935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8936() As String
            Get
                Return ResourceManager.GetString("P8936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8937() As String
            Get
                Return ResourceManager.GetString("P8937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8938() As String
            Get
                Return ResourceManager.GetString("P8938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8939() As String
            Get
                Return ResourceManager.GetString("P8939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P894() As String
            Get
                Return ResourceManager.GetString("P894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8940() As String
            Get
                Return ResourceManager.GetString("P8940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8941() As String
            Get
                Return ResourceManager.GetString("P8941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8942() As String
            Get
                Return ResourceManager.GetString("P8942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8943() As String
            Get
                Return ResourceManager.GetString("P8943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8944() As String
            Get
                Return ResourceManager.GetString("P8944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8945() As String
            Get
                Return ResourceManager.GetString("P8945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8946() As String
            Get
                Return ResourceManager.GetString("P8946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8947() As String
            Get
                Return ResourceManager.GetString("P8947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8948() As String
            Get
                Return ResourceManager.GetString("P8948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8949() As String
            Get
                Return ResourceManager.GetString("P8949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P895() As String
            Get
                Return ResourceManager.GetString("P895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8950() As String
            Get
                Return ResourceManager.GetString("P8950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8951() As String
            Get
                Return ResourceManager.GetString("P8951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8952() As String
            Get
                Return ResourceManager.GetString("P8952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8953() As String
            Get
                Return ResourceManager.GetString("P8953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8954() As String
            Get
                Return ResourceManager.GetString("P8954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8955() As String
            Get
                Return ResourceManager.GetString("P8955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8956() As String
            Get
                Return ResourceManager.GetString("P8956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8957() As String
            Get
                Return ResourceManager.GetString("P8957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8958() As String
            Get
                Return ResourceManager.GetString("P8958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8959() As String
            Get
                Return ResourceManager.GetString("P8959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P896() As String
            Get
                Return ResourceManager.GetString("P896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8960() As String
            Get
                Return ResourceManager.GetString("P8960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8961() As String
            Get
                Return ResourceManager.GetString("P8961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8962() As String
            Get
                Return ResourceManager.GetString("P8962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8963() As String
            Get
                Return ResourceManager.GetString("P8963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8964() As String
            Get
                Return ResourceManager.GetString("P8964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8965() As String
            Get
                Return ResourceManager.GetString("P8965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8966() As String
            Get
                Return ResourceManager.GetString("P8966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8967() As String
            Get
                Return ResourceManager.GetString("P8967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8968() As String
            Get
                Return ResourceManager.GetString("P8968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8969() As String
            Get
                Return ResourceManager.GetString("P8969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P897() As String
            Get
                Return ResourceManager.GetString("P897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8970() As String
            Get
                Return ResourceManager.GetString("P8970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8971() As String
            Get
                Return ResourceManager.GetString("P8971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8972() As String
            Get
                Return ResourceManager.GetString("P8972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8973() As String
            Get
                Return ResourceManager.GetString("P8973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8974() As String
            Get
                Return ResourceManager.GetString("P8974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8975() As String
            Get
                Return ResourceManager.GetString("P8975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8976() As String
            Get
                Return ResourceManager.GetString("P8976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8977() As String
            Get
                Return ResourceManager.GetString("P8977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8978() As String
            Get
                Return ResourceManager.GetString("P8978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8979() As String
            Get
                Return ResourceManager.GetString("P8979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P898() As String
            Get
                Return ResourceManager.GetString("P898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8980() As String
            Get
                Return ResourceManager.GetString("P8980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8981() As String
            Get
                Return ResourceManager.GetString("P8981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8982() As String
            Get
                Return ResourceManager.GetString("P8982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8983() As String
            Get
                Return ResourceManager.GetString("P8983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8984() As String
            Get
                Return ResourceManager.GetString("P8984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8985() As String
            Get
                Return ResourceManager.GetString("P8985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8986() As String
            Get
                Return ResourceManager.GetString("P8986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8987() As String
            Get
                Return ResourceManager.GetString("P8987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8988() As String
            Get
                Return ResourceManager.GetString("P8988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8989() As String
            Get
                Return ResourceManager.GetString("P8989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P899() As String
            Get
                Return ResourceManager.GetString("P899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8990() As String
            Get
                Return ResourceManager.GetString("P8990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8991() As String
            Get
                Return ResourceManager.GetString("P8991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8992() As String
            Get
                Return ResourceManager.GetString("P8992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8993() As String
            Get
                Return ResourceManager.GetString("P8993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8994() As String
            Get
                Return ResourceManager.GetString("P8994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8995() As String
            Get
                Return ResourceManager.GetString("P8995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8996() As String
            Get
                Return ResourceManager.GetString("P8996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8997() As String
            Get
                Return ResourceManager.GetString("P8997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8998() As String
            Get
                Return ResourceManager.GetString("P8998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P8999() As String
            Get
                Return ResourceManager.GetString("P8999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9() As String
            Get
                Return ResourceManager.GetString("P9", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P90() As String
            Get
                Return ResourceManager.GetString("P90", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P900() As String
            Get
                Return ResourceManager.GetString("P900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9000() As String
            Get
                Return ResourceManager.GetString("P9000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9001() As String
            Get
                Return ResourceManager.GetString("P9001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9002() As String
            Get
                Return ResourceManager.GetString("P9002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9003() As String
            Get
                Return ResourceManager.GetString("P9003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9004() As String
            Get
                Return ResourceManager.GetString("P9004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9005() As String
            Get
                Return ResourceManager.GetString("P9005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9006() As String
            Get
                Return ResourceManager.GetString("P9006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9007() As String
            Get
                Return ResourceManager.GetString("P9007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9008() As String
            Get
                Return ResourceManager.GetString("P9008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9009() As String
            Get
                Return ResourceManager.GetString("P9009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P901() As String
            Get
                Return ResourceManager.GetString("P901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9010() As String
            Get
                Return ResourceManager.GetString("P9010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9011() As String
            Get
                Return ResourceManager.GetString("P9011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9012() As String
            Get
                Return ResourceManager.GetString("P9012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9013() As String
            Get
                Return ResourceManager.GetString("P9013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9014() As String
            Get
                Return ResourceManager.GetString("P9014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9015() As String
            Get
                Return ResourceManager.GetString("P9015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9016() As String
            Get
                Return ResourceManager.GetString("P9016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9017() As String
            Get
                Return ResourceManager.GetString("P9017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9018() As String
            Get
                Return ResourceManager.GetString("P9018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9019() As String
            Get
                Return ResourceManager.GetString("P9019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P902() As String
            Get
                Return ResourceManager.GetString("P902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9020() As String
            Get
                Return ResourceManager.GetString("P9020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9021() As String
            Get
                Return ResourceManager.GetString("P9021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9022() As String
            Get
                Return ResourceManager.GetString("P9022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9023() As String
            Get
                Return ResourceManager.GetString("P9023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9024() As String
            Get
                Return ResourceManager.GetString("P9024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9025() As String
            Get
                Return ResourceManager.GetString("P9025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9026() As String
            Get
                Return ResourceManager.GetString("P9026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9027() As String
            Get
                Return ResourceManager.GetString("P9027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9028() As String
            Get
                Return ResourceManager.GetString("P9028", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
