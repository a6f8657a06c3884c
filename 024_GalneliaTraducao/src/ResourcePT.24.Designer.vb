Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P3284() As String
            Get
                Return ResourceManager.GetString("P3284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3285() As String
            Get
                Return ResourceManager.GetString("P3285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3286() As String
            Get
                Return ResourceManager.GetString("P3286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3287() As String
            Get
                Return ResourceManager.GetString("P3287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3288() As String
            Get
                Return ResourceManager.GetString("P3288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3289() As String
            Get
                Return ResourceManager.GetString("P3289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P329() As String
            Get
                Return ResourceManager.GetString("P329", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3290() As String
            Get
                Return ResourceManager.GetString("P3290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3291() As String
            Get
                Return ResourceManager.GetString("P3291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3292() As String
            Get
                Return ResourceManager.GetString("P3292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3293() As String
            Get
                Return ResourceManager.GetString("P3293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3294() As String
            Get
                Return ResourceManager.GetString("P3294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3295() As String
            Get
                Return ResourceManager.GetString("P3295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3296() As String
            Get
                Return ResourceManager.GetString("P3296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3297() As String
            Get
                Return ResourceManager.GetString("P3297", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3298() As String
            Get
                Return ResourceManager.GetString("P3298", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3299() As String
            Get
                Return ResourceManager.GetString("P3299", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P33() As String
            Get
                Return ResourceManager.GetString("P33", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P330() As String
            Get
                Return ResourceManager.GetString("P330", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3300() As String
            Get
                Return ResourceManager.GetString("P3300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3301() As String
            Get
                Return ResourceManager.GetString("P3301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3302() As String
            Get
                Return ResourceManager.GetString("P3302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3303() As String
            Get
                Return ResourceManager.GetString("P3303", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3304() As String
            Get
                Return ResourceManager.GetString("P3304", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3305() As String
            Get
                Return ResourceManager.GetString("P3305", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3306() As String
            Get
                Return ResourceManager.GetString("P3306", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3307() As String
            Get
                Return ResourceManager.GetString("P3307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3308() As String
            Get
                Return ResourceManager.GetString("P3308", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3309() As String
            Get
                Return ResourceManager.GetString("P3309", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P331() As String
            Get
                Return ResourceManager.GetString("P331", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3310() As String
            Get
                Return ResourceManager.GetString("P3310", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3311() As String
            Get
                Return ResourceManager.GetString("P3311", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3312() As String
            Get
                Return ResourceManager.GetString("P3312", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3313() As String
            Get
                Return ResourceManager.GetString("P3313", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3314() As String
            Get
                Return ResourceManager.GetString("P3314", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3315() As String
            Get
                Return ResourceManager.GetString("P3315", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3316() As String
            Get
                Return ResourceManager.GetString("P3316", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3317() As String
            Get
                Return ResourceManager.GetString("P3317", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3318() As String
            Get
                Return ResourceManager.GetString("P3318", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3319() As String
            Get
                Return ResourceManager.GetString("P3319", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P332() As String
            Get
                Return ResourceManager.GetString("P332", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3320() As String
            Get
                Return ResourceManager.GetString("P3320", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3321() As String
            Get
                Return ResourceManager.GetString("P3321", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3322() As String
            Get
                Return ResourceManager.GetString("P3322", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3323() As String
            Get
                Return ResourceManager.GetString("P3323", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3324() As String
            Get
                Return ResourceManager.GetString("P3324", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3325() As String
            Get
                Return ResourceManager.GetString("P3325", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3326() As String
            Get
                Return ResourceManager.GetString("P3326", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3327() As String
            Get
                Return ResourceManager.GetString("P3327", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3328() As String
            Get
                Return ResourceManager.GetString("P3328", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3329() As String
            Get
                Return ResourceManager.GetString("P3329", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P333() As String
            Get
                Return ResourceManager.GetString("P333", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3330() As String
            Get
                Return ResourceManager.GetString("P3330", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3331() As String
            Get
                Return ResourceManager.GetString("P3331", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3332() As String
            Get
                Return ResourceManager.GetString("P3332", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3333() As String
            Get
                Return ResourceManager.GetString("P3333", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3334() As String
            Get
                Return ResourceManager.GetString("P3334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3335() As String
            Get
                Return ResourceManager.GetString("P3335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3336() As String
            Get
                Return ResourceManager.GetString("P3336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3337() As String
            Get
                Return ResourceManager.GetString("P3337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3338() As String
            Get
                Return ResourceManager.GetString("P3338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3339() As String
            Get
                Return ResourceManager.GetString("P3339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P334() As String
            Get
                Return ResourceManager.GetString("P334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3340() As String
            Get
                Return ResourceManager.GetString("P3340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3341() As String
            Get
                Return ResourceManager.GetString("P3341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3342() As String
            Get
                Return ResourceManager.GetString("P3342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3343() As String
            Get
                Return ResourceManager.GetString("P3343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3344() As String
            Get
                Return ResourceManager.GetString("P3344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3345() As String
            Get
                Return ResourceManager.GetString("P3345", resourceCulture)
            End Get
        End Property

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

    End Class
End Namespace
