Option Strict On
Option Explicit On


Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P3863() As String
            Get
                Return ResourceManager.GetString("P3863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3864() As String
            Get
                Return ResourceManager.GetString("P3864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3865() As String
            Get
                Return ResourceManager.GetString("P3865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3866() As String
            Get
                Return ResourceManager.GetString("P3866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3867() As String
            Get
                Return ResourceManager.GetString("P3867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3868() As String
            Get
                Return ResourceManager.GetString("P3868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3869() As String
            Get
                Return ResourceManager.GetString("P3869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P387() As String
            Get
                Return ResourceManager.GetString("P387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3870() As String
            Get
                Return ResourceManager.GetString("P3870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3871() As String
            Get
                Return ResourceManager.GetString("P3871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3872() As String
            Get
                Return ResourceManager.GetString("P3872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3873() As String
            Get
                Return ResourceManager.GetString("P3873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3874() As String
            Get
                Return ResourceManager.GetString("P3874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3875() As String
            Get
                Return ResourceManager.GetString("P3875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3876() As String
            Get
                Return ResourceManager.GetString("P3876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3877() As String
            Get
                Return ResourceManager.GetString("P3877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3878() As String
            Get
                Return ResourceManager.GetString("P3878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3879() As String
            Get
                Return ResourceManager.GetString("P3879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P388() As String
            Get
                Return ResourceManager.GetString("P388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3880() As String
            Get
                Return ResourceManager.GetString("P3880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3881() As String
            Get
                Return ResourceManager.GetString("P3881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3882() As String
            Get
                Return ResourceManager.GetString("P3882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3883() As String
            Get
                Return ResourceManager.GetString("P3883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3884() As String
            Get
                Return ResourceManager.GetString("P3884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3885() As String
            Get
                Return ResourceManager.GetString("P3885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3886() As String
            Get
                Return ResourceManager.GetString("P3886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3887() As String
            Get
                Return ResourceManager.GetString("P3887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3888() As String
            Get
                Return ResourceManager.GetString("P3888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3889() As String
            Get
                Return ResourceManager.GetString("P3889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P389() As String
            Get
                Return ResourceManager.GetString("P389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3890() As String
            Get
                Return ResourceManager.GetString("P3890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3891() As String
            Get
                Return ResourceManager.GetString("P3891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3892() As String
            Get
                Return ResourceManager.GetString("P3892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3893() As String
            Get
                Return ResourceManager.GetString("P3893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3894() As String
            Get
                Return ResourceManager.GetString("P3894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3895() As String
            Get
                Return ResourceManager.GetString("P3895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3896() As String
            Get
                Return ResourceManager.GetString("P3896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3897() As String
            Get
                Return ResourceManager.GetString("P3897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3898() As String
            Get
                Return ResourceManager.GetString("P3898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3899() As String
            Get
                Return ResourceManager.GetString("P3899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P39() As String
            Get
                Return ResourceManager.GetString("P39", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P390() As String
            Get
                Return ResourceManager.GetString("P390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3900() As String
            Get
                Return ResourceManager.GetString("P3900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3901() As String
            Get
                Return ResourceManager.GetString("P3901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3902() As String
            Get
                Return ResourceManager.GetString("P3902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3903() As String
            Get
                Return ResourceManager.GetString("P3903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3904() As String
            Get
                Return ResourceManager.GetString("P3904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3905() As String
            Get
                Return ResourceManager.GetString("P3905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3906() As String
            Get
                Return ResourceManager.GetString("P3906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3907() As String
            Get
                Return ResourceManager.GetString("P3907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3908() As String
            Get
                Return ResourceManager.GetString("P3908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3909() As String
            Get
                Return ResourceManager.GetString("P3909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P391() As String
            Get
                Return ResourceManager.GetString("P391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3910() As String
            Get
                Return ResourceManager.GetString("P3910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3911() As String
            Get
                Return ResourceManager.GetString("P3911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3912() As String
            Get
                Return ResourceManager.GetString("P3912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3913() As String
            Get
                Return ResourceManager.GetString("P3913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3914() As String
            Get
                Return ResourceManager.GetString("P3914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3915() As String
            Get
                Return ResourceManager.GetString("P3915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3916() As String
            Get
                Return ResourceManager.GetString("P3916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3917() As String
            Get
                Return ResourceManager.GetString("P3917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3918() As String
            Get
                Return ResourceManager.GetString("P3918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3919() As String
            Get
                Return ResourceManager.GetString("P3919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P392() As String
            Get
                Return ResourceManager.GetString("P392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3920() As String
            Get
                Return ResourceManager.GetString("P3920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3921() As String
            Get
                Return ResourceManager.GetString("P3921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3922() As String
            Get
                Return ResourceManager.GetString("P3922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3923() As String
            Get
                Return ResourceManager.GetString("P3923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3924() As String
            Get
                Return ResourceManager.GetString("P3924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3925() As String
            Get
                Return ResourceManager.GetString("P3925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3926() As String
            Get
                Return ResourceManager.GetString("P3926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3927() As String
            Get
                Return ResourceManager.GetString("P3927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3928() As String
            Get
                Return ResourceManager.GetString("P3928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3929() As String
            Get
                Return ResourceManager.GetString("P3929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P393() As String
            Get
                Return ResourceManager.GetString("P393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3930() As String
            Get
                Return ResourceManager.GetString("P3930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3931() As String
            Get
                Return ResourceManager.GetString("P3931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3932() As String
            Get
                Return ResourceManager.GetString("P3932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3933() As String
            Get
                Return ResourceManager.GetString("P3933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3934() As String
            Get
                Return ResourceManager.GetString("P3934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3935() As String
            Get
                Return ResourceManager.GetString("P3935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3936() As String
            Get
                Return ResourceManager.GetString("P3936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3937() As String
            Get
                Return ResourceManager.GetString("P3937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3938() As String
            Get
                Return ResourceManager.GetString("P3938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3939() As String
            Get
                Return ResourceManager.GetString("P3939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P394() As String
            Get
                Return ResourceManager.GetString("P394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3940() As String
            Get
                Return ResourceManager.GetString("P3940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3941() As String
            Get
                Return ResourceManager.GetString("P3941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3942() As String
            Get
                Return ResourceManager.GetString("P3942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3943() As String
            Get
                Return ResourceManager.GetString("P3943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3944() As String
            Get
                Return ResourceManager.GetString("P3944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3945() As String
            Get
                Return ResourceManager.GetString("P3945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3946() As String
            Get
                Return ResourceManager.GetString("P3946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3947() As String
            Get
                Return ResourceManager.GetString("P3947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3948() As String
            Get
                Return ResourceManager.GetString("P3948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3949() As String
            Get
                Return ResourceManager.GetString("P3949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P395() As String
            Get
                Return ResourceManager.GetString("P395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3950() As String
            Get
                Return ResourceManager.GetString("P3950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3951() As String
            Get
                Return ResourceManager.GetString("P3951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3952() As String
            Get
                Return ResourceManager.GetString("P3952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3953() As String
            Get
                Return ResourceManager.GetString("P3953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3954() As String
            Get
                Return ResourceManager.GetString("P3954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3955() As String
            Get
                Return ResourceManager.GetString("P3955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3956() As String
            Get
                Return ResourceManager.GetString("P3956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3957() As String
            Get
                Return ResourceManager.GetString("P3957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3958() As String
            Get
                Return ResourceManager.GetString("P3958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3959() As String
            Get
                Return ResourceManager.GetString("P3959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P396() As String
            Get
                Return ResourceManager.GetString("P396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3960() As String
            Get
                Return ResourceManager.GetString("P3960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3961() As String
            Get
                Return ResourceManager.GetString("P3961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3962() As String
            Get
                Return ResourceManager.GetString("P3962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3963() As String
            Get
                Return ResourceManager.GetString("P3963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3964() As String
            Get
                Return ResourceManager.GetString("P3964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3965() As String
            Get
                Return ResourceManager.GetString("P3965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3966() As String
            Get
                Return ResourceManager.GetString("P3966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3967() As String
            Get
                Return ResourceManager.GetString("P3967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3968() As String
            Get
                Return ResourceManager.GetString("P3968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3969() As String
            Get
                Return ResourceManager.GetString("P3969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P397() As String
            Get
                Return ResourceManager.GetString("P397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3970() As String
            Get
                Return ResourceManager.GetString("P3970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3971() As String
            Get
                Return ResourceManager.GetString("P3971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3972() As String
            Get
                Return ResourceManager.GetString("P3972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3973() As String
            Get
                Return ResourceManager.GetString("P3973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3974() As String
            Get
                Return ResourceManager.GetString("P3974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3975() As String
            Get
                Return ResourceManager.GetString("P3975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3976() As String
            Get
                Return ResourceManager.GetString("P3976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3977() As String
            Get
                Return ResourceManager.GetString("P3977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3978() As String
            Get
                Return ResourceManager.GetString("P3978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3979() As String
            Get
                Return ResourceManager.GetString("P3979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P398() As String
            Get
                Return ResourceManager.GetString("P398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3980() As String
            Get
                Return ResourceManager.GetString("P3980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3981() As String
            Get
                Return ResourceManager.GetString("P3981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3982() As String
            Get
                Return ResourceManager.GetString("P3982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3983() As String
            Get
                Return ResourceManager.GetString("P3983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3984() As String
            Get
                Return ResourceManager.GetString("P3984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3985() As String
            Get
                Return ResourceManager.GetString("P3985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3986() As String
            Get
                Return ResourceManager.GetString("P3986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3987() As String
            Get
                Return ResourceManager.GetString("P3987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3988() As String
            Get
                Return ResourceManager.GetString("P3988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3989() As String
            Get
                Return ResourceManager.GetString("P3989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P399() As String
            Get
                Return ResourceManager.GetString("P399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3990() As String
            Get
                Return ResourceManager.GetString("P3990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3991() As String
            Get
                Return ResourceManager.GetString("P3991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3992() As String
            Get
                Return ResourceManager.GetString("P3992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3993() As String
            Get
                Return ResourceManager.GetString("P3993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3994() As String
            Get
                Return ResourceManager.GetString("P3994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3995() As String
            Get
                Return ResourceManager.GetString("P3995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3996() As String
            Get
                Return ResourceManager.GetString("P3996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3997() As String
            Get
                Return ResourceManager.GetString("P3997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3998() As String
            Get
                Return ResourceManager.GetString("P3998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3999() As String
            Get
                Return ResourceManager.GetString("P3999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4() As String
            Get
                Return ResourceManager.GetString("P4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P40() As String
            Get
                Return ResourceManager.GetString("P40", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P400() As String
            Get
                Return ResourceManager.GetString("P400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4000() As String
            Get
                Return ResourceManager.GetString("P4000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4001() As String
            Get
                Return ResourceManager.GetString("P4001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4002() As String
            Get
                Return ResourceManager.GetString("P4002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4003() As String
            Get
                Return ResourceManager.GetString("P4003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4004() As String
            Get
                Return ResourceManager.GetString("P4004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4005() As String
            Get
                Return ResourceManager.GetString("P4005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4006() As String
            Get
                Return ResourceManager.GetString("P4006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4007() As String
            Get
                Return ResourceManager.GetString("P4007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4008() As String
            Get
                Return ResourceManager.GetString("P4008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4009() As String
            Get
                Return ResourceManager.GetString("P4009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P401() As String
            Get
                Return ResourceManager.GetString("P401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4010() As String
            Get
                Return ResourceManager.GetString("P4010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4011() As String
            Get
                Return ResourceManager.GetString("P4011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4012() As String
            Get
                Return ResourceManager.GetString("P4012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4013() As String
            Get
                Return ResourceManager.GetString("P4013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4014() As String
            Get
                Return ResourceManager.GetString("P4014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4015() As String
            Get
                Return ResourceManager.GetString("P4015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4016() As String
            Get
                Return ResourceManager.GetString("P4016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4017() As String
            Get
                Return ResourceManager.GetString("P4017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4018() As String
            Get
                Return ResourceManager.GetString("P4018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4019() As String
            Get
                Return ResourceManager.GetString("P4019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P402() As String
            Get
                Return ResourceManager.GetString("P402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4020() As String
            Get
                Return ResourceManager.GetString("P4020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4021() As String
            Get
                Return ResourceManager.GetString("P4021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4022() As String
            Get
                Return ResourceManager.GetString("P4022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4023() As String
            Get
                Return ResourceManager.GetString("P4023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4024() As String
            Get
                Return ResourceManager.GetString("P4024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4025() As String
            Get
                Return ResourceManager.GetString("P4025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4026() As String
            Get
                Return ResourceManager.GetString("P4026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4027() As String
            Get
                Return ResourceManager.GetString("P4027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4028() As String
            Get
                Return ResourceManager.GetString("P4028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4029() As String
            Get
                Return ResourceManager.GetString("P4029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P403() As String
            Get
                Return ResourceManager.GetString("P403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4030() As String
            Get
                Return ResourceManager.GetString("P4030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4031() As String
            Get
                Return ResourceManager.GetString("P4031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4032() As String
            Get
                Return ResourceManager.GetString("P4032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4033() As String
            Get
                Return ResourceManager.GetString("P4033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4034() As String
            Get
                Return ResourceManager.GetString("P4034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4035() As String
            Get
                Return ResourceManager.GetString("P4035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4036() As String
            Get
                Return ResourceManager.GetString("P4036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4037() As String
            Get
                Return ResourceManager.GetString("P4037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4038() As String
            Get
                Return ResourceManager.GetString("P4038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4039() As String
            Get
                Return ResourceManager.GetString("P4039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P404() As String
            Get
                Return ResourceManager.GetString("P404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4040() As String
            Get
                Return ResourceManager.GetString("P4040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4041() As String
            Get
                Return ResourceManager.GetString("P4041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4042() As String
            Get
                Return ResourceManager.GetString("P4042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4043() As String
            Get
                Return ResourceManager.GetString("P4043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4044() As String
            Get
                Return ResourceManager.GetString("P4044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4045() As String
            Get
                Return ResourceManager.GetString("P4045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4046() As String
            Get
                Return ResourceManager.GetString("P4046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4047() As String
            Get
                Return ResourceManager.GetString("P4047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4048() As String
            Get
                Return ResourceManager.GetString("P4048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4049() As String
            Get
                Return ResourceManager.GetString("P4049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P405() As String
            Get
                Return ResourceManager.GetString("P405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4050() As String
            Get
                Return ResourceManager.GetString("P4050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4051() As String
            Get
                Return ResourceManager.GetString("P4051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4052() As String
            Get
                Return ResourceManager.GetString("P4052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4053() As String
            Get
                Return ResourceManager.GetString("P4053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4054() As String
            Get
                Return ResourceManager.GetString("P4054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4055() As String
            Get
                Return ResourceManager.GetString("P4055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4056() As String
            Get
                Return ResourceManager.GetString("P4056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4057() As String
            Get
                Return ResourceManager.GetString("P4057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4058() As String
            Get
                Return ResourceManager.GetString("P4058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4059() As String
            Get
                Return ResourceManager.GetString("P4059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P406() As String
            Get
                Return ResourceManager.GetString("P406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4060() As String
            Get
                Return ResourceManager.GetString("P4060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4061() As String
            Get
                Return ResourceManager.GetString("P4061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4062() As String
            Get
                Return ResourceManager.GetString("P4062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4063() As String
            Get
                Return ResourceManager.GetString("P4063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4064() As String
            Get
                Return ResourceManager.GetString("P4064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4065() As String
            Get
                Return ResourceManager.GetString("P4065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4066() As String
            Get
                Return ResourceManager.GetString("P4066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4067() As String
            Get
                Return ResourceManager.GetString("P4067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4068() As String
            Get
                Return ResourceManager.GetString("P4068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4069() As String
            Get
                Return ResourceManager.GetString("P4069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P407() As String
            Get
                Return ResourceManager.GetString("P407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4070() As String
            Get
                Return ResourceManager.GetString("P4070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4071() As String
            Get
                Return ResourceManager.GetString("P4071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4072() As String
            Get
                Return ResourceManager.GetString("P4072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4073() As String
            Get
                Return ResourceManager.GetString("P4073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4074() As String
            Get
                Return ResourceManager.GetString("P4074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4075() As String
            Get
                Return ResourceManager.GetString("P4075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4076() As String
            Get
                Return ResourceManager.GetString("P4076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4077() As String
            Get
                Return ResourceManager.GetString("P4077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4078() As String
            Get
                Return ResourceManager.GetString("P4078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4079() As String
            Get
                Return ResourceManager.GetString("P4079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P408() As String
            Get
                Return ResourceManager.GetString("P408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4080() As String
            Get
                Return ResourceManager.GetString("P4080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4081() As String
            Get
                Return ResourceManager.GetString("P4081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4082() As String
            Get
                Return ResourceManager.GetString("P4082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4083() As String
            Get
                Return ResourceManager.GetString("P4083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4084() As String
            Get
                Return ResourceManager.GetString("P4084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4085() As String
            Get
                Return ResourceManager.GetString("P4085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4086() As String
            Get
                Return ResourceManager.GetString("P4086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4087() As String
            Get
                Return ResourceManager.GetString("P4087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4088() As String
            Get
                Return ResourceManager.GetString("P4088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4089() As String
            Get
                Return ResourceManager.GetString("P4089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P409() As String
            Get
                Return ResourceManager.GetString("P409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4090() As String
            Get
                Return ResourceManager.GetString("P4090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4091() As String
            Get
                Return ResourceManager.GetString("P4091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4092() As String
            Get
                Return ResourceManager.GetString("P4092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4093() As String
            Get
                Return ResourceManager.GetString("P4093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4094() As String
            Get
                Return ResourceManager.GetString("P4094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4095() As String
            Get
                Return ResourceManager.GetString("P4095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4096() As String
            Get
                Return ResourceManager.GetString("P4096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4097() As String
            Get
                Return ResourceManager.GetString("P4097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4098() As String
            Get
                Return ResourceManager.GetString("P4098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4099() As String
            Get
                Return ResourceManager.GetString("P4099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P41() As String
            Get
                Return ResourceManager.GetString("P41", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P410() As String
            Get
                Return ResourceManager.GetString("P410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4100() As String
            Get
                Return ResourceManager.GetString("P4100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4101() As String
            Get
                Return ResourceManager.GetString("P4101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4102() As String
            Get
                Return ResourceManager.GetString("P4102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4103() As String
            Get
                Return ResourceManager.GetString("P4103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4104() As String
            Get
                Return ResourceManager.GetString("P4104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4105() As String
            Get
                Return ResourceManager.GetString("P4105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4106() As String
            Get
                Return ResourceManager.GetString("P4106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4107() As String
            Get
                Return ResourceManager.GetString("P4107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4108() As String
            Get
                Return ResourceManager.GetString("P4108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4109() As String
            Get
                Return ResourceManager.GetString("P4109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P411() As String
            Get
                Return ResourceManager.GetString("P411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4110() As String
            Get
                Return ResourceManager.GetString("P4110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4111() As String
            Get
                Return ResourceManager.GetString("P4111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4112() As String
            Get
                Return ResourceManager.GetString("P4112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4113() As String
            Get
                Return ResourceManager.GetString("P4113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4114() As String
            Get
                Return ResourceManager.GetString("P4114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4115() As String
            Get
                Return ResourceManager.GetString("P4115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4116() As String
            Get
                Return ResourceManager.GetString("P4116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4117() As String
            Get
                Return ResourceManager.GetString("P4117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4118() As String
            Get
                Return ResourceManager.GetString("P4118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4119() As String
            Get
                Return ResourceManager.GetString("P4119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P412() As String
            Get
                Return ResourceManager.GetString("P412", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
