Option Strict On
Option Explicit On


Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P3346() As String
            Get
                Return ResourceManager.GetString("P3346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3347() As String
            Get
                Return ResourceManager.GetString("P3347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3348() As String
            Get
                Return ResourceManager.GetString("P3348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3349() As String
            Get
                Return ResourceManager.GetString("P3349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P335() As String
            Get
                Return ResourceManager.GetString("P335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3350() As String
            Get
                Return ResourceManager.GetString("P3350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3351() As String
            Get
                Return ResourceManager.GetString("P3351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3352() As String
            Get
                Return ResourceManager.GetString("P3352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3353() As String
            Get
                Return ResourceManager.GetString("P3353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3354() As String
            Get
                Return ResourceManager.GetString("P3354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3355() As String
            Get
                Return ResourceManager.GetString("P3355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3356() As String
            Get
                Return ResourceManager.GetString("P3356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3357() As String
            Get
                Return ResourceManager.GetString("P3357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3358() As String
            Get
                Return ResourceManager.GetString("P3358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3359() As String
            Get
                Return ResourceManager.GetString("P3359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P336() As String
            Get
                Return ResourceManager.GetString("P336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3360() As String
            Get
                Return ResourceManager.GetString("P3360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3361() As String
            Get
                Return ResourceManager.GetString("P3361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3362() As String
            Get
                Return ResourceManager.GetString("P3362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3363() As String
            Get
                Return ResourceManager.GetString("P3363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3364() As String
            Get
                Return ResourceManager.GetString("P3364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3365() As String
            Get
                Return ResourceManager.GetString("P3365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3366() As String
            Get
                Return ResourceManager.GetString("P3366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3367() As String
            Get
                Return ResourceManager.GetString("P3367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3368() As String
            Get
                Return ResourceManager.GetString("P3368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3369() As String
            Get
                Return ResourceManager.GetString("P3369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P337() As String
            Get
                Return ResourceManager.GetString("P337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3370() As String
            Get
                Return ResourceManager.GetString("P3370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3371() As String
            Get
                Return ResourceManager.GetString("P3371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3372() As String
            Get
                Return ResourceManager.GetString("P3372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3373() As String
            Get
                Return ResourceManager.GetString("P3373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3374() As String
            Get
                Return ResourceManager.GetString("P3374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3375() As String
            Get
                Return ResourceManager.GetString("P3375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3376() As String
            Get
                Return ResourceManager.GetString("P3376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3377() As String
            Get
                Return ResourceManager.GetString("P3377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3378() As String
            Get
                Return ResourceManager.GetString("P3378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3379() As String
            Get
                Return ResourceManager.GetString("P3379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P338() As String
            Get
                Return ResourceManager.GetString("P338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3380() As String
            Get
                Return ResourceManager.GetString("P3380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3381() As String
            Get
                Return ResourceManager.GetString("P3381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3382() As String
            Get
                Return ResourceManager.GetString("P3382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3383() As String
            Get
                Return ResourceManager.GetString("P3383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3384() As String
            Get
                Return ResourceManager.GetString("P3384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3385() As String
            Get
                Return ResourceManager.GetString("P3385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3386() As String
            Get
                Return ResourceManager.GetString("P3386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3387() As String
            Get
                Return ResourceManager.GetString("P3387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3388() As String
            Get
                Return ResourceManager.GetString("P3388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3389() As String
            Get
                Return ResourceManager.GetString("P3389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P339() As String
            Get
                Return ResourceManager.GetString("P339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3390() As String
            Get
                Return ResourceManager.GetString("P3390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3391() As String
            Get
                Return ResourceManager.GetString("P3391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3392() As String
            Get
                Return ResourceManager.GetString("P3392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3393() As String
            Get
                Return ResourceManager.GetString("P3393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3394() As String
            Get
                Return ResourceManager.GetString("P3394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3395() As String
            Get
                Return ResourceManager.GetString("P3395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3396() As String
            Get
                Return ResourceManager.GetString("P3396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3397() As String
            Get
                Return ResourceManager.GetString("P3397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3398() As String
            Get
                Return ResourceManager.GetString("P3398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3399() As String
            Get
                Return ResourceManager.GetString("P3399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P34() As String
            Get
                Return ResourceManager.GetString("P34", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P340() As String
            Get
                Return ResourceManager.GetString("P340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3400() As String
            Get
                Return ResourceManager.GetString("P3400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3401() As String
            Get
                Return ResourceManager.GetString("P3401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3402() As String
            Get
                Return ResourceManager.GetString("P3402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3403() As String
            Get
                Return ResourceManager.GetString("P3403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3404() As String
            Get
                Return ResourceManager.GetString("P3404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3405() As String
            Get
                Return ResourceManager.GetString("P3405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3406() As String
            Get
                Return ResourceManager.GetString("P3406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3407() As String
            Get
                Return ResourceManager.GetString("P3407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3408() As String
            Get
                Return ResourceManager.GetString("P3408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3409() As String
            Get
                Return ResourceManager.GetString("P3409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P341() As String
            Get
                Return ResourceManager.GetString("P341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3410() As String
            Get
                Return ResourceManager.GetString("P3410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3411() As String
            Get
                Return ResourceManager.GetString("P3411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3412() As String
            Get
                Return ResourceManager.GetString("P3412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3413() As String
            Get
                Return ResourceManager.GetString("P3413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3414() As String
            Get
                Return ResourceManager.GetString("P3414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3415() As String
            Get
                Return ResourceManager.GetString("P3415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3416() As String
            Get
                Return ResourceManager.GetString("P3416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3417() As String
            Get
                Return ResourceManager.GetString("P3417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3418() As String
            Get
                Return ResourceManager.GetString("P3418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3419() As String
            Get
                Return ResourceManager.GetString("P3419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P342() As String
            Get
                Return ResourceManager.GetString("P342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3420() As String
            Get
                Return ResourceManager.GetString("P3420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3421() As String
            Get
                Return ResourceManager.GetString("P3421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3422() As String
            Get
                Return ResourceManager.GetString("P3422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3423() As String
            Get
                Return ResourceManager.GetString("P3423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3424() As String
            Get
                Return ResourceManager.GetString("P3424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3425() As String
            Get
                Return ResourceManager.GetString("P3425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3426() As String
            Get
                Return ResourceManager.GetString("P3426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3427() As String
            Get
                Return ResourceManager.GetString("P3427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3428() As String
            Get
                Return ResourceManager.GetString("P3428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3429() As String
            Get
                Return ResourceManager.GetString("P3429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P343() As String
            Get
                Return ResourceManager.GetString("P343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3430() As String
            Get
                Return ResourceManager.GetString("P3430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3431() As String
            Get
                Return ResourceManager.GetString("P3431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3432() As String
            Get
                Return ResourceManager.GetString("P3432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3433() As String
            Get
                Return ResourceManager.GetString("P3433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3434() As String
            Get
                Return ResourceManager.GetString("P3434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3435() As String
            Get
                Return ResourceManager.GetString("P3435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3436() As String
            Get
                Return ResourceManager.GetString("P3436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3437() As String
            Get
                Return ResourceManager.GetString("P3437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3438() As String
            Get
                Return ResourceManager.GetString("P3438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3439() As String
            Get
                Return ResourceManager.GetString("P3439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P344() As String
            Get
                Return ResourceManager.GetString("P344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3440() As String
            Get
                Return ResourceManager.GetString("P3440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3441() As String
            Get
                Return ResourceManager.GetString("P3441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3442() As String
            Get
                Return ResourceManager.GetString("P3442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3443() As String
            Get
                Return ResourceManager.GetString("P3443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3444() As String
            Get
                Return ResourceManager.GetString("P3444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3445() As String
            Get
                Return ResourceManager.GetString("P3445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3446() As String
            Get
                Return ResourceManager.GetString("P3446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3447() As String
            Get
                Return ResourceManager.GetString("P3447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3448() As String
            Get
                Return ResourceManager.GetString("P3448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3449() As String
            Get
                Return ResourceManager.GetString("P3449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P345() As String
            Get
                Return ResourceManager.GetString("P345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3450() As String
            Get
                Return ResourceManager.GetString("P3450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3451() As String
            Get
                Return ResourceManager.GetString("P3451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3452() As String
            Get
                Return ResourceManager.GetString("P3452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3453() As String
            Get
                Return ResourceManager.GetString("P3453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3454() As String
            Get
                Return ResourceManager.GetString("P3454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3455() As String
            Get
                Return ResourceManager.GetString("P3455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3456() As String
            Get
                Return ResourceManager.GetString("P3456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3457() As String
            Get
                Return ResourceManager.GetString("P3457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3458() As String
            Get
                Return ResourceManager.GetString("P3458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3459() As String
            Get
                Return ResourceManager.GetString("P3459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P346() As String
            Get
                Return ResourceManager.GetString("P346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3460() As String
            Get
                Return ResourceManager.GetString("P3460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3461() As String
            Get
                Return ResourceManager.GetString("P3461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3462() As String
            Get
                Return ResourceManager.GetString("P3462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3463() As String
            Get
                Return ResourceManager.GetString("P3463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3464() As String
            Get
                Return ResourceManager.GetString("P3464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3465() As String
            Get
                Return ResourceManager.GetString("P3465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3466() As String
            Get
                Return ResourceManager.GetString("P3466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3467() As String
            Get
                Return ResourceManager.GetString("P3467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3468() As String
            Get
                Return ResourceManager.GetString("P3468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3469() As String
            Get
                Return ResourceManager.GetString("P3469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P347() As String
            Get
                Return ResourceManager.GetString("P347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3470() As String
            Get
                Return ResourceManager.GetString("P3470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3471() As String
            Get
                Return ResourceManager.GetString("P3471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3472() As String
            Get
                Return ResourceManager.GetString("P3472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3473() As String
            Get
                Return ResourceManager.GetString("P3473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3474() As String
            Get
                Return ResourceManager.GetString("P3474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3475() As String
            Get
                Return ResourceManager.GetString("P3475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3476() As String
            Get
                Return ResourceManager.GetString("P3476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3477() As String
            Get
                Return ResourceManager.GetString("P3477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3478() As String
            Get
                Return ResourceManager.GetString("P3478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3479() As String
            Get
                Return ResourceManager.GetString("P3479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P348() As String
            Get
                Return ResourceManager.GetString("P348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3480() As String
            Get
                Return ResourceManager.GetString("P3480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3481() As String
            Get
                Return ResourceManager.GetString("P3481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3482() As String
            Get
                Return ResourceManager.GetString("P3482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3483() As String
            Get
                Return ResourceManager.GetString("P3483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3484() As String
            Get
                Return ResourceManager.GetString("P3484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3485() As String
            Get
                Return ResourceManager.GetString("P3485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3486() As String
            Get
                Return ResourceManager.GetString("P3486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3487() As String
            Get
                Return ResourceManager.GetString("P3487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3488() As String
            Get
                Return ResourceManager.GetString("P3488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3489() As String
            Get
                Return ResourceManager.GetString("P3489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P349() As String
            Get
                Return ResourceManager.GetString("P349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3490() As String
            Get
                Return ResourceManager.GetString("P3490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3491() As String
            Get
                Return ResourceManager.GetString("P3491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3492() As String
            Get
                Return ResourceManager.GetString("P3492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3493() As String
            Get
                Return ResourceManager.GetString("P3493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3494() As String
            Get
                Return ResourceManager.GetString("P3494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3495() As String
            Get
                Return ResourceManager.GetString("P3495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3496() As String
            Get
                Return ResourceManager.GetString("P3496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3497() As String
            Get
                Return ResourceManager.GetString("P3497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3498() As String
            Get
                Return ResourceManager.GetString("P3498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3499() As String
            Get
                Return ResourceManager.GetString("P3499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P35() As String
            Get
                Return ResourceManager.GetString("P35", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P350() As String
            Get
                Return ResourceManager.GetString("P350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3500() As String
            Get
                Return ResourceManager.GetString("P3500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3501() As String
            Get
                Return ResourceManager.GetString("P3501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3502() As String
            Get
                Return ResourceManager.GetString("P3502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3503() As String
            Get
                Return ResourceManager.GetString("P3503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3504() As String
            Get
                Return ResourceManager.GetString("P3504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3505() As String
            Get
                Return ResourceManager.GetString("P3505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3506() As String
            Get
                Return ResourceManager.GetString("P3506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3507() As String
            Get
                Return ResourceManager.GetString("P3507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3508() As String
            Get
                Return ResourceManager.GetString("P3508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3509() As String
            Get
                Return ResourceManager.GetString("P3509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P351() As String
            Get
                Return ResourceManager.GetString("P351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3510() As String
            Get
                Return ResourceManager.GetString("P3510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3511() As String
            Get
                Return ResourceManager.GetString("P3511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3512() As String
            Get
                Return ResourceManager.GetString("P3512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3513() As String
            Get
                Return ResourceManager.GetString("P3513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3514() As String
            Get
                Return ResourceManager.GetString("P3514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3515() As String
            Get
                Return ResourceManager.GetString("P3515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3516() As String
            Get
                Return ResourceManager.GetString("P3516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3517() As String
            Get
                Return ResourceManager.GetString("P3517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3518() As String
            Get
                Return ResourceManager.GetString("P3518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3519() As String
            Get
                Return ResourceManager.GetString("P3519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P352() As String
            Get
                Return ResourceManager.GetString("P352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3520() As String
            Get
                Return ResourceManager.GetString("P3520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3521() As String
            Get
                Return ResourceManager.GetString("P3521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3522() As String
            Get
                Return ResourceManager.GetString("P3522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3523() As String
            Get
                Return ResourceManager.GetString("P3523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3524() As String
            Get
                Return ResourceManager.GetString("P3524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3525() As String
            Get
                Return ResourceManager.GetString("P3525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3526() As String
            Get
                Return ResourceManager.GetString("P3526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3527() As String
            Get
                Return ResourceManager.GetString("P3527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3528() As String
            Get
                Return ResourceManager.GetString("P3528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3529() As String
            Get
                Return ResourceManager.GetString("P3529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P353() As String
            Get
                Return ResourceManager.GetString("P353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3530() As String
            Get
                Return ResourceManager.GetString("P3530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3531() As String
            Get
                Return ResourceManager.GetString("P3531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3532() As String
            Get
                Return ResourceManager.GetString("P3532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3533() As String
            Get
                Return ResourceManager.GetString("P3533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3534() As String
            Get
                Return ResourceManager.GetString("P3534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3535() As String
            Get
                Return ResourceManager.GetString("P3535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3536() As String
            Get
                Return ResourceManager.GetString("P3536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3537() As String
            Get
                Return ResourceManager.GetString("P3537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3538() As String
            Get
                Return ResourceManager.GetString("P3538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3539() As String
            Get
                Return ResourceManager.GetString("P3539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P354() As String
            Get
                Return ResourceManager.GetString("P354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3540() As String
            Get
                Return ResourceManager.GetString("P3540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3541() As String
            Get
                Return ResourceManager.GetString("P3541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3542() As String
            Get
                Return ResourceManager.GetString("P3542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3543() As String
            Get
                Return ResourceManager.GetString("P3543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3544() As String
            Get
                Return ResourceManager.GetString("P3544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3545() As String
            Get
                Return ResourceManager.GetString("P3545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3546() As String
            Get
                Return ResourceManager.GetString("P3546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3547() As String
            Get
                Return ResourceManager.GetString("P3547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3548() As String
            Get
                Return ResourceManager.GetString("P3548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3549() As String
            Get
                Return ResourceManager.GetString("P3549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P355() As String
            Get
                Return ResourceManager.GetString("P355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3550() As String
            Get
                Return ResourceManager.GetString("P3550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3551() As String
            Get
                Return ResourceManager.GetString("P3551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3552() As String
            Get
                Return ResourceManager.GetString("P3552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3553() As String
            Get
                Return ResourceManager.GetString("P3553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3554() As String
            Get
                Return ResourceManager.GetString("P3554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3555() As String
            Get
                Return ResourceManager.GetString("P3555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3556() As String
            Get
                Return ResourceManager.GetString("P3556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3557() As String
            Get
                Return ResourceManager.GetString("P3557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3558() As String
            Get
                Return ResourceManager.GetString("P3558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3559() As String
            Get
                Return ResourceManager.GetString("P3559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P356() As String
            Get
                Return ResourceManager.GetString("P356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3560() As String
            Get
                Return ResourceManager.GetString("P3560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3561() As String
            Get
                Return ResourceManager.GetString("P3561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3562() As String
            Get
                Return ResourceManager.GetString("P3562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3563() As String
            Get
                Return ResourceManager.GetString("P3563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3564() As String
            Get
                Return ResourceManager.GetString("P3564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3565() As String
            Get
                Return ResourceManager.GetString("P3565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3566() As String
            Get
                Return ResourceManager.GetString("P3566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3567() As String
            Get
                Return ResourceManager.GetString("P3567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3568() As String
            Get
                Return ResourceManager.GetString("P3568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3569() As String
            Get
                Return ResourceManager.GetString("P3569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P357() As String
            Get
                Return ResourceManager.GetString("P357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3570() As String
            Get
                Return ResourceManager.GetString("P3570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3571() As String
            Get
                Return ResourceManager.GetString("P3571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3572() As String
            Get
                Return ResourceManager.GetString("P3572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3573() As String
            Get
                Return ResourceManager.GetString("P3573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3574() As String
            Get
                Return ResourceManager.GetString("P3574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3575() As String
            Get
                Return ResourceManager.GetString("P3575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3576() As String
            Get
                Return ResourceManager.GetString("P3576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3577() As String
            Get
                Return ResourceManager.GetString("P3577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3578() As String
            Get
                Return ResourceManager.GetString("P3578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3579() As String
            Get
                Return ResourceManager.GetString("P3579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P358() As String
            Get
                Return ResourceManager.GetString("P358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3580() As String
            Get
                Return ResourceManager.GetString("P3580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3581() As String
            Get
                Return ResourceManager.GetString("P3581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3582() As String
            Get
                Return ResourceManager.GetString("P3582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3583() As String
            Get
                Return ResourceManager.GetString("P3583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3584() As String
            Get
                Return ResourceManager.GetString("P3584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3585() As String
            Get
                Return ResourceManager.GetString("P3585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3586() As String
            Get
                Return ResourceManager.GetString("P3586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3587() As String
            Get
                Return ResourceManager.GetString("P3587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3588() As String
            Get
                Return ResourceManager.GetString("P3588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3589() As String
            Get
                Return ResourceManager.GetString("P3589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P359() As String
            Get
                Return ResourceManager.GetString("P359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3590() As String
            Get
                Return ResourceManager.GetString("P3590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3591() As String
            Get
                Return ResourceManager.GetString("P3591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3592() As String
            Get
                Return ResourceManager.GetString("P3592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3593() As String
            Get
                Return ResourceManager.GetString("P3593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3594() As String
            Get
                Return ResourceManager.GetString("P3594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3595() As String
            Get
                Return ResourceManager.GetString("P3595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3596() As String
            Get
                Return ResourceManager.GetString("P3596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3597() As String
            Get
                Return ResourceManager.GetString("P3597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3598() As String
            Get
                Return ResourceManager.GetString("P3598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3599() As String
            Get
                Return ResourceManager.GetString("P3599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P36() As String
            Get
                Return ResourceManager.GetString("P36", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P360() As String
            Get
                Return ResourceManager.GetString("P360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3600() As String
            Get
                Return ResourceManager.GetString("P3600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3601() As String
            Get
                Return ResourceManager.GetString("P3601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3602() As String
            Get
                Return ResourceManager.GetString("P3602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3603() As String
            Get
                Return ResourceManager.GetString("P3603", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
