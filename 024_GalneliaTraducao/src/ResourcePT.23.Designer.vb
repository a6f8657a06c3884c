Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P3025() As String
            Get
                Return ResourceManager.GetString("P3025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3026() As String
            Get
                Return ResourceManager.GetString("P3026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3027() As String
            Get
                Return ResourceManager.GetString("P3027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3028() As String
            Get
                Return ResourceManager.GetString("P3028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3029() As String
            Get
                Return ResourceManager.GetString("P3029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P303() As String
            Get
                Return ResourceManager.GetString("P303", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3030() As String
            Get
                Return ResourceManager.GetString("P3030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3031() As String
            Get
                Return ResourceManager.GetString("P3031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3032() As String
            Get
                Return ResourceManager.GetString("P3032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3033() As String
            Get
                Return ResourceManager.GetString("P3033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3034() As String
            Get
                Return ResourceManager.GetString("P3034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3035() As String
            Get
                Return ResourceManager.GetString("P3035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3036() As String
            Get
                Return ResourceManager.GetString("P3036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3037() As String
            Get
                Return ResourceManager.GetString("P3037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3038() As String
            Get
                Return ResourceManager.GetString("P3038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3039() As String
            Get
                Return ResourceManager.GetString("P3039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P304() As String
            Get
                Return ResourceManager.GetString("P304", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3040() As String
            Get
                Return ResourceManager.GetString("P3040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3041() As String
            Get
                Return ResourceManager.GetString("P3041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3042() As String
            Get
                Return ResourceManager.GetString("P3042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3043() As String
            Get
                Return ResourceManager.GetString("P3043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3044() As String
            Get
                Return ResourceManager.GetString("P3044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3045() As String
            Get
                Return ResourceManager.GetString("P3045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3046() As String
            Get
                Return ResourceManager.GetString("P3046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3047() As String
            Get
                Return ResourceManager.GetString("P3047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3048() As String
            Get
                Return ResourceManager.GetString("P3048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3049() As String
            Get
                Return ResourceManager.GetString("P3049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P305() As String
            Get
                Return ResourceManager.GetString("P305", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3050() As String
            Get
                Return ResourceManager.GetString("P3050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3051() As String
            Get
                Return ResourceManager.GetString("P3051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3052() As String
            Get
                Return ResourceManager.GetString("P3052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3053() As String
            Get
                Return ResourceManager.GetString("P3053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3054() As String
            Get
                Return ResourceManager.GetString("P3054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3055() As String
            Get
                Return ResourceManager.GetString("P3055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3056() As String
            Get
                Return ResourceManager.GetString("P3056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3057() As String
            Get
                Return ResourceManager.GetString("P3057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3058() As String
            Get
                Return ResourceManager.GetString("P3058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3059() As String
            Get
                Return ResourceManager.GetString("P3059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P306() As String
            Get
                Return ResourceManager.GetString("P306", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3060() As String
            Get
                Return ResourceManager.GetString("P3060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3061() As String
            Get
                Return ResourceManager.GetString("P3061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3062() As String
            Get
                Return ResourceManager.GetString("P3062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3063() As String
            Get
                Return ResourceManager.GetString("P3063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3064() As String
            Get
                Return ResourceManager.GetString("P3064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3065() As String
            Get
                Return ResourceManager.GetString("P3065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3066() As String
            Get
                Return ResourceManager.GetString("P3066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3067() As String
            Get
                Return ResourceManager.GetString("P3067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3068() As String
            Get
                Return ResourceManager.GetString("P3068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3069() As String
            Get
                Return ResourceManager.GetString("P3069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P307() As String
            Get
                Return ResourceManager.GetString("P307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3070() As String
            Get
                Return ResourceManager.GetString("P3070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3071() As String
            Get
                Return ResourceManager.GetString("P3071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3072() As String
            Get
                Return ResourceManager.GetString("P3072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3073() As String
            Get
                Return ResourceManager.GetString("P3073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3074() As String
            Get
                Return ResourceManager.GetString("P3074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3075() As String
            Get
                Return ResourceManager.GetString("P3075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3076() As String
            Get
                Return ResourceManager.GetString("P3076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3077() As String
            Get
                Return ResourceManager.GetString("P3077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3078() As String
            Get
                Return ResourceManager.GetString("P3078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3079() As String
            Get
                Return ResourceManager.GetString("P3079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P308() As String
            Get
                Return ResourceManager.GetString("P308", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3080() As String
            Get
                Return ResourceManager.GetString("P3080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3081() As String
            Get
                Return ResourceManager.GetString("P3081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3082() As String
            Get
                Return ResourceManager.GetString("P3082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3083() As String
            Get
                Return ResourceManager.GetString("P3083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3084() As String
            Get
                Return ResourceManager.GetString("P3084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3085() As String
            Get
                Return ResourceManager.GetString("P3085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3086() As String
            Get
                Return ResourceManager.GetString("P3086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3087() As String
            Get
                Return ResourceManager.GetString("P3087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3088() As String
            Get
                Return ResourceManager.GetString("P3088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3089() As String
            Get
                Return ResourceManager.GetString("P3089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P309() As String
            Get
                Return ResourceManager.GetString("P309", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3090() As String
            Get
                Return ResourceManager.GetString("P3090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3091() As String
            Get
                Return ResourceManager.GetString("P3091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3092() As String
            Get
                Return ResourceManager.GetString("P3092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3093() As String
            Get
                Return ResourceManager.GetString("P3093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3094() As String
            Get
                Return ResourceManager.GetString("P3094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3095() As String
            Get
                Return ResourceManager.GetString("P3095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3096() As String
            Get
                Return ResourceManager.GetString("P3096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3097() As String
            Get
                Return ResourceManager.GetString("P3097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3098() As String
            Get
                Return ResourceManager.GetString("P3098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3099() As String
            Get
                Return ResourceManager.GetString("P3099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P31() As String
            Get
                Return ResourceManager.GetString("P31", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P310() As String
            Get
                Return ResourceManager.GetString("P310", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3100() As String
            Get
                Return ResourceManager.GetString("P3100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3101() As String
            Get
                Return ResourceManager.GetString("P3101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3102() As String
            Get
                Return ResourceManager.GetString("P3102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3103() As String
            Get
                Return ResourceManager.GetString("P3103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3104() As String
            Get
                Return ResourceManager.GetString("P3104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3105() As String
            Get
                Return ResourceManager.GetString("P3105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3106() As String
            Get
                Return ResourceManager.GetString("P3106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3107() As String
            Get
                Return ResourceManager.GetString("P3107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3108() As String
            Get
                Return ResourceManager.GetString("P3108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3109() As String
            Get
                Return ResourceManager.GetString("P3109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P311() As String
            Get
                Return ResourceManager.GetString("P311", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3110() As String
            Get
                Return ResourceManager.GetString("P3110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3111() As String
            Get
                Return ResourceManager.GetString("P3111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3112() As String
            Get
                Return ResourceManager.GetString("P3112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3113() As String
            Get
                Return ResourceManager.GetString("P3113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3114() As String
            Get
                Return ResourceManager.GetString("P3114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3115() As String
            Get
                Return ResourceManager.GetString("P3115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3116() As String
            Get
                Return ResourceManager.GetString("P3116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3117() As String
            Get
                Return ResourceManager.GetString("P3117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3118() As String
            Get
                Return ResourceManager.GetString("P3118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3119() As String
            Get
                Return ResourceManager.GetString("P3119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P312() As String
            Get
                Return ResourceManager.GetString("P312", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3120() As String
            Get
                Return ResourceManager.GetString("P3120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3121() As String
            Get
                Return ResourceManager.GetString("P3121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3122() As String
            Get
                Return ResourceManager.GetString("P3122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3123() As String
            Get
                Return ResourceManager.GetString("P3123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3124() As String
            Get
                Return ResourceManager.GetString("P3124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3125() As String
            Get
                Return ResourceManager.GetString("P3125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3126() As String
            Get
                Return ResourceManager.GetString("P3126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3127() As String
            Get
                Return ResourceManager.GetString("P3127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3128() As String
            Get
                Return ResourceManager.GetString("P3128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3129() As String
            Get
                Return ResourceManager.GetString("P3129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P313() As String
            Get
                Return ResourceManager.GetString("P313", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3130() As String
            Get
                Return ResourceManager.GetString("P3130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3131() As String
            Get
                Return ResourceManager.GetString("P3131", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3132() As String
            Get
                Return ResourceManager.GetString("P3132", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3133() As String
            Get
                Return ResourceManager.GetString("P3133", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3134() As String
            Get
                Return ResourceManager.GetString("P3134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3135() As String
            Get
                Return ResourceManager.GetString("P3135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3136() As String
            Get
                Return ResourceManager.GetString("P3136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3137() As String
            Get
                Return ResourceManager.GetString("P3137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3138() As String
            Get
                Return ResourceManager.GetString("P3138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3139() As String
            Get
                Return ResourceManager.GetString("P3139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P314() As String
            Get
                Return ResourceManager.GetString("P314", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3140() As String
            Get
                Return ResourceManager.GetString("P3140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3141() As String
            Get
                Return ResourceManager.GetString("P3141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3142() As String
            Get
                Return ResourceManager.GetString("P3142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3143() As String
            Get
                Return ResourceManager.GetString("P3143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3144() As String
            Get
                Return ResourceManager.GetString("P3144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3145() As String
            Get
                Return ResourceManager.GetString("P3145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3146() As String
            Get
                Return ResourceManager.GetString("P3146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3147() As String
            Get
                Return ResourceManager.GetString("P3147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3148() As String
            Get
                Return ResourceManager.GetString("P3148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3149() As String
            Get
                Return ResourceManager.GetString("P3149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P315() As String
            Get
                Return ResourceManager.GetString("P315", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3150() As String
            Get
                Return ResourceManager.GetString("P3150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3151() As String
            Get
                Return ResourceManager.GetString("P3151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3152() As String
            Get
                Return ResourceManager.GetString("P3152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3153() As String
            Get
                Return ResourceManager.GetString("P3153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3154() As String
            Get
                Return ResourceManager.GetString("P3154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3155() As String
            Get
                Return ResourceManager.GetString("P3155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3156() As String
            Get
                Return ResourceManager.GetString("P3156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3157() As String
            Get
                Return ResourceManager.GetString("P3157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3158() As String
            Get
                Return ResourceManager.GetString("P3158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3159() As String
            Get
                Return ResourceManager.GetString("P3159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P316() As String
            Get
                Return ResourceManager.GetString("P316", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3160() As String
            Get
                Return ResourceManager.GetString("P3160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3161() As String
            Get
                Return ResourceManager.GetString("P3161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3162() As String
            Get
                Return ResourceManager.GetString("P3162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3163() As String
            Get
                Return ResourceManager.GetString("P3163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3164() As String
            Get
                Return ResourceManager.GetString("P3164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3165() As String
            Get
                Return ResourceManager.GetString("P3165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3166() As String
            Get
                Return ResourceManager.GetString("P3166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3167() As String
            Get
                Return ResourceManager.GetString("P3167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3168() As String
            Get
                Return ResourceManager.GetString("P3168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3169() As String
            Get
                Return ResourceManager.GetString("P3169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P317() As String
            Get
                Return ResourceManager.GetString("P317", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3170() As String
            Get
                Return ResourceManager.GetString("P3170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3171() As String
            Get
                Return ResourceManager.GetString("P3171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3172() As String
            Get
                Return ResourceManager.GetString("P3172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3173() As String
            Get
                Return ResourceManager.GetString("P3173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3174() As String
            Get
                Return ResourceManager.GetString("P3174", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3175() As String
            Get
                Return ResourceManager.GetString("P3175", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3176() As String
            Get
                Return ResourceManager.GetString("P3176", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3177() As String
            Get
                Return ResourceManager.GetString("P3177", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3178() As String
            Get
                Return ResourceManager.GetString("P3178", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3179() As String
            Get
                Return ResourceManager.GetString("P3179", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P318() As String
            Get
                Return ResourceManager.GetString("P318", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3180() As String
            Get
                Return ResourceManager.GetString("P3180", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3181() As String
            Get
                Return ResourceManager.GetString("P3181", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3182() As String
            Get
                Return ResourceManager.GetString("P3182", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3183() As String
            Get
                Return ResourceManager.GetString("P3183", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3184() As String
            Get
                Return ResourceManager.GetString("P3184", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3185() As String
            Get
                Return ResourceManager.GetString("P3185", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3186() As String
            Get
                Return ResourceManager.GetString("P3186", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3187() As String
            Get
                Return ResourceManager.GetString("P3187", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3188() As String
            Get
                Return ResourceManager.GetString("P3188", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3189() As String
            Get
                Return ResourceManager.GetString("P3189", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P319() As String
            Get
                Return ResourceManager.GetString("P319", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3190() As String
            Get
                Return ResourceManager.GetString("P3190", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3191() As String
            Get
                Return ResourceManager.GetString("P3191", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3192() As String
            Get
                Return ResourceManager.GetString("P3192", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3193() As String
            Get
                Return ResourceManager.GetString("P3193", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3194() As String
            Get
                Return ResourceManager.GetString("P3194", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3195() As String
            Get
                Return ResourceManager.GetString("P3195", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3196() As String
            Get
                Return ResourceManager.GetString("P3196", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3197() As String
            Get
                Return ResourceManager.GetString("P3197", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3198() As String
            Get
                Return ResourceManager.GetString("P3198", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3199() As String
            Get
                Return ResourceManager.GetString("P3199", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P32() As String
            Get
                Return ResourceManager.GetString("P32", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P320() As String
            Get
                Return ResourceManager.GetString("P320", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3200() As String
            Get
                Return ResourceManager.GetString("P3200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3201() As String
            Get
                Return ResourceManager.GetString("P3201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3202() As String
            Get
                Return ResourceManager.GetString("P3202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3203() As String
            Get
                Return ResourceManager.GetString("P3203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3204() As String
            Get
                Return ResourceManager.GetString("P3204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3205() As String
            Get
                Return ResourceManager.GetString("P3205", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3206() As String
            Get
                Return ResourceManager.GetString("P3206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3207() As String
            Get
                Return ResourceManager.GetString("P3207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3208() As String
            Get
                Return ResourceManager.GetString("P3208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3209() As String
            Get
                Return ResourceManager.GetString("P3209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P321() As String
            Get
                Return ResourceManager.GetString("P321", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3210() As String
            Get
                Return ResourceManager.GetString("P3210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3211() As String
            Get
                Return ResourceManager.GetString("P3211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3212() As String
            Get
                Return ResourceManager.GetString("P3212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3213() As String
            Get
                Return ResourceManager.GetString("P3213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3214() As String
            Get
                Return ResourceManager.GetString("P3214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3215() As String
            Get
                Return ResourceManager.GetString("P3215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3216() As String
            Get
                Return ResourceManager.GetString("P3216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3217() As String
            Get
                Return ResourceManager.GetString("P3217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3218() As String
            Get
                Return ResourceManager.GetString("P3218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3219() As String
            Get
                Return ResourceManager.GetString("P3219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P322() As String
            Get
                Return ResourceManager.GetString("P322", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3220() As String
            Get
                Return ResourceManager.GetString("P3220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3221() As String
            Get
                Return ResourceManager.GetString("P3221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3222() As String
            Get
                Return ResourceManager.GetString("P3222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3223() As String
            Get
                Return ResourceManager.GetString("P3223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3224() As String
            Get
                Return ResourceManager.GetString("P3224", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3225() As String
            Get
                Return ResourceManager.GetString("P3225", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3226() As String
            Get
                Return ResourceManager.GetString("P3226", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3227() As String
            Get
                Return ResourceManager.GetString("P3227", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3228() As String
            Get
                Return ResourceManager.GetString("P3228", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3229() As String
            Get
                Return ResourceManager.GetString("P3229", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P323() As String
            Get
                Return ResourceManager.GetString("P323", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3230() As String
            Get
                Return ResourceManager.GetString("P3230", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3231() As String
            Get
                Return ResourceManager.GetString("P3231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3232() As String
            Get
                Return ResourceManager.GetString("P3232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3233() As String
            Get
                Return ResourceManager.GetString("P3233", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3234() As String
            Get
                Return ResourceManager.GetString("P3234", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3235() As String
            Get
                Return ResourceManager.GetString("P3235", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3236() As String
            Get
                Return ResourceManager.GetString("P3236", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3237() As String
            Get
                Return ResourceManager.GetString("P3237", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3238() As String
            Get
                Return ResourceManager.GetString("P3238", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3239() As String
            Get
                Return ResourceManager.GetString("P3239", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P324() As String
            Get
                Return ResourceManager.GetString("P324", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3240() As String
            Get
                Return ResourceManager.GetString("P3240", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3241() As String
            Get
                Return ResourceManager.GetString("P3241", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3242() As String
            Get
                Return ResourceManager.GetString("P3242", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3243() As String
            Get
                Return ResourceManager.GetString("P3243", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3244() As String
            Get
                Return ResourceManager.GetString("P3244", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3245() As String
            Get
                Return ResourceManager.GetString("P3245", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3246() As String
            Get
                Return ResourceManager.GetString("P3246", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3247() As String
            Get
                Return ResourceManager.GetString("P3247", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3248() As String
            Get
                Return ResourceManager.GetString("P3248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3249() As String
            Get
                Return ResourceManager.GetString("P3249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P325() As String
            Get
                Return ResourceManager.GetString("P325", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3250() As String
            Get
                Return ResourceManager.GetString("P3250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3251() As String
            Get
                Return ResourceManager.GetString("P3251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3252() As String
            Get
                Return ResourceManager.GetString("P3252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3253() As String
            Get
                Return ResourceManager.GetString("P3253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3254() As String
            Get
                Return ResourceManager.GetString("P3254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3255() As String
            Get
                Return ResourceManager.GetString("P3255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3256() As String
            Get
                Return ResourceManager.GetString("P3256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3257() As String
            Get
                Return ResourceManager.GetString("P3257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3258() As String
            Get
                Return ResourceManager.GetString("P3258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3259() As String
            Get
                Return ResourceManager.GetString("P3259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P326() As String
            Get
                Return ResourceManager.GetString("P326", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3260() As String
            Get
                Return ResourceManager.GetString("P3260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3261() As String
            Get
                Return ResourceManager.GetString("P3261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3262() As String
            Get
                Return ResourceManager.GetString("P3262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3263() As String
            Get
                Return ResourceManager.GetString("P3263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3264() As String
            Get
                Return ResourceManager.GetString("P3264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3265() As String
            Get
                Return ResourceManager.GetString("P3265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3266() As String
            Get
                Return ResourceManager.GetString("P3266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3267() As String
            Get
                Return ResourceManager.GetString("P3267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3268() As String
            Get
                Return ResourceManager.GetString("P3268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3269() As String
            Get
                Return ResourceManager.GetString("P3269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P327() As String
            Get
                Return ResourceManager.GetString("P327", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3270() As String
            Get
                Return ResourceManager.GetString("P3270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3271() As String
            Get
                Return ResourceManager.GetString("P3271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3272() As String
            Get
                Return ResourceManager.GetString("P3272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3273() As String
            Get
                Return ResourceManager.GetString("P3273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3274() As String
            Get
                Return ResourceManager.GetString("P3274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3275() As String
            Get
                Return ResourceManager.GetString("P3275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3276() As String
            Get
                Return ResourceManager.GetString("P3276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3277() As String
            Get
                Return ResourceManager.GetString("P3277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3278() As String
            Get
                Return ResourceManager.GetString("P3278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3279() As String
            Get
                Return ResourceManager.GetString("P3279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P328() As String
            Get
                Return ResourceManager.GetString("P328", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3280() As String
            Get
                Return ResourceManager.GetString("P3280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3281() As String
            Get
                Return ResourceManager.GetString("P3281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3282() As String
            Get
                Return ResourceManager.GetString("P3282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3283() As String
            Get
                Return ResourceManager.GetString("P3283", resourceCulture)
            End Get
        End Property

    End Class
End Namespace
