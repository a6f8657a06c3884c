Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Class ResourceEN
        Inherits Object

        Friend Shared ReadOnly Property P4638() As String
            Get
                Return ResourceManager.GetString("P4638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4639() As String
            Get
                Return ResourceManager.GetString("P4639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P464() As String
            Get
                Return ResourceManager.GetString("P464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4640() As String
            Get
                Return ResourceManager.GetString("P4640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4641() As String
            Get
                Return ResourceManager.GetString("P4641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4642() As String
            Get
                Return ResourceManager.GetString("P4642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4643() As String
            Get
                Return ResourceManager.GetString("P4643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4644() As String
            Get
                Return ResourceManager.GetString("P4644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4645() As String
            Get
                Return ResourceManager.GetString("P4645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4646() As String
            Get
                Return ResourceManager.GetString("P4646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4647() As String
            Get
                Return ResourceManager.GetString("P4647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4648() As String
            Get
                Return ResourceManager.GetString("P4648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4649() As String
            Get
                Return ResourceManager.GetString("P4649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P465() As String
            Get
                Return ResourceManager.GetString("P465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4650() As String
            Get
                Return ResourceManager.GetString("P4650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4651() As String
            Get
                Return ResourceManager.GetString("P4651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4652() As String
            Get
                Return ResourceManager.GetString("P4652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4653() As String
            Get
                Return ResourceManager.GetString("P4653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4654() As String
            Get
                Return ResourceManager.GetString("P4654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4655() As String
            Get
                Return ResourceManager.GetString("P4655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4656() As String
            Get
                Return ResourceManager.GetString("P4656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4657() As String
            Get
                Return ResourceManager.GetString("P4657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4658() As String
            Get
                Return ResourceManager.GetString("P4658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4659() As String
            Get
                Return ResourceManager.GetString("P4659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P466() As String
            Get
                Return ResourceManager.GetString("P466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4660() As String
            Get
                Return ResourceManager.GetString("P4660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4661() As String
            Get
                Return ResourceManager.GetString("P4661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4662() As String
            Get
                Return ResourceManager.GetString("P4662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4663() As String
            Get
                Return ResourceManager.GetString("P4663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4664() As String
            Get
                Return ResourceManager.GetString("P4664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4665() As String
            Get
                Return ResourceManager.GetString("P4665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4666() As String
            Get
                Return ResourceManager.GetString("P4666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4667() As String
            Get
                Return ResourceManager.GetString("P4667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4668() As String
            Get
                Return ResourceManager.GetString("P4668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4669() As String
            Get
                Return ResourceManager.GetString("P4669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P467() As String
            Get
                Return ResourceManager.GetString("P467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4670() As String
            Get
                Return ResourceManager.GetString("P4670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4671() As String
            Get
                Return ResourceManager.GetString("P4671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4672() As String
            Get
                Return ResourceManager.GetString("P4672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4673() As String
            Get
                Return ResourceManager.GetString("P4673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4674() As String
            Get
                Return ResourceManager.GetString("P4674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4675() As String
            Get
                Return ResourceManager.GetString("P4675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4676() As String
            Get
                Return ResourceManager.GetString("P4676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4677() As String
            Get
                Return ResourceManager.GetString("P4677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4678() As String
            Get
                Return ResourceManager.GetString("P4678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4679() As String
            Get
                Return ResourceManager.GetString("P4679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P468() As String
            Get
                Return ResourceManager.GetString("P468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4680() As String
            Get
                Return ResourceManager.GetString("P4680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4681() As String
            Get
                Return ResourceManager.GetString("P4681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4682() As String
            Get
                Return ResourceManager.GetString("P4682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4683() As String
            Get
                Return ResourceManager.GetString("P4683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4684() As String
            Get
                Return ResourceManager.GetString("P4684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4685() As String
            Get
                Return ResourceManager.GetString("P4685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4686() As String
            Get
                Return ResourceManager.GetString("P4686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4687() As String
            Get
                Return ResourceManager.GetString("P4687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4688() As String
            Get
                Return ResourceManager.GetString("P4688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4689() As String
            Get
                Return ResourceManager.GetString("P4689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P469() As String
            Get
                Return ResourceManager.GetString("P469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4690() As String
            Get
                Return ResourceManager.GetString("P4690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4691() As String
            Get
                Return ResourceManager.GetString("P4691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4692() As String
            Get
                Return ResourceManager.GetString("P4692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4693() As String
            Get
                Return ResourceManager.GetString("P4693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4694() As String
            Get
                Return ResourceManager.GetString("P4694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4695() As String
            Get
                Return ResourceManager.GetString("P4695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4696() As String
            Get
                Return ResourceManager.GetString("P4696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4697() As String
            Get
                Return ResourceManager.GetString("P4697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4698() As String
            Get
                Return ResourceManager.GetString("P4698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4699() As String
            Get
                Return ResourceManager.GetString("P4699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P47() As String
            Get
                Return ResourceManager.GetString("P47", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P470() As String
            Get
                Return ResourceManager.GetString("P470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4700() As String
            Get
                Return ResourceManager.GetString("P4700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4701() As String
            Get
                Return ResourceManager.GetString("P4701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4702() As String
            Get
                Return ResourceManager.GetString("P4702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4703() As String
            Get
                Return ResourceManager.GetString("P4703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4704() As String
            Get
                Return ResourceManager.GetString("P4704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4705() As String
            Get
                Return ResourceManager.GetString("P4705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4706() As String
            Get
                Return ResourceManager.GetString("P4706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4707() As String
            Get
                Return ResourceManager.GetString("P4707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4708() As String
            Get
                Return ResourceManager.GetString("P4708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4709() As String
            Get
                Return ResourceManager.GetString("P4709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P471() As String
            Get
                Return ResourceManager.GetString("P471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4710() As String
            Get
                Return ResourceManager.GetString("P4710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4711() As String
            Get
                Return ResourceManager.GetString("P4711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4712() As String
            Get
                Return ResourceManager.GetString("P4712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4713() As String
            Get
                Return ResourceManager.GetString("P4713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4714() As String
            Get
                Return ResourceManager.GetString("P4714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4715() As String
            Get
                Return ResourceManager.GetString("P4715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4716() As String
            Get
                Return ResourceManager.GetString("P4716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4717() As String
            Get
                Return ResourceManager.GetString("P4717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4718() As String
            Get
                Return ResourceManager.GetString("P4718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4719() As String
            Get
                Return ResourceManager.GetString("P4719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P472() As String
            Get
                Return ResourceManager.GetString("P472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4720() As String
            Get
                Return ResourceManager.GetString("P4720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4721() As String
            Get
                Return ResourceManager.GetString("P4721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4722() As String
            Get
                Return ResourceManager.GetString("P4722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4723() As String
            Get
                Return ResourceManager.GetString("P4723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4724() As String
            Get
                Return ResourceManager.GetString("P4724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4725() As String
            Get
                Return ResourceManager.GetString("P4725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4726() As String
            Get
                Return ResourceManager.GetString("P4726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4727() As String
            Get
                Return ResourceManager.GetString("P4727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4728() As String
            Get
                Return ResourceManager.GetString("P4728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4729() As String
            Get
                Return ResourceManager.GetString("P4729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P473() As String
            Get
                Return ResourceManager.GetString("P473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4730() As String
            Get
                Return ResourceManager.GetString("P4730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4731() As String
            Get
                Return ResourceManager.GetString("P4731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4732() As String
            Get
                Return ResourceManager.GetString("P4732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4733() As String
            Get
                Return ResourceManager.GetString("P4733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4734() As String
            Get
                Return ResourceManager.GetString("P4734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4735() As String
            Get
                Return ResourceManager.GetString("P4735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4736() As String
            Get
                Return ResourceManager.GetString("P4736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4737() As String
            Get
                Return ResourceManager.GetString("P4737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4738() As String
            Get
                Return ResourceManager.GetString("P4738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4739() As String
            Get
                Return ResourceManager.GetString("P4739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P474() As String
            Get
                Return ResourceManager.GetString("P474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4740() As String
            Get
                Return ResourceManager.GetString("P4740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4741() As String
            Get
                Return ResourceManager.GetString("P4741", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4742() As String
            Get
                Return ResourceManager.GetString("P4742", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4743() As String
            Get
                Return ResourceManager.GetString("P4743", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4744() As String
            Get
                Return ResourceManager.GetString("P4744", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4745() As String
            Get
                Return ResourceManager.GetString("P4745", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4746() As String
            Get
                Return ResourceManager.GetString("P4746", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4747() As String
            Get
                Return ResourceManager.GetString("P4747", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4748() As String
            Get
                Return ResourceManager.GetString("P4748", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4749() As String
            Get
                Return ResourceManager.GetString("P4749", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P475() As String
            Get
                Return ResourceManager.GetString("P475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4750() As String
            Get
                Return ResourceManager.GetString("P4750", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4751() As String
            Get
                Return ResourceManager.GetString("P4751", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4752() As String
            Get
                Return ResourceManager.GetString("P4752", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4753() As String
            Get
                Return ResourceManager.GetString("P4753", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4754() As String
            Get
                Return ResourceManager.GetString("P4754", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4755() As String
            Get
                Return ResourceManager.GetString("P4755", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4756() As String
            Get
                Return ResourceManager.GetString("P4756", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4757() As String
            Get
                Return ResourceManager.GetString("P4757", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4758() As String
            Get
                Return ResourceManager.GetString("P4758", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4759() As String
            Get
                Return ResourceManager.GetString("P4759", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P476() As String
            Get
                Return ResourceManager.GetString("P476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4760() As String
            Get
                Return ResourceManager.GetString("P4760", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4761() As String
            Get
                Return ResourceManager.GetString("P4761", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4762() As String
            Get
                Return ResourceManager.GetString("P4762", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4763() As String
            Get
                Return ResourceManager.GetString("P4763", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4764() As String
            Get
                Return ResourceManager.GetString("P4764", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4765() As String
            Get
                Return ResourceManager.GetString("P4765", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4766() As String
            Get
                Return ResourceManager.GetString("P4766", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4767() As String
            Get
                Return ResourceManager.GetString("P4767", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4768() As String
            Get
                Return ResourceManager.GetString("P4768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4769() As String
            Get
                Return ResourceManager.GetString("P4769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P477() As String
            Get
                Return ResourceManager.GetString("P477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4770() As String
            Get
                Return ResourceManager.GetString("P4770", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4771() As String
            Get
                Return ResourceManager.GetString("P4771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4772() As String
            Get
                Return ResourceManager.GetString("P4772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4773() As String
            Get
                Return ResourceManager.GetString("P4773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4774() As String
            Get
                Return ResourceManager.GetString("P4774", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4775() As String
            Get
                Return ResourceManager.GetString("P4775", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4776() As String
            Get
                Return ResourceManager.GetString("P4776", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4777() As String
            Get
                Return ResourceManager.GetString("P4777", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4778() As String
            Get
                Return ResourceManager.GetString("P4778", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4779() As String
            Get
                Return ResourceManager.GetString("P4779", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P478() As String
            Get
                Return ResourceManager.GetString("P478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4780() As String
            Get
                Return ResourceManager.GetString("P4780", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4781() As String
            Get
                Return ResourceManager.GetString("P4781", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4782() As String
            Get
                Return ResourceManager.GetString("P4782", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4783() As String
            Get
                Return ResourceManager.GetString("P4783", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4784() As String
            Get
                Return ResourceManager.GetString("P4784", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4785() As String
            Get
                Return ResourceManager.GetString("P4785", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4786() As String
            Get
                Return ResourceManager.GetString("P4786", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4787() As String
            Get
                Return ResourceManager.GetString("P4787", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4788() As String
            Get
                Return ResourceManager.GetString("P4788", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4789() As String
            Get
                Return ResourceManager.GetString("P4789", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P479() As String
            Get
                Return ResourceManager.GetString("P479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4790() As String
            Get
                Return ResourceManager.GetString("P4790", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4791() As String
            Get
                Return ResourceManager.GetString("P4791", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4792() As String
            Get
                Return ResourceManager.GetString("P4792", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4793() As String
            Get
                Return ResourceManager.GetString("P4793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4794() As String
            Get
                Return ResourceManager.GetString("P4794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4795() As String
            Get
                Return ResourceManager.GetString("P4795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4796() As String
            Get
                Return ResourceManager.GetString("P4796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4797() As String
            Get
                Return ResourceManager.GetString("P4797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4798() As String
            Get
                Return ResourceManager.GetString("P4798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4799() As String
            Get
                Return ResourceManager.GetString("P4799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P48() As String
            Get
                Return ResourceManager.GetString("P48", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P480() As String
            Get
                Return ResourceManager.GetString("P480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4800() As String
            Get
                Return ResourceManager.GetString("P4800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4801() As String
            Get
                Return ResourceManager.GetString("P4801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4802() As String
            Get
                Return ResourceManager.GetString("P4802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4803() As String
            Get
                Return ResourceManager.GetString("P4803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4804() As String
            Get
                Return ResourceManager.GetString("P4804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4805() As String
            Get
                Return ResourceManager.GetString("P4805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4806() As String
            Get
                Return ResourceManager.GetString("P4806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4807() As String
            Get
                Return ResourceManager.GetString("P4807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4808() As String
            Get
                Return ResourceManager.GetString("P4808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4809() As String
            Get
                Return ResourceManager.GetString("P4809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P481() As String
            Get
                Return ResourceManager.GetString("P481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4810() As String
            Get
                Return ResourceManager.GetString("P4810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4811() As String
            Get
                Return ResourceManager.GetString("P4811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4812() As String
            Get
                Return ResourceManager.GetString("P4812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4813() As String
            Get
                Return ResourceManager.GetString("P4813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4814() As String
            Get
                Return ResourceManager.GetString("P4814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4815() As String
            Get
                Return ResourceManager.GetString("P4815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4816() As String
            Get
                Return ResourceManager.GetString("P4816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4817() As String
            Get
                Return ResourceManager.GetString("P4817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4818() As String
            Get
                Return ResourceManager.GetString("P4818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4819() As String
            Get
                Return ResourceManager.GetString("P4819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P482() As String
            Get
                Return ResourceManager.GetString("P482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4820() As String
            Get
                Return ResourceManager.GetString("P4820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4821() As String
            Get
                Return ResourceManager.GetString("P4821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4822() As String
            Get
                Return ResourceManager.GetString("P4822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4823() As String
            Get
                Return ResourceManager.GetString("P4823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4824() As String
            Get
                Return ResourceManager.GetString("P4824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4825() As String
            Get
                Return ResourceManager.GetString("P4825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4826() As String
            Get
                Return ResourceManager.GetString("P4826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4827() As String
            Get
                Return ResourceManager.GetString("P4827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4828() As String
            Get
                Return ResourceManager.GetString("P4828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4829() As String
            Get
                Return ResourceManager.GetString("P4829", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P483() As String
            Get
                Return ResourceManager.GetString("P483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4830() As String
            Get
                Return ResourceManager.GetString("P4830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4831() As String
            Get
                Return ResourceManager.GetString("P4831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4832() As String
            Get
                Return ResourceManager.GetString("P4832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4833() As String
            Get
                Return ResourceManager.GetString("P4833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4834() As String
            Get
                Return ResourceManager.GetString("P4834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4835() As String
            Get
                Return ResourceManager.GetString("P4835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4836() As String
            Get
                Return ResourceManager.GetString("P4836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4837() As String
            Get
                Return ResourceManager.GetString("P4837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4838() As String
            Get
                Return ResourceManager.GetString("P4838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4839() As String
            Get
                Return ResourceManager.GetString("P4839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P484() As String
            Get
                Return ResourceManager.GetString("P484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4840() As String
            Get
                Return ResourceManager.GetString("P4840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4841() As String
            Get
                Return ResourceManager.GetString("P4841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4842() As String
            Get
                Return ResourceManager.GetString("P4842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4843() As String
            Get
                Return ResourceManager.GetString("P4843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4844() As String
            Get
                Return ResourceManager.GetString("P4844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4845() As String
            Get
                Return ResourceManager.GetString("P4845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4846() As String
            Get
                Return ResourceManager.GetString("P4846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4847() As String
            Get
                Return ResourceManager.GetString("P4847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4848() As String
            Get
                Return ResourceManager.GetString("P4848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4849() As String
            Get
                Return ResourceManager.GetString("P4849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P485() As String
            Get
                Return ResourceManager.GetString("P485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4850() As String
            Get
                Return ResourceManager.GetString("P4850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4851() As String
            Get
                Return ResourceManager.GetString("P4851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4852() As String
            Get
                Return ResourceManager.GetString("P4852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4853() As String
            Get
                Return ResourceManager.GetString("P4853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4854() As String
            Get
                Return ResourceManager.GetString("P4854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4855() As String
            Get
                Return ResourceManager.GetString("P4855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4856() As String
            Get
                Return ResourceManager.GetString("P4856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4857() As String
            Get
                Return ResourceManager.GetString("P4857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4858() As String
            Get
                Return ResourceManager.GetString("P4858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4859() As String
            Get
                Return ResourceManager.GetString("P4859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P486() As String
            Get
                Return ResourceManager.GetString("P486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4860() As String
            Get
                Return ResourceManager.GetString("P4860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4861() As String
            Get
                Return ResourceManager.GetString("P4861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4862() As String
            Get
                Return ResourceManager.GetString("P4862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4863() As String
            Get
                Return ResourceManager.GetString("P4863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4864() As String
            Get
                Return ResourceManager.GetString("P4864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4865() As String
            Get
                Return ResourceManager.GetString("P4865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4866() As String
            Get
                Return ResourceManager.GetString("P4866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4867() As String
            Get
                Return ResourceManager.GetString("P4867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4868() As String
            Get
                Return ResourceManager.GetString("P4868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4869() As String
            Get
                Return ResourceManager.GetString("P4869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P487() As String
            Get
                Return ResourceManager.GetString("P487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4870() As String
            Get
                Return ResourceManager.GetString("P4870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4871() As String
            Get
                Return ResourceManager.GetString("P4871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4872() As String
            Get
                Return ResourceManager.GetString("P4872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4873() As String
            Get
                Return ResourceManager.GetString("P4873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4874() As String
            Get
                Return ResourceManager.GetString("P4874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4875() As String
            Get
                Return ResourceManager.GetString("P4875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4876() As String
            Get
                Return ResourceManager.GetString("P4876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4877() As String
            Get
                Return ResourceManager.GetString("P4877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4878() As String
            Get
                Return ResourceManager.GetString("P4878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4879() As String
            Get
                Return ResourceManager.GetString("P4879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P488() As String
            Get
                Return ResourceManager.GetString("P488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4880() As String
            Get
                Return ResourceManager.GetString("P4880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4881() As String
            Get
                Return ResourceManager.GetString("P4881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4882() As String
            Get
                Return ResourceManager.GetString("P4882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4883() As String
            Get
                Return ResourceManager.GetString("P4883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4884() As String
            Get
                Return ResourceManager.GetString("P4884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4885() As String
            Get
                Return ResourceManager.GetString("P4885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4886() As String
            Get
                Return ResourceManager.GetString("P4886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4887() As String
            Get
                Return ResourceManager.GetString("P4887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4888() As String
            Get
                Return ResourceManager.GetString("P4888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4889() As String
            Get
                Return ResourceManager.GetString("P4889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P489() As String
            Get
                Return ResourceManager.GetString("P489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4890() As String
            Get
                Return ResourceManager.GetString("P4890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4891() As String
            Get
                Return ResourceManager.GetString("P4891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4892() As String
            Get
                Return ResourceManager.GetString("P4892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4893() As String
            Get
                Return ResourceManager.GetString("P4893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4894() As String
            Get
                Return ResourceManager.GetString("P4894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4895() As String
            Get
                Return ResourceManager.GetString("P4895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4896() As String
            Get
                Return ResourceManager.GetString("P4896", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
