Option Strict On
Option Explicit On


Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P3604() As String
            Get
                Return ResourceManager.GetString("P3604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3605() As String
            Get
                Return ResourceManager.GetString("P3605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3606() As String
            Get
                Return ResourceManager.GetString("P3606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3607() As String
            Get
                Return ResourceManager.GetString("P3607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3608() As String
            Get
                Return ResourceManager.GetString("P3608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3609() As String
            Get
                Return ResourceManager.GetString("P3609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P361() As String
            Get
                Return ResourceManager.GetString("P361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3610() As String
            Get
                Return ResourceManager.GetString("P3610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3611() As String
            Get
                Return ResourceManager.GetString("P3611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3612() As String
            Get
                Return ResourceManager.GetString("P3612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3613() As String
            Get
                Return ResourceManager.GetString("P3613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3614() As String
            Get
                Return ResourceManager.GetString("P3614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3615() As String
            Get
                Return ResourceManager.GetString("P3615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3616() As String
            Get
                Return ResourceManager.GetString("P3616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3617() As String
            Get
                Return ResourceManager.GetString("P3617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3618() As String
            Get
                Return ResourceManager.GetString("P3618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3619() As String
            Get
                Return ResourceManager.GetString("P3619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P362() As String
            Get
                Return ResourceManager.GetString("P362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3620() As String
            Get
                Return ResourceManager.GetString("P3620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3621() As String
            Get
                Return ResourceManager.GetString("P3621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3622() As String
            Get
                Return ResourceManager.GetString("P3622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3623() As String
            Get
                Return ResourceManager.GetString("P3623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3624() As String
            Get
                Return ResourceManager.GetString("P3624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3625() As String
            Get
                Return ResourceManager.GetString("P3625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3626() As String
            Get
                Return ResourceManager.GetString("P3626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3627() As String
            Get
                Return ResourceManager.GetString("P3627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3628() As String
            Get
                Return ResourceManager.GetString("P3628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3629() As String
            Get
                Return ResourceManager.GetString("P3629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P363() As String
            Get
                Return ResourceManager.GetString("P363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3630() As String
            Get
                Return ResourceManager.GetString("P3630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3631() As String
            Get
                Return ResourceManager.GetString("P3631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3632() As String
            Get
                Return ResourceManager.GetString("P3632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3633() As String
            Get
                Return ResourceManager.GetString("P3633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3634() As String
            Get
                Return ResourceManager.GetString("P3634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3635() As String
            Get
                Return ResourceManager.GetString("P3635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3636() As String
            Get
                Return ResourceManager.GetString("P3636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3637() As String
            Get
                Return ResourceManager.GetString("P3637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3638() As String
            Get
                Return ResourceManager.GetString("P3638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3639() As String
            Get
                Return ResourceManager.GetString("P3639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P364() As String
            Get
                Return ResourceManager.GetString("P364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3640() As String
            Get
                Return ResourceManager.GetString("P3640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3641() As String
            Get
                Return ResourceManager.GetString("P3641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3642() As String
            Get
                Return ResourceManager.GetString("P3642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3643() As String
            Get
                Return ResourceManager.GetString("P3643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3644() As String
            Get
                Return ResourceManager.GetString("P3644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3645() As String
            Get
                Return ResourceManager.GetString("P3645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3646() As String
            Get
                Return ResourceManager.GetString("P3646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3647() As String
            Get
                Return ResourceManager.GetString("P3647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3648() As String
            Get
                Return ResourceManager.GetString("P3648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3649() As String
            Get
                Return ResourceManager.GetString("P3649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P365() As String
            Get
                Return ResourceManager.GetString("P365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3650() As String
            Get
                Return ResourceManager.GetString("P3650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3651() As String
            Get
                Return ResourceManager.GetString("P3651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3652() As String
            Get
                Return ResourceManager.GetString("P3652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3653() As String
            Get
                Return ResourceManager.GetString("P3653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3654() As String
            Get
                Return ResourceManager.GetString("P3654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3655() As String
            Get
                Return ResourceManager.GetString("P3655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3656() As String
            Get
                Return ResourceManager.GetString("P3656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3657() As String
            Get
                Return ResourceManager.GetString("P3657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3658() As String
            Get
                Return ResourceManager.GetString("P3658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3659() As String
            Get
                Return ResourceManager.GetString("P3659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P366() As String
            Get
                Return ResourceManager.GetString("P366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3660() As String
            Get
                Return ResourceManager.GetString("P3660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3661() As String
            Get
                Return ResourceManager.GetString("P3661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3662() As String
            Get
                Return ResourceManager.GetString("P3662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3663() As String
            Get
                Return ResourceManager.GetString("P3663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3664() As String
            Get
                Return ResourceManager.GetString("P3664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3665() As String
            Get
                Return ResourceManager.GetString("P3665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3666() As String
            Get
                Return ResourceManager.GetString("P3666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3667() As String
            Get
                Return ResourceManager.GetString("P3667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3668() As String
            Get
                Return ResourceManager.GetString("P3668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3669() As String
            Get
                Return ResourceManager.GetString("P3669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P367() As String
            Get
                Return ResourceManager.GetString("P367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3670() As String
            Get
                Return ResourceManager.GetString("P3670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3671() As String
            Get
                Return ResourceManager.GetString("P3671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3672() As String
            Get
                Return ResourceManager.GetString("P3672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3673() As String
            Get
                Return ResourceManager.GetString("P3673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3674() As String
            Get
                Return ResourceManager.GetString("P3674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3675() As String
            Get
                Return ResourceManager.GetString("P3675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3676() As String
            Get
                Return ResourceManager.GetString("P3676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3677() As String
            Get
                Return ResourceManager.GetString("P3677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3678() As String
            Get
                Return ResourceManager.GetString("P3678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3679() As String
            Get
                Return ResourceManager.GetString("P3679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P368() As String
            Get
                Return ResourceManager.GetString("P368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3680() As String
            Get
                Return ResourceManager.GetString("P3680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3681() As String
            Get
                Return ResourceManager.GetString("P3681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3682() As String
            Get
                Return ResourceManager.GetString("P3682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3683() As String
            Get
                Return ResourceManager.GetString("P3683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3684() As String
            Get
                Return ResourceManager.GetString("P3684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3685() As String
            Get
                Return ResourceManager.GetString("P3685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3686() As String
            Get
                Return ResourceManager.GetString("P3686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3687() As String
            Get
                Return ResourceManager.GetString("P3687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3688() As String
            Get
                Return ResourceManager.GetString("P3688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3689() As String
            Get
                Return ResourceManager.GetString("P3689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P369() As String
            Get
                Return ResourceManager.GetString("P369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3690() As String
            Get
                Return ResourceManager.GetString("P3690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3691() As String
            Get
                Return ResourceManager.GetString("P3691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3692() As String
            Get
                Return ResourceManager.GetString("P3692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3693() As String
            Get
                Return ResourceManager.GetString("P3693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3694() As String
            Get
                Return ResourceManager.GetString("P3694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3695() As String
            Get
                Return ResourceManager.GetString("P3695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3696() As String
            Get
                Return ResourceManager.GetString("P3696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3697() As String
            Get
                Return ResourceManager.GetString("P3697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3698() As String
            Get
                Return ResourceManager.GetString("P3698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3699() As String
            Get
                Return ResourceManager.GetString("P3699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P37() As String
            Get
                Return ResourceManager.GetString("P37", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P370() As String
            Get
                Return ResourceManager.GetString("P370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3700() As String
            Get
                Return ResourceManager.GetString("P3700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3701() As String
            Get
                Return ResourceManager.GetString("P3701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3702() As String
            Get
                Return ResourceManager.GetString("P3702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3703() As String
            Get
                Return ResourceManager.GetString("P3703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3704() As String
            Get
                Return ResourceManager.GetString("P3704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3705() As String
            Get
                Return ResourceManager.GetString("P3705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3706() As String
            Get
                Return ResourceManager.GetString("P3706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3707() As String
            Get
                Return ResourceManager.GetString("P3707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3708() As String
            Get
                Return ResourceManager.GetString("P3708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3709() As String
            Get
                Return ResourceManager.GetString("P3709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P371() As String
            Get
                Return ResourceManager.GetString("P371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3710() As String
            Get
                Return ResourceManager.GetString("P3710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3711() As String
            Get
                Return ResourceManager.GetString("P3711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3712() As String
            Get
                Return ResourceManager.GetString("P3712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3713() As String
            Get
                Return ResourceManager.GetString("P3713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3714() As String
            Get
                Return ResourceManager.GetString("P3714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3715() As String
            Get
                Return ResourceManager.GetString("P3715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3716() As String
            Get
                Return ResourceManager.GetString("P3716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3717() As String
            Get
                Return ResourceManager.GetString("P3717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3718() As String
            Get
                Return ResourceManager.GetString("P3718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3719() As String
            Get
                Return ResourceManager.GetString("P3719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P372() As String
            Get
                Return ResourceManager.GetString("P372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3720() As String
            Get
                Return ResourceManager.GetString("P3720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3721() As String
            Get
                Return ResourceManager.GetString("P3721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3722() As String
            Get
                Return ResourceManager.GetString("P3722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3723() As String
            Get
                Return ResourceManager.GetString("P3723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3724() As String
            Get
                Return ResourceManager.GetString("P3724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3725() As String
            Get
                Return ResourceManager.GetString("P3725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3726() As String
            Get
                Return ResourceManager.GetString("P3726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3727() As String
            Get
                Return ResourceManager.GetString("P3727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3728() As String
            Get
                Return ResourceManager.GetString("P3728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3729() As String
            Get
                Return ResourceManager.GetString("P3729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P373() As String
            Get
                Return ResourceManager.GetString("P373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3730() As String
            Get
                Return ResourceManager.GetString("P3730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3731() As String
            Get
                Return ResourceManager.GetString("P3731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3732() As String
            Get
                Return ResourceManager.GetString("P3732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3733() As String
            Get
                Return ResourceManager.GetString("P3733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3734() As String
            Get
                Return ResourceManager.GetString("P3734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3735() As String
            Get
                Return ResourceManager.GetString("P3735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3736() As String
            Get
                Return ResourceManager.GetString("P3736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3737() As String
            Get
                Return ResourceManager.GetString("P3737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3738() As String
            Get
                Return ResourceManager.GetString("P3738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3739() As String
            Get
                Return ResourceManager.GetString("P3739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P374() As String
            Get
                Return ResourceManager.GetString("P374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3740() As String
            Get
                Return ResourceManager.GetString("P3740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3741() As String
            Get
                Return ResourceManager.GetString("P3741", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3742() As String
            Get
                Return ResourceManager.GetString("P3742", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3743() As String
            Get
                Return ResourceManager.GetString("P3743", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3744() As String
            Get
                Return ResourceManager.GetString("P3744", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3745() As String
            Get
                Return ResourceManager.GetString("P3745", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3746() As String
            Get
                Return ResourceManager.GetString("P3746", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3747() As String
            Get
                Return ResourceManager.GetString("P3747", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3748() As String
            Get
                Return ResourceManager.GetString("P3748", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3749() As String
            Get
                Return ResourceManager.GetString("P3749", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P375() As String
            Get
                Return ResourceManager.GetString("P375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3750() As String
            Get
                Return ResourceManager.GetString("P3750", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3751() As String
            Get
                Return ResourceManager.GetString("P3751", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3752() As String
            Get
                Return ResourceManager.GetString("P3752", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3753() As String
            Get
                Return ResourceManager.GetString("P3753", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3754() As String
            Get
                Return ResourceManager.GetString("P3754", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3755() As String
            Get
                Return ResourceManager.GetString("P3755", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3756() As String
            Get
                Return ResourceManager.GetString("P3756", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3757() As String
            Get
                Return ResourceManager.GetString("P3757", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3758() As String
            Get
                Return ResourceManager.GetString("P3758", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3759() As String
            Get
                Return ResourceManager.GetString("P3759", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P376() As String
            Get
                Return ResourceManager.GetString("P376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3760() As String
            Get
                Return ResourceManager.GetString("P3760", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3761() As String
            Get
                Return ResourceManager.GetString("P3761", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3762() As String
            Get
                Return ResourceManager.GetString("P3762", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3763() As String
            Get
                Return ResourceManager.GetString("P3763", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3764() As String
            Get
                Return ResourceManager.GetString("P3764", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3765() As String
            Get
                Return ResourceManager.GetString("P3765", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3766() As String
            Get
                Return ResourceManager.GetString("P3766", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3767() As String
            Get
                Return ResourceManager.GetString("P3767", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3768() As String
            Get
                Return ResourceManager.GetString("P3768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3769() As String
            Get
                Return ResourceManager.GetString("P3769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P377() As String
            Get
                Return ResourceManager.GetString("P377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3770() As String
            Get
                Return ResourceManager.GetString("P3770", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3771() As String
            Get
                Return ResourceManager.GetString("P3771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3772() As String
            Get
                Return ResourceManager.GetString("P3772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3773() As String
            Get
                Return ResourceManager.GetString("P3773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3774() As String
            Get
                Return ResourceManager.GetString("P3774", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3775() As String
            Get
                Return ResourceManager.GetString("P3775", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3776() As String
            Get
                Return ResourceManager.GetString("P3776", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3777() As String
            Get
                Return ResourceManager.GetString("P3777", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3778() As String
            Get
                Return ResourceManager.GetString("P3778", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3779() As String
            Get
                Return ResourceManager.GetString("P3779", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P378() As String
            Get
                Return ResourceManager.GetString("P378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3780() As String
            Get
                Return ResourceManager.GetString("P3780", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3781() As String
            Get
                Return ResourceManager.GetString("P3781", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3782() As String
            Get
                Return ResourceManager.GetString("P3782", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3783() As String
            Get
                Return ResourceManager.GetString("P3783", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3784() As String
            Get
                Return ResourceManager.GetString("P3784", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3785() As String
            Get
                Return ResourceManager.GetString("P3785", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3786() As String
            Get
                Return ResourceManager.GetString("P3786", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3787() As String
            Get
                Return ResourceManager.GetString("P3787", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3788() As String
            Get
                Return ResourceManager.GetString("P3788", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3789() As String
            Get
                Return ResourceManager.GetString("P3789", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P379() As String
            Get
                Return ResourceManager.GetString("P379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3790() As String
            Get
                Return ResourceManager.GetString("P3790", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3791() As String
            Get
                Return ResourceManager.GetString("P3791", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3792() As String
            Get
                Return ResourceManager.GetString("P3792", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3793() As String
            Get
                Return ResourceManager.GetString("P3793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3794() As String
            Get
                Return ResourceManager.GetString("P3794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3795() As String
            Get
                Return ResourceManager.GetString("P3795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3796() As String
            Get
                Return ResourceManager.GetString("P3796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3797() As String
            Get
                Return ResourceManager.GetString("P3797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3798() As String
            Get
                Return ResourceManager.GetString("P3798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3799() As String
            Get
                Return ResourceManager.GetString("P3799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P38() As String
            Get
                Return ResourceManager.GetString("P38", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P380() As String
            Get
                Return ResourceManager.GetString("P380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3800() As String
            Get
                Return ResourceManager.GetString("P3800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3801() As String
            Get
                Return ResourceManager.GetString("P3801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3802() As String
            Get
                Return ResourceManager.GetString("P3802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3803() As String
            Get
                Return ResourceManager.GetString("P3803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3804() As String
            Get
                Return ResourceManager.GetString("P3804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3805() As String
            Get
                Return ResourceManager.GetString("P3805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3806() As String
            Get
                Return ResourceManager.GetString("P3806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3807() As String
            Get
                Return ResourceManager.GetString("P3807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3808() As String
            Get
                Return ResourceManager.GetString("P3808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3809() As String
            Get
                Return ResourceManager.GetString("P3809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P381() As String
            Get
                Return ResourceManager.GetString("P381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3810() As String
            Get
                Return ResourceManager.GetString("P3810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3811() As String
            Get
                Return ResourceManager.GetString("P3811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3812() As String
            Get
                Return ResourceManager.GetString("P3812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3813() As String
            Get
                Return ResourceManager.GetString("P3813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3814() As String
            Get
                Return ResourceManager.GetString("P3814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3815() As String
            Get
                Return ResourceManager.GetString("P3815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3816() As String
            Get
                Return ResourceManager.GetString("P3816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3817() As String
            Get
                Return ResourceManager.GetString("P3817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3818() As String
            Get
                Return ResourceManager.GetString("P3818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3819() As String
            Get
                Return ResourceManager.GetString("P3819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P382() As String
            Get
                Return ResourceManager.GetString("P382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3820() As String
            Get
                Return ResourceManager.GetString("P3820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3821() As String
            Get
                Return ResourceManager.GetString("P3821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3822() As String
            Get
                Return ResourceManager.GetString("P3822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3823() As String
            Get
                Return ResourceManager.GetString("P3823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3824() As String
            Get
                Return ResourceManager.GetString("P3824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3825() As String
            Get
                Return ResourceManager.GetString("P3825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3826() As String
            Get
                Return ResourceManager.GetString("P3826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3827() As String
            Get
                Return ResourceManager.GetString("P3827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3828() As String
            Get
                Return ResourceManager.GetString("P3828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3829() As String
            Get
                Return ResourceManager.GetString("P3829", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P383() As String
            Get
                Return ResourceManager.GetString("P383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3830() As String
            Get
                Return ResourceManager.GetString("P3830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3831() As String
            Get
                Return ResourceManager.GetString("P3831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3832() As String
            Get
                Return ResourceManager.GetString("P3832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3833() As String
            Get
                Return ResourceManager.GetString("P3833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3834() As String
            Get
                Return ResourceManager.GetString("P3834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3835() As String
            Get
                Return ResourceManager.GetString("P3835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3836() As String
            Get
                Return ResourceManager.GetString("P3836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3837() As String
            Get
                Return ResourceManager.GetString("P3837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3838() As String
            Get
                Return ResourceManager.GetString("P3838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3839() As String
            Get
                Return ResourceManager.GetString("P3839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P384() As String
            Get
                Return ResourceManager.GetString("P384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3840() As String
            Get
                Return ResourceManager.GetString("P3840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3841() As String
            Get
                Return ResourceManager.GetString("P3841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3842() As String
            Get
                Return ResourceManager.GetString("P3842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3843() As String
            Get
                Return ResourceManager.GetString("P3843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3844() As String
            Get
                Return ResourceManager.GetString("P3844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3845() As String
            Get
                Return ResourceManager.GetString("P3845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3846() As String
            Get
                Return ResourceManager.GetString("P3846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3847() As String
            Get
                Return ResourceManager.GetString("P3847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3848() As String
            Get
                Return ResourceManager.GetString("P3848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3849() As String
            Get
                Return ResourceManager.GetString("P3849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P385() As String
            Get
                Return ResourceManager.GetString("P385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3850() As String
            Get
                Return ResourceManager.GetString("P3850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3851() As String
            Get
                Return ResourceManager.GetString("P3851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3852() As String
            Get
                Return ResourceManager.GetString("P3852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3853() As String
            Get
                Return ResourceManager.GetString("P3853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3854() As String
            Get
                Return ResourceManager.GetString("P3854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3855() As String
            Get
                Return ResourceManager.GetString("P3855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3856() As String
            Get
                Return ResourceManager.GetString("P3856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3857() As String
            Get
                Return ResourceManager.GetString("P3857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3858() As String
            Get
                Return ResourceManager.GetString("P3858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3859() As String
            Get
                Return ResourceManager.GetString("P3859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P386() As String
            Get
                Return ResourceManager.GetString("P386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3860() As String
            Get
                Return ResourceManager.GetString("P3860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3861() As String
            Get
                Return ResourceManager.GetString("P3861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3862() As String
            Get
                Return ResourceManager.GetString("P3862", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
