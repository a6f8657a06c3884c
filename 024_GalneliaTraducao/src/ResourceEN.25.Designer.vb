Namespace My.Resources
    
    Partial Friend Class ResourceEN
        
        Friend Shared ReadOnly Property P4120() As String
            Get
                Return ResourceManager.GetString("P4120", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4121() As String
            Get
                Return ResourceManager.GetString("P4121", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4122() As String
            Get
                Return ResourceManager.GetString("P4122", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4123() As String
            Get
                Return ResourceManager.GetString("P4123", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4124() As String
            Get
                Return ResourceManager.GetString("P4124", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4125() As String
            Get
                Return ResourceManager.GetString("P4125", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4126() As String
            Get
                Return ResourceManager.GetString("P4126", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4127() As String
            Get
                Return ResourceManager.GetString("P4127", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4128() As String
            Get
                Return ResourceManager.GetString("P4128", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4129() As String
            Get
                Return ResourceManager.GetString("P4129", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P413() As String
            Get
                Return ResourceManager.GetString("P413", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4130() As String
            Get
                Return ResourceManager.GetString("P4130", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4131() As String
            Get
                Return ResourceManager.GetString("P4131", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4132() As String
            Get
                Return ResourceManager.GetString("P4132", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4133() As String
            Get
                Return ResourceManager.GetString("P4133", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4134() As String
            Get
                Return ResourceManager.GetString("P4134", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4135() As String
            Get
                Return ResourceManager.GetString("P4135", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4136() As String
            Get
                Return ResourceManager.GetString("P4136", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4137() As String
            Get
                Return ResourceManager.GetString("P4137", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4138() As String
            Get
                Return ResourceManager.GetString("P4138", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4139() As String
            Get
                Return ResourceManager.GetString("P4139", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P414() As String
            Get
                Return ResourceManager.GetString("P414", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4140() As String
            Get
                Return ResourceManager.GetString("P4140", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4141() As String
            Get
                Return ResourceManager.GetString("P4141", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4142() As String
            Get
                Return ResourceManager.GetString("P4142", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4143() As String
            Get
                Return ResourceManager.GetString("P4143", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4144() As String
            Get
                Return ResourceManager.GetString("P4144", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4145() As String
            Get
                Return ResourceManager.GetString("P4145", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4146() As String
            Get
                Return ResourceManager.GetString("P4146", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4147() As String
            Get
                Return ResourceManager.GetString("P4147", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4148() As String
            Get
                Return ResourceManager.GetString("P4148", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4149() As String
            Get
                Return ResourceManager.GetString("P4149", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P415() As String
            Get
                Return ResourceManager.GetString("P415", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4150() As String
            Get
                Return ResourceManager.GetString("P4150", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4151() As String
            Get
                Return ResourceManager.GetString("P4151", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4152() As String
            Get
                Return ResourceManager.GetString("P4152", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4153() As String
            Get
                Return ResourceManager.GetString("P4153", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4154() As String
            Get
                Return ResourceManager.GetString("P4154", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4155() As String
            Get
                Return ResourceManager.GetString("P4155", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4156() As String
            Get
                Return ResourceManager.GetString("P4156", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4157() As String
            Get
                Return ResourceManager.GetString("P4157", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4158() As String
            Get
                Return ResourceManager.GetString("P4158", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4159() As String
            Get
                Return ResourceManager.GetString("P4159", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P416() As String
            Get
                Return ResourceManager.GetString("P416", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4160() As String
            Get
                Return ResourceManager.GetString("P4160", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4161() As String
            Get
                Return ResourceManager.GetString("P4161", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4162() As String
            Get
                Return ResourceManager.GetString("P4162", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4163() As String
            Get
                Return ResourceManager.GetString("P4163", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4164() As String
            Get
                Return ResourceManager.GetString("P4164", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4165() As String
            Get
                Return ResourceManager.GetString("P4165", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4166() As String
            Get
                Return ResourceManager.GetString("P4166", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4167() As String
            Get
                Return ResourceManager.GetString("P4167", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4168() As String
            Get
                Return ResourceManager.GetString("P4168", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4169() As String
            Get
                Return ResourceManager.GetString("P4169", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P417() As String
            Get
                Return ResourceManager.GetString("P417", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4170() As String
            Get
                Return ResourceManager.GetString("P4170", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4171() As String
            Get
                Return ResourceManager.GetString("P4171", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4172() As String
            Get
                Return ResourceManager.GetString("P4172", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4173() As String
            Get
                Return ResourceManager.GetString("P4173", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4174() As String
            Get
                Return ResourceManager.GetString("P4174", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4175() As String
            Get
                Return ResourceManager.GetString("P4175", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4176() As String
            Get
                Return ResourceManager.GetString("P4176", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4177() As String
            Get
                Return ResourceManager.GetString("P4177", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4178() As String
            Get
                Return ResourceManager.GetString("P4178", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4179() As String
            Get
                Return ResourceManager.GetString("P4179", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P418() As String
            Get
                Return ResourceManager.GetString("P418", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4180() As String
            Get
                Return ResourceManager.GetString("P4180", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4181() As String
            Get
                Return ResourceManager.GetString("P4181", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4182() As String
            Get
                Return ResourceManager.GetString("P4182", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4183() As String
            Get
                Return ResourceManager.GetString("P4183", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4184() As String
            Get
                Return ResourceManager.GetString("P4184", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4185() As String
            Get
                Return ResourceManager.GetString("P4185", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4186() As String
            Get
                Return ResourceManager.GetString("P4186", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4187() As String
            Get
                Return ResourceManager.GetString("P4187", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4188() As String
            Get
                Return ResourceManager.GetString("P4188", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4189() As String
            Get
                Return ResourceManager.GetString("P4189", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P419() As String
            Get
                Return ResourceManager.GetString("P419", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4190() As String
            Get
                Return ResourceManager.GetString("P4190", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4191() As String
            Get
                Return ResourceManager.GetString("P4191", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4192() As String
            Get
                Return ResourceManager.GetString("P4192", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4193() As String
            Get
                Return ResourceManager.GetString("P4193", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4194() As String
            Get
                Return ResourceManager.GetString("P4194", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4195() As String
            Get
                Return ResourceManager.GetString("P4195", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4196() As String
            Get
                Return ResourceManager.GetString("P4196", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4197() As String
            Get
                Return ResourceManager.GetString("P4197", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4198() As String
            Get
                Return ResourceManager.GetString("P4198", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4199() As String
            Get
                Return ResourceManager.GetString("P4199", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P42() As String
            Get
                Return ResourceManager.GetString("P42", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P420() As String
            Get
                Return ResourceManager.GetString("P420", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4200() As String
            Get
                Return ResourceManager.GetString("P4200", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4201() As String
            Get
                Return ResourceManager.GetString("P4201", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4202() As String
            Get
                Return ResourceManager.GetString("P4202", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4203() As String
            Get
                Return ResourceManager.GetString("P4203", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4204() As String
            Get
                Return ResourceManager.GetString("P4204", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4205() As String
            Get
                Return ResourceManager.GetString("P4205", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4206() As String
            Get
                Return ResourceManager.GetString("P4206", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4207() As String
            Get
                Return ResourceManager.GetString("P4207", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4208() As String
            Get
                Return ResourceManager.GetString("P4208", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4209() As String
            Get
                Return ResourceManager.GetString("P4209", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P421() As String
            Get
                Return ResourceManager.GetString("P421", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4210() As String
            Get
                Return ResourceManager.GetString("P4210", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4211() As String
            Get
                Return ResourceManager.GetString("P4211", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4212() As String
            Get
                Return ResourceManager.GetString("P4212", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4213() As String
            Get
                Return ResourceManager.GetString("P4213", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4214() As String
            Get
                Return ResourceManager.GetString("P4214", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4215() As String
            Get
                Return ResourceManager.GetString("P4215", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4216() As String
            Get
                Return ResourceManager.GetString("P4216", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4217() As String
            Get
                Return ResourceManager.GetString("P4217", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4218() As String
            Get
                Return ResourceManager.GetString("P4218", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4219() As String
            Get
                Return ResourceManager.GetString("P4219", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P422() As String
            Get
                Return ResourceManager.GetString("P422", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4220() As String
            Get
                Return ResourceManager.GetString("P4220", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4221() As String
            Get
                Return ResourceManager.GetString("P4221", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4222() As String
            Get
                Return ResourceManager.GetString("P4222", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4223() As String
            Get
                Return ResourceManager.GetString("P4223", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4224() As String
            Get
                Return ResourceManager.GetString("P4224", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4225() As String
            Get
                Return ResourceManager.GetString("P4225", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4226() As String
            Get
                Return ResourceManager.GetString("P4226", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4227() As String
            Get
                Return ResourceManager.GetString("P4227", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4228() As String
            Get
                Return ResourceManager.GetString("P4228", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4229() As String
            Get
                Return ResourceManager.GetString("P4229", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P423() As String
            Get
                Return ResourceManager.GetString("P423", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4230() As String
            Get
                Return ResourceManager.GetString("P4230", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4231() As String
            Get
                Return ResourceManager.GetString("P4231", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4232() As String
            Get
                Return ResourceManager.GetString("P4232", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4233() As String
            Get
                Return ResourceManager.GetString("P4233", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4234() As String
            Get
                Return ResourceManager.GetString("P4234", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4235() As String
            Get
                Return ResourceManager.GetString("P4235", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4236() As String
            Get
                Return ResourceManager.GetString("P4236", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4237() As String
            Get
                Return ResourceManager.GetString("P4237", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4238() As String
            Get
                Return ResourceManager.GetString("P4238", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4239() As String
            Get
                Return ResourceManager.GetString("P4239", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P424() As String
            Get
                Return ResourceManager.GetString("P424", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4240() As String
            Get
                Return ResourceManager.GetString("P4240", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4241() As String
            Get
                Return ResourceManager.GetString("P4241", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4242() As String
            Get
                Return ResourceManager.GetString("P4242", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4243() As String
            Get
                Return ResourceManager.GetString("P4243", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4244() As String
            Get
                Return ResourceManager.GetString("P4244", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4245() As String
            Get
                Return ResourceManager.GetString("P4245", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4246() As String
            Get
                Return ResourceManager.GetString("P4246", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4247() As String
            Get
                Return ResourceManager.GetString("P4247", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4248() As String
            Get
                Return ResourceManager.GetString("P4248", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4249() As String
            Get
                Return ResourceManager.GetString("P4249", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P425() As String
            Get
                Return ResourceManager.GetString("P425", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4250() As String
            Get
                Return ResourceManager.GetString("P4250", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4251() As String
            Get
                Return ResourceManager.GetString("P4251", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4252() As String
            Get
                Return ResourceManager.GetString("P4252", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4253() As String
            Get
                Return ResourceManager.GetString("P4253", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4254() As String
            Get
                Return ResourceManager.GetString("P4254", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4255() As String
            Get
                Return ResourceManager.GetString("P4255", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4256() As String
            Get
                Return ResourceManager.GetString("P4256", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4257() As String
            Get
                Return ResourceManager.GetString("P4257", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4258() As String
            Get
                Return ResourceManager.GetString("P4258", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4259() As String
            Get
                Return ResourceManager.GetString("P4259", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P426() As String
            Get
                Return ResourceManager.GetString("P426", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4260() As String
            Get
                Return ResourceManager.GetString("P4260", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4261() As String
            Get
                Return ResourceManager.GetString("P4261", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4262() As String
            Get
                Return ResourceManager.GetString("P4262", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4263() As String
            Get
                Return ResourceManager.GetString("P4263", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4264() As String
            Get
                Return ResourceManager.GetString("P4264", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4265() As String
            Get
                Return ResourceManager.GetString("P4265", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4266() As String
            Get
                Return ResourceManager.GetString("P4266", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4267() As String
            Get
                Return ResourceManager.GetString("P4267", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4268() As String
            Get
                Return ResourceManager.GetString("P4268", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4269() As String
            Get
                Return ResourceManager.GetString("P4269", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P427() As String
            Get
                Return ResourceManager.GetString("P427", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4270() As String
            Get
                Return ResourceManager.GetString("P4270", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4271() As String
            Get
                Return ResourceManager.GetString("P4271", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4272() As String
            Get
                Return ResourceManager.GetString("P4272", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4273() As String
            Get
                Return ResourceManager.GetString("P4273", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4274() As String
            Get
                Return ResourceManager.GetString("P4274", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4275() As String
            Get
                Return ResourceManager.GetString("P4275", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4276() As String
            Get
                Return ResourceManager.GetString("P4276", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4277() As String
            Get
                Return ResourceManager.GetString("P4277", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4278() As String
            Get
                Return ResourceManager.GetString("P4278", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4279() As String
            Get
                Return ResourceManager.GetString("P4279", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P428() As String
            Get
                Return ResourceManager.GetString("P428", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4280() As String
            Get
                Return ResourceManager.GetString("P4280", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4281() As String
            Get
                Return ResourceManager.GetString("P4281", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4282() As String
            Get
                Return ResourceManager.GetString("P4282", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4283() As String
            Get
                Return ResourceManager.GetString("P4283", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4284() As String
            Get
                Return ResourceManager.GetString("P4284", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4285() As String
            Get
                Return ResourceManager.GetString("P4285", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4286() As String
            Get
                Return ResourceManager.GetString("P4286", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4287() As String
            Get
                Return ResourceManager.GetString("P4287", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4288() As String
            Get
                Return ResourceManager.GetString("P4288", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4289() As String
            Get
                Return ResourceManager.GetString("P4289", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P429() As String
            Get
                Return ResourceManager.GetString("P429", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4290() As String
            Get
                Return ResourceManager.GetString("P4290", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4291() As String
            Get
                Return ResourceManager.GetString("P4291", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4292() As String
            Get
                Return ResourceManager.GetString("P4292", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4293() As String
            Get
                Return ResourceManager.GetString("P4293", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4294() As String
            Get
                Return ResourceManager.GetString("P4294", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4295() As String
            Get
                Return ResourceManager.GetString("P4295", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4296() As String
            Get
                Return ResourceManager.GetString("P4296", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4297() As String
            Get
                Return ResourceManager.GetString("P4297", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4298() As String
            Get
                Return ResourceManager.GetString("P4298", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4299() As String
            Get
                Return ResourceManager.GetString("P4299", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P43() As String
            Get
                Return ResourceManager.GetString("P43", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P430() As String
            Get
                Return ResourceManager.GetString("P430", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4300() As String
            Get
                Return ResourceManager.GetString("P4300", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4301() As String
            Get
                Return ResourceManager.GetString("P4301", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4302() As String
            Get
                Return ResourceManager.GetString("P4302", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4303() As String
            Get
                Return ResourceManager.GetString("P4303", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4304() As String
            Get
                Return ResourceManager.GetString("P4304", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4305() As String
            Get
                Return ResourceManager.GetString("P4305", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4306() As String
            Get
                Return ResourceManager.GetString("P4306", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4307() As String
            Get
                Return ResourceManager.GetString("P4307", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4308() As String
            Get
                Return ResourceManager.GetString("P4308", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4309() As String
            Get
                Return ResourceManager.GetString("P4309", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P431() As String
            Get
                Return ResourceManager.GetString("P431", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4310() As String
            Get
                Return ResourceManager.GetString("P4310", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4311() As String
            Get
                Return ResourceManager.GetString("P4311", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4312() As String
            Get
                Return ResourceManager.GetString("P4312", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4313() As String
            Get
                Return ResourceManager.GetString("P4313", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4314() As String
            Get
                Return ResourceManager.GetString("P4314", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4315() As String
            Get
                Return ResourceManager.GetString("P4315", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4316() As String
            Get
                Return ResourceManager.GetString("P4316", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4317() As String
            Get
                Return ResourceManager.GetString("P4317", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4318() As String
            Get
                Return ResourceManager.GetString("P4318", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4319() As String
            Get
                Return ResourceManager.GetString("P4319", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P432() As String
            Get
                Return ResourceManager.GetString("P432", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4320() As String
            Get
                Return ResourceManager.GetString("P4320", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4321() As String
            Get
                Return ResourceManager.GetString("P4321", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4322() As String
            Get
                Return ResourceManager.GetString("P4322", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4323() As String
            Get
                Return ResourceManager.GetString("P4323", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4324() As String
            Get
                Return ResourceManager.GetString("P4324", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4325() As String
            Get
                Return ResourceManager.GetString("P4325", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4326() As String
            Get
                Return ResourceManager.GetString("P4326", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4327() As String
            Get
                Return ResourceManager.GetString("P4327", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4328() As String
            Get
                Return ResourceManager.GetString("P4328", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4329() As String
            Get
                Return ResourceManager.GetString("P4329", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P433() As String
            Get
                Return ResourceManager.GetString("P433", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4330() As String
            Get
                Return ResourceManager.GetString("P4330", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4331() As String
            Get
                Return ResourceManager.GetString("P4331", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4332() As String
            Get
                Return ResourceManager.GetString("P4332", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4333() As String
            Get
                Return ResourceManager.GetString("P4333", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4334() As String
            Get
                Return ResourceManager.GetString("P4334", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4335() As String
            Get
                Return ResourceManager.GetString("P4335", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4336() As String
            Get
                Return ResourceManager.GetString("P4336", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4337() As String
            Get
                Return ResourceManager.GetString("P4337", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4338() As String
            Get
                Return ResourceManager.GetString("P4338", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4339() As String
            Get
                Return ResourceManager.GetString("P4339", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P434() As String
            Get
                Return ResourceManager.GetString("P434", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4340() As String
            Get
                Return ResourceManager.GetString("P4340", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4341() As String
            Get
                Return ResourceManager.GetString("P4341", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4342() As String
            Get
                Return ResourceManager.GetString("P4342", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4343() As String
            Get
                Return ResourceManager.GetString("P4343", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4344() As String
            Get
                Return ResourceManager.GetString("P4344", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4345() As String
            Get
                Return ResourceManager.GetString("P4345", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4346() As String
            Get
                Return ResourceManager.GetString("P4346", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4347() As String
            Get
                Return ResourceManager.GetString("P4347", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4348() As String
            Get
                Return ResourceManager.GetString("P4348", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4349() As String
            Get
                Return ResourceManager.GetString("P4349", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P435() As String
            Get
                Return ResourceManager.GetString("P435", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4350() As String
            Get
                Return ResourceManager.GetString("P4350", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4351() As String
            Get
                Return ResourceManager.GetString("P4351", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4352() As String
            Get
                Return ResourceManager.GetString("P4352", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4353() As String
            Get
                Return ResourceManager.GetString("P4353", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4354() As String
            Get
                Return ResourceManager.GetString("P4354", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4355() As String
            Get
                Return ResourceManager.GetString("P4355", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4356() As String
            Get
                Return ResourceManager.GetString("P4356", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4357() As String
            Get
                Return ResourceManager.GetString("P4357", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4358() As String
            Get
                Return ResourceManager.GetString("P4358", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4359() As String
            Get
                Return ResourceManager.GetString("P4359", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P436() As String
            Get
                Return ResourceManager.GetString("P436", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4360() As String
            Get
                Return ResourceManager.GetString("P4360", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4361() As String
            Get
                Return ResourceManager.GetString("P4361", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4362() As String
            Get
                Return ResourceManager.GetString("P4362", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4363() As String
            Get
                Return ResourceManager.GetString("P4363", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4364() As String
            Get
                Return ResourceManager.GetString("P4364", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4365() As String
            Get
                Return ResourceManager.GetString("P4365", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4366() As String
            Get
                Return ResourceManager.GetString("P4366", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4367() As String
            Get
                Return ResourceManager.GetString("P4367", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4368() As String
            Get
                Return ResourceManager.GetString("P4368", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4369() As String
            Get
                Return ResourceManager.GetString("P4369", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P437() As String
            Get
                Return ResourceManager.GetString("P437", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4370() As String
            Get
                Return ResourceManager.GetString("P4370", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4371() As String
            Get
                Return ResourceManager.GetString("P4371", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4372() As String
            Get
                Return ResourceManager.GetString("P4372", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4373() As String
            Get
                Return ResourceManager.GetString("P4373", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4374() As String
            Get
                Return ResourceManager.GetString("P4374", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4375() As String
            Get
                Return ResourceManager.GetString("P4375", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4376() As String
            Get
                Return ResourceManager.GetString("P4376", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4377() As String
            Get
                Return ResourceManager.GetString("P4377", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4378() As String
            Get
                Return ResourceManager.GetString("P4378", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P4379() As String
            Get
                Return ResourceManager.GetString("P4379", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
