Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P438() As String
            Get
                Return ResourceManager.GetString("P438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4380() As String
            Get
                Return ResourceManager.GetString("P4380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4381() As String
            Get
                Return ResourceManager.GetString("P4381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4382() As String
            Get
                Return ResourceManager.GetString("P4382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4383() As String
            Get
                Return ResourceManager.GetString("P4383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4384() As String
            Get
                Return ResourceManager.GetString("P4384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4385() As String
            Get
                Return ResourceManager.GetString("P4385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4386() As String
            Get
                Return ResourceManager.GetString("P4386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4387() As String
            Get
                Return ResourceManager.GetString("P4387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4388() As String
            Get
                Return ResourceManager.GetString("P4388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4389() As String
            Get
                Return ResourceManager.GetString("P4389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P439() As String
            Get
                Return ResourceManager.GetString("P439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4390() As String
            Get
                Return ResourceManager.GetString("P4390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4391() As String
            Get
                Return ResourceManager.GetString("P4391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4392() As String
            Get
                Return ResourceManager.GetString("P4392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4393() As String
            Get
                Return ResourceManager.GetString("P4393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4394() As String
            Get
                Return ResourceManager.GetString("P4394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4395() As String
            Get
                Return ResourceManager.GetString("P4395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4396() As String
            Get
                Return ResourceManager.GetString("P4396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4397() As String
            Get
                Return ResourceManager.GetString("P4397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4398() As String
            Get
                Return ResourceManager.GetString("P4398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4399() As String
            Get
                Return ResourceManager.GetString("P4399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P44() As String
            Get
                Return ResourceManager.GetString("P44", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P440() As String
            Get
                Return ResourceManager.GetString("P440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4400() As String
            Get
                Return ResourceManager.GetString("P4400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4401() As String
            Get
                Return ResourceManager.GetString("P4401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4402() As String
            Get
                Return ResourceManager.GetString("P4402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4403() As String
            Get
                Return ResourceManager.GetString("P4403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4404() As String
            Get
                Return ResourceManager.GetString("P4404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4405() As String
            Get
                Return ResourceManager.GetString("P4405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4406() As String
            Get
                Return ResourceManager.GetString("P4406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4407() As String
            Get
                Return ResourceManager.GetString("P4407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4408() As String
            Get
                Return ResourceManager.GetString("P4408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4409() As String
            Get
                Return ResourceManager.GetString("P4409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P441() As String
            Get
                Return ResourceManager.GetString("P441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4410() As String
            Get
                Return ResourceManager.GetString("P4410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4411() As String
            Get
                Return ResourceManager.GetString("P4411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4412() As String
            Get
                Return ResourceManager.GetString("P4412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4413() As String
            Get
                Return ResourceManager.GetString("P4413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4414() As String
            Get
                Return ResourceManager.GetString("P4414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4415() As String
            Get
                Return ResourceManager.GetString("P4415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4416() As String
            Get
                Return ResourceManager.GetString("P4416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4417() As String
            Get
                Return ResourceManager.GetString("P4417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4418() As String
            Get
                Return ResourceManager.GetString("P4418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4419() As String
            Get
                Return ResourceManager.GetString("P4419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P442() As String
            Get
                Return ResourceManager.GetString("P442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4420() As String
            Get
                Return ResourceManager.GetString("P4420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4421() As String
            Get
                Return ResourceManager.GetString("P4421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4422() As String
            Get
                Return ResourceManager.GetString("P4422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4423() As String
            Get
                Return ResourceManager.GetString("P4423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4424() As String
            Get
                Return ResourceManager.GetString("P4424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4425() As String
            Get
                Return ResourceManager.GetString("P4425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4426() As String
            Get
                Return ResourceManager.GetString("P4426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4427() As String
            Get
                Return ResourceManager.GetString("P4427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4428() As String
            Get
                Return ResourceManager.GetString("P4428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4429() As String
            Get
                Return ResourceManager.GetString("P4429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P443() As String
            Get
                Return ResourceManager.GetString("P443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4430() As String
            Get
                Return ResourceManager.GetString("P4430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4431() As String
            Get
                Return ResourceManager.GetString("P4431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4432() As String
            Get
                Return ResourceManager.GetString("P4432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4433() As String
            Get
                Return ResourceManager.GetString("P4433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4434() As String
            Get
                Return ResourceManager.GetString("P4434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4435() As String
            Get
                Return ResourceManager.GetString("P4435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4436() As String
            Get
                Return ResourceManager.GetString("P4436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4437() As String
            Get
                Return ResourceManager.GetString("P4437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4438() As String
            Get
                Return ResourceManager.GetString("P4438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4439() As String
            Get
                Return ResourceManager.GetString("P4439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P444() As String
            Get
                Return ResourceManager.GetString("P444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4440() As String
            Get
                Return ResourceManager.GetString("P4440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4441() As String
            Get
                Return ResourceManager.GetString("P4441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4442() As String
            Get
                Return ResourceManager.GetString("P4442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4443() As String
            Get
                Return ResourceManager.GetString("P4443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4444() As String
            Get
                Return ResourceManager.GetString("P4444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4445() As String
            Get
                Return ResourceManager.GetString("P4445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4446() As String
            Get
                Return ResourceManager.GetString("P4446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4447() As String
            Get
                Return ResourceManager.GetString("P4447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4448() As String
            Get
                Return ResourceManager.GetString("P4448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4449() As String
            Get
                Return ResourceManager.GetString("P4449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P445() As String
            Get
                Return ResourceManager.GetString("P445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4450() As String
            Get
                Return ResourceManager.GetString("P4450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4451() As String
            Get
                Return ResourceManager.GetString("P4451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4452() As String
            Get
                Return ResourceManager.GetString("P4452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4453() As String
            Get
                Return ResourceManager.GetString("P4453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4454() As String
            Get
                Return ResourceManager.GetString("P4454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4455() As String
            Get
                Return ResourceManager.GetString("P4455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4456() As String
            Get
                Return ResourceManager.GetString("P4456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4457() As String
            Get
                Return ResourceManager.GetString("P4457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4458() As String
            Get
                Return ResourceManager.GetString("P4458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4459() As String
            Get
                Return ResourceManager.GetString("P4459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P446() As String
            Get
                Return ResourceManager.GetString("P446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4460() As String
            Get
                Return ResourceManager.GetString("P4460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4461() As String
            Get
                Return ResourceManager.GetString("P4461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4462() As String
            Get
                Return ResourceManager.GetString("P4462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4463() As String
            Get
                Return ResourceManager.GetString("P4463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4464() As String
            Get
                Return ResourceManager.GetString("P4464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4465() As String
            Get
                Return ResourceManager.GetString("P4465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4466() As String
            Get
                Return ResourceManager.GetString("P4466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4467() As String
            Get
                Return ResourceManager.GetString("P4467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4468() As String
            Get
                Return ResourceManager.GetString("P4468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4469() As String
            Get
                Return ResourceManager.GetString("P4469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P447() As String
            Get
                Return ResourceManager.GetString("P447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4470() As String
            Get
                Return ResourceManager.GetString("P4470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4471() As String
            Get
                Return ResourceManager.GetString("P4471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4472() As String
            Get
                Return ResourceManager.GetString("P4472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4473() As String
            Get
                Return ResourceManager.GetString("P4473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4474() As String
            Get
                Return ResourceManager.GetString("P4474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4475() As String
            Get
                Return ResourceManager.GetString("P4475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4476() As String
            Get
                Return ResourceManager.GetString("P4476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4477() As String
            Get
                Return ResourceManager.GetString("P4477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4478() As String
            Get
                Return ResourceManager.GetString("P4478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4479() As String
            Get
                Return ResourceManager.GetString("P4479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P448() As String
            Get
                Return ResourceManager.GetString("P448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4480() As String
            Get
                Return ResourceManager.GetString("P4480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4481() As String
            Get
                Return ResourceManager.GetString("P4481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4482() As String
            Get
                Return ResourceManager.GetString("P4482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4483() As String
            Get
                Return ResourceManager.GetString("P4483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4484() As String
            Get
                Return ResourceManager.GetString("P4484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4485() As String
            Get
                Return ResourceManager.GetString("P4485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4486() As String
            Get
                Return ResourceManager.GetString("P4486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4487() As String
            Get
                Return ResourceManager.GetString("P4487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4488() As String
            Get
                Return ResourceManager.GetString("P4488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4489() As String
            Get
                Return ResourceManager.GetString("P4489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P449() As String
            Get
                Return ResourceManager.GetString("P449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4490() As String
            Get
                Return ResourceManager.GetString("P4490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4491() As String
            Get
                Return ResourceManager.GetString("P4491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4492() As String
            Get
                Return ResourceManager.GetString("P4492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4493() As String
            Get
                Return ResourceManager.GetString("P4493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4494() As String
            Get
                Return ResourceManager.GetString("P4494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4495() As String
            Get
                Return ResourceManager.GetString("P4495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4496() As String
            Get
                Return ResourceManager.GetString("P4496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4497() As String
            Get
                Return ResourceManager.GetString("P4497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4498() As String
            Get
                Return ResourceManager.GetString("P4498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4499() As String
            Get
                Return ResourceManager.GetString("P4499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P45() As String
            Get
                Return ResourceManager.GetString("P45", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P450() As String
            Get
                Return ResourceManager.GetString("P450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4500() As String
            Get
                Return ResourceManager.GetString("P4500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4501() As String
            Get
                Return ResourceManager.GetString("P4501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4502() As String
            Get
                Return ResourceManager.GetString("P4502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4503() As String
            Get
                Return ResourceManager.GetString("P4503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4504() As String
            Get
                Return ResourceManager.GetString("P4504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4505() As String
            Get
                Return ResourceManager.GetString("P4505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4506() As String
            Get
                Return ResourceManager.GetString("P4506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4507() As String
            Get
                Return ResourceManager.GetString("P4507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4508() As String
            Get
                Return ResourceManager.GetString("P4508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4509() As String
            Get
                Return ResourceManager.GetString("P4509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P451() As String
            Get
                Return ResourceManager.GetString("P451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4510() As String
            Get
                Return ResourceManager.GetString("P4510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4511() As String
            Get
                Return ResourceManager.GetString("P4511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4512() As String
            Get
                Return ResourceManager.GetString("P4512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4513() As String
            Get
                Return ResourceManager.GetString("P4513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4514() As String
            Get
                Return ResourceManager.GetString("P4514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4515() As String
            Get
                Return ResourceManager.GetString("P4515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4516() As String
            Get
                Return ResourceManager.GetString("P4516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4517() As String
            Get
                Return ResourceManager.GetString("P4517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4518() As String
            Get
                Return ResourceManager.GetString("P4518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4519() As String
            Get
                Return ResourceManager.GetString("P4519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P452() As String
            Get
                Return ResourceManager.GetString("P452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4520() As String
            Get
                Return ResourceManager.GetString("P4520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4521() As String
            Get
                Return ResourceManager.GetString("P4521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4522() As String
            Get
                Return ResourceManager.GetString("P4522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4523() As String
            Get
                Return ResourceManager.GetString("P4523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4524() As String
            Get
                Return ResourceManager.GetString("P4524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4525() As String
            Get
                Return ResourceManager.GetString("P4525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4526() As String
            Get
                Return ResourceManager.GetString("P4526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4527() As String
            Get
                Return ResourceManager.GetString("P4527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4528() As String
            Get
                Return ResourceManager.GetString("P4528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4529() As String
            Get
                Return ResourceManager.GetString("P4529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P453() As String
            Get
                Return ResourceManager.GetString("P453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4530() As String
            Get
                Return ResourceManager.GetString("P4530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4531() As String
            Get
                Return ResourceManager.GetString("P4531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4532() As String
            Get
                Return ResourceManager.GetString("P4532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4533() As String
            Get
                Return ResourceManager.GetString("P4533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4534() As String
            Get
                Return ResourceManager.GetString("P4534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4535() As String
            Get
                Return ResourceManager.GetString("P4535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4536() As String
            Get
                Return ResourceManager.GetString("P4536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4537() As String
            Get
                Return ResourceManager.GetString("P4537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4538() As String
            Get
                Return ResourceManager.GetString("P4538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4539() As String
            Get
                Return ResourceManager.GetString("P4539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P454() As String
            Get
                Return ResourceManager.GetString("P454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4540() As String
            Get
                Return ResourceManager.GetString("P4540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4541() As String
            Get
                Return ResourceManager.GetString("P4541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4542() As String
            Get
                Return ResourceManager.GetString("P4542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4543() As String
            Get
                Return ResourceManager.GetString("P4543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4544() As String
            Get
                Return ResourceManager.GetString("P4544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4545() As String
            Get
                Return ResourceManager.GetString("P4545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4546() As String
            Get
                Return ResourceManager.GetString("P4546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4547() As String
            Get
                Return ResourceManager.GetString("P4547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4548() As String
            Get
                Return ResourceManager.GetString("P4548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4549() As String
            Get
                Return ResourceManager.GetString("P4549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P455() As String
            Get
                Return ResourceManager.GetString("P455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4550() As String
            Get
                Return ResourceManager.GetString("P4550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4551() As String
            Get
                Return ResourceManager.GetString("P4551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4552() As String
            Get
                Return ResourceManager.GetString("P4552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4553() As String
            Get
                Return ResourceManager.GetString("P4553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4554() As String
            Get
                Return ResourceManager.GetString("P4554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4555() As String
            Get
                Return ResourceManager.GetString("P4555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4556() As String
            Get
                Return ResourceManager.GetString("P4556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4557() As String
            Get
                Return ResourceManager.GetString("P4557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4558() As String
            Get
                Return ResourceManager.GetString("P4558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4559() As String
            Get
                Return ResourceManager.GetString("P4559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P456() As String
            Get
                Return ResourceManager.GetString("P456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4560() As String
            Get
                Return ResourceManager.GetString("P4560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4561() As String
            Get
                Return ResourceManager.GetString("P4561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4562() As String
            Get
                Return ResourceManager.GetString("P4562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4563() As String
            Get
                Return ResourceManager.GetString("P4563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4564() As String
            Get
                Return ResourceManager.GetString("P4564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4565() As String
            Get
                Return ResourceManager.GetString("P4565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4566() As String
            Get
                Return ResourceManager.GetString("P4566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4567() As String
            Get
                Return ResourceManager.GetString("P4567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4568() As String
            Get
                Return ResourceManager.GetString("P4568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4569() As String
            Get
                Return ResourceManager.GetString("P4569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P457() As String
            Get
                Return ResourceManager.GetString("P457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4570() As String
            Get
                Return ResourceManager.GetString("P4570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4571() As String
            Get
                Return ResourceManager.GetString("P4571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4572() As String
            Get
                Return ResourceManager.GetString("P4572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4573() As String
            Get
                Return ResourceManager.GetString("P4573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4574() As String
            Get
                Return ResourceManager.GetString("P4574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4575() As String
            Get
                Return ResourceManager.GetString("P4575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4576() As String
            Get
                Return ResourceManager.GetString("P4576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4577() As String
            Get
                Return ResourceManager.GetString("P4577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4578() As String
            Get
                Return ResourceManager.GetString("P4578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4579() As String
            Get
                Return ResourceManager.GetString("P4579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P458() As String
            Get
                Return ResourceManager.GetString("P458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4580() As String
            Get
                Return ResourceManager.GetString("P4580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4581() As String
            Get
                Return ResourceManager.GetString("P4581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4582() As String
            Get
                Return ResourceManager.GetString("P4582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4583() As String
            Get
                Return ResourceManager.GetString("P4583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4584() As String
            Get
                Return ResourceManager.GetString("P4584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4585() As String
            Get
                Return ResourceManager.GetString("P4585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4586() As String
            Get
                Return ResourceManager.GetString("P4586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4587() As String
            Get
                Return ResourceManager.GetString("P4587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4588() As String
            Get
                Return ResourceManager.GetString("P4588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4589() As String
            Get
                Return ResourceManager.GetString("P4589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P459() As String
            Get
                Return ResourceManager.GetString("P459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4590() As String
            Get
                Return ResourceManager.GetString("P4590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4591() As String
            Get
                Return ResourceManager.GetString("P4591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4592() As String
            Get
                Return ResourceManager.GetString("P4592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4593() As String
            Get
                Return ResourceManager.GetString("P4593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4594() As String
            Get
                Return ResourceManager.GetString("P4594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4595() As String
            Get
                Return ResourceManager.GetString("P4595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4596() As String
            Get
                Return ResourceManager.GetString("P4596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4597() As String
            Get
                Return ResourceManager.GetString("P4597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4598() As String
            Get
                Return ResourceManager.GetString("P4598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4599() As String
            Get
                Return ResourceManager.GetString("P4599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P46() As String
            Get
                Return ResourceManager.GetString("P46", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P460() As String
            Get
                Return ResourceManager.GetString("P460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4600() As String
            Get
                Return ResourceManager.GetString("P4600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4601() As String
            Get
                Return ResourceManager.GetString("P4601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4602() As String
            Get
                Return ResourceManager.GetString("P4602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4603() As String
            Get
                Return ResourceManager.GetString("P4603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4604() As String
            Get
                Return ResourceManager.GetString("P4604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4605() As String
            Get
                Return ResourceManager.GetString("P4605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4606() As String
            Get
                Return ResourceManager.GetString("P4606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4607() As String
            Get
                Return ResourceManager.GetString("P4607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4608() As String
            Get
                Return ResourceManager.GetString("P4608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4609() As String
            Get
                Return ResourceManager.GetString("P4609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P461() As String
            Get
                Return ResourceManager.GetString("P461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4610() As String
            Get
                Return ResourceManager.GetString("P4610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4611() As String
            Get
                Return ResourceManager.GetString("P4611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4612() As String
            Get
                Return ResourceManager.GetString("P4612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4613() As String
            Get
                Return ResourceManager.GetString("P4613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4614() As String
            Get
                Return ResourceManager.GetString("P4614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4615() As String
            Get
                Return ResourceManager.GetString("P4615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4616() As String
            Get
                Return ResourceManager.GetString("P4616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4617() As String
            Get
                Return ResourceManager.GetString("P4617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4618() As String
            Get
                Return ResourceManager.GetString("P4618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4619() As String
            Get
                Return ResourceManager.GetString("P4619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P462() As String
            Get
                Return ResourceManager.GetString("P462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4620() As String
            Get
                Return ResourceManager.GetString("P4620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4621() As String
            Get
                Return ResourceManager.GetString("P4621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4622() As String
            Get
                Return ResourceManager.GetString("P4622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4623() As String
            Get
                Return ResourceManager.GetString("P4623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4624() As String
            Get
                Return ResourceManager.GetString("P4624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4625() As String
            Get
                Return ResourceManager.GetString("P4625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4626() As String
            Get
                Return ResourceManager.GetString("P4626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4627() As String
            Get
                Return ResourceManager.GetString("P4627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4628() As String
            Get
                Return ResourceManager.GetString("P4628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4629() As String
            Get
                Return ResourceManager.GetString("P4629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P463() As String
            Get
                Return ResourceManager.GetString("P463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4630() As String
            Get
                Return ResourceManager.GetString("P4630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4631() As String
            Get
                Return ResourceManager.GetString("P4631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4632() As String
            Get
                Return ResourceManager.GetString("P4632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4633() As String
            Get
                Return ResourceManager.GetString("P4633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4634() As String
            Get
                Return ResourceManager.GetString("P4634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4635() As String
            Get
                Return ResourceManager.GetString("P4635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4636() As String
            Get
                Return ResourceManager.GetString("P4636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4637() As String
            Get
                Return ResourceManager.GetString("P4637", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
