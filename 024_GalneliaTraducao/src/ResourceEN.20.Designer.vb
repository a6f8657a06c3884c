Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P283() As String
            Get
                Return ResourceManager.GetString("P283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2830() As String
            Get
                Return ResourceManager.GetString("P2830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2831() As String
            Get
                Return ResourceManager.GetString("P2831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2832() As String
            Get
                Return ResourceManager.GetString("P2832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2833() As String
            Get
                Return ResourceManager.GetString("P2833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2834() As String
            Get
                Return ResourceManager.GetString("P2834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2835() As String
            Get
                Return ResourceManager.GetString("P2835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2836() As String
            Get
                Return ResourceManager.GetString("P2836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2837() As String
            Get
                Return ResourceManager.GetString("P2837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2838() As String
            Get
                Return ResourceManager.GetString("P2838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2839() As String
            Get
                Return ResourceManager.GetString("P2839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P284() As String
            Get
                Return ResourceManager.GetString("P284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2840() As String
            Get
                Return ResourceManager.GetString("P2840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2841() As String
            Get
                Return ResourceManager.GetString("P2841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2842() As String
            Get
                Return ResourceManager.GetString("P2842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2843() As String
            Get
                Return ResourceManager.GetString("P2843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2844() As String
            Get
                Return ResourceManager.GetString("P2844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2845() As String
            Get
                Return ResourceManager.GetString("P2845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2846() As String
            Get
                Return ResourceManager.GetString("P2846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2847() As String
            Get
                Return ResourceManager.GetString("P2847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2848() As String
            Get
                Return ResourceManager.GetString("P2848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2849() As String
            Get
                Return ResourceManager.GetString("P2849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P285() As String
            Get
                Return ResourceManager.GetString("P285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2850() As String
            Get
                Return ResourceManager.GetString("P2850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2851() As String
            Get
                Return ResourceManager.GetString("P2851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2852() As String
            Get
                Return ResourceManager.GetString("P2852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2853() As String
            Get
                Return ResourceManager.GetString("P2853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2854() As String
            Get
                Return ResourceManager.GetString("P2854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2855() As String
            Get
                Return ResourceManager.GetString("P2855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2856() As String
            Get
                Return ResourceManager.GetString("P2856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2857() As String
            Get
                Return ResourceManager.GetString("P2857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2858() As String
            Get
                Return ResourceManager.GetString("P2858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2859() As String
            Get
                Return ResourceManager.GetString("P2859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P286() As String
            Get
                Return ResourceManager.GetString("P286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2860() As String
            Get
                Return ResourceManager.GetString("P2860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2861() As String
            Get
                Return ResourceManager.GetString("P2861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2862() As String
            Get
                Return ResourceManager.GetString("P2862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2863() As String
            Get
                Return ResourceManager.GetString("P2863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2864() As String
            Get
                Return ResourceManager.GetString("P2864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2865() As String
            Get
                Return ResourceManager.GetString("P2865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2866() As String
            Get
                Return ResourceManager.GetString("P2866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2867() As String
            Get
                Return ResourceManager.GetString("P2867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2868() As String
            Get
                Return ResourceManager.GetString("P2868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2869() As String
            Get
                Return ResourceManager.GetString("P2869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P287() As String
            Get
                Return ResourceManager.GetString("P287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2870() As String
            Get
                Return ResourceManager.GetString("P2870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2871() As String
            Get
                Return ResourceManager.GetString("P2871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2872() As String
            Get
                Return ResourceManager.GetString("P2872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2873() As String
            Get
                Return ResourceManager.GetString("P2873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2874() As String
            Get
                Return ResourceManager.GetString("P2874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2875() As String
            Get
                Return ResourceManager.GetString("P2875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2876() As String
            Get
                Return ResourceManager.GetString("P2876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2877() As String
            Get
                Return ResourceManager.GetString("P2877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2878() As String
            Get
                Return ResourceManager.GetString("P2878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2879() As String
            Get
                Return ResourceManager.GetString("P2879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P288() As String
            Get
                Return ResourceManager.GetString("P288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2880() As String
            Get
                Return ResourceManager.GetString("P2880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2881() As String
            Get
                Return ResourceManager.GetString("P2881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2882() As String
            Get
                Return ResourceManager.GetString("P2882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2883() As String
            Get
                Return ResourceManager.GetString("P2883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2884() As String
            Get
                Return ResourceManager.GetString("P2884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2885() As String
            Get
                Return ResourceManager.GetString("P2885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2886() As String
            Get
                Return ResourceManager.GetString("P2886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2887() As String
            Get
                Return ResourceManager.GetString("P2887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2888() As String
            Get
                Return ResourceManager.GetString("P2888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2889() As String
            Get
                Return ResourceManager.GetString("P2889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P289() As String
            Get
                Return ResourceManager.GetString("P289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2890() As String
            Get
                Return ResourceManager.GetString("P2890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2891() As String
            Get
                Return ResourceManager.GetString("P2891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2892() As String
            Get
                Return ResourceManager.GetString("P2892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2893() As String
            Get
                Return ResourceManager.GetString("P2893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2894() As String
            Get
                Return ResourceManager.GetString("P2894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2895() As String
            Get
                Return ResourceManager.GetString("P2895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2896() As String
            Get
                Return ResourceManager.GetString("P2896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2897() As String
            Get
                Return ResourceManager.GetString("P2897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2898() As String
            Get
                Return ResourceManager.GetString("P2898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2899() As String
            Get
                Return ResourceManager.GetString("P2899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P29() As String
            Get
                Return ResourceManager.GetString("P29", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P290() As String
            Get
                Return ResourceManager.GetString("P290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2900() As String
            Get
                Return ResourceManager.GetString("P2900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2901() As String
            Get
                Return ResourceManager.GetString("P2901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2902() As String
            Get
                Return ResourceManager.GetString("P2902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2903() As String
            Get
                Return ResourceManager.GetString("P2903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2904() As String
            Get
                Return ResourceManager.GetString("P2904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2905() As String
            Get
                Return ResourceManager.GetString("P2905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2906() As String
            Get
                Return ResourceManager.GetString("P2906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2907() As String
            Get
                Return ResourceManager.GetString("P2907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2908() As String
            Get
                Return ResourceManager.GetString("P2908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2909() As String
            Get
                Return ResourceManager.GetString("P2909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P291() As String
            Get
                Return ResourceManager.GetString("P291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2910() As String
            Get
                Return ResourceManager.GetString("P2910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2911() As String
            Get
                Return ResourceManager.GetString("P2911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2912() As String
            Get
                Return ResourceManager.GetString("P2912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2913() As String
            Get
                Return ResourceManager.GetString("P2913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2914() As String
            Get
                Return ResourceManager.GetString("P2914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2915() As String
            Get
                Return ResourceManager.GetString("P2915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2916() As String
            Get
                Return ResourceManager.GetString("P2916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2917() As String
            Get
                Return ResourceManager.GetString("P2917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2918() As String
            Get
                Return ResourceManager.GetString("P2918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2919() As String
            Get
                Return ResourceManager.GetString("P2919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P292() As String
            Get
                Return ResourceManager.GetString("P292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2920() As String
            Get
                Return ResourceManager.GetString("P2920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2921() As String
            Get
                Return ResourceManager.GetString("P2921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2922() As String
            Get
                Return ResourceManager.GetString("P2922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2923() As String
            Get
                Return ResourceManager.GetString("P2923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2924() As String
            Get
                Return ResourceManager.GetString("P2924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2925() As String
            Get
                Return ResourceManager.GetString("P2925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2926() As String
            Get
                Return ResourceManager.GetString("P2926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2927() As String
            Get
                Return ResourceManager.GetString("P2927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2928() As String
            Get
                Return ResourceManager.GetString("P2928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2929() As String
            Get
                Return ResourceManager.GetString("P2929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P293() As String
            Get
                Return ResourceManager.GetString("P293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2930() As String
            Get
                Return ResourceManager.GetString("P2930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2931() As String
            Get
                Return ResourceManager.GetString("P2931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2932() As String
            Get
                Return ResourceManager.GetString("P2932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2933() As String
            Get
                Return ResourceManager.GetString("P2933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2934() As String
            Get
                Return ResourceManager.GetString("P2934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2935() As String
            Get
                Return ResourceManager.GetString("P2935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2936() As String
            Get
                Return ResourceManager.GetString("P2936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2937() As String
            Get
                Return ResourceManager.GetString("P2937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2938() As String
            Get
                Return ResourceManager.GetString("P2938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2939() As String
            Get
                Return ResourceManager.GetString("P2939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P294() As String
            Get
                Return ResourceManager.GetString("P294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2940() As String
            Get
                Return ResourceManager.GetString("P2940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2941() As String
            Get
                Return ResourceManager.GetString("P2941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2942() As String
            Get
                Return ResourceManager.GetString("P2942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2943() As String
            Get
                Return ResourceManager.GetString("P2943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2944() As String
            Get
                Return ResourceManager.GetString("P2944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2945() As String
            Get
                Return ResourceManager.GetString("P2945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2946() As String
            Get
                Return ResourceManager.GetString("P2946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2947() As String
            Get
                Return ResourceManager.GetString("P2947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2948() As String
            Get
                Return ResourceManager.GetString("P2948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2949() As String
            Get
                Return ResourceManager.GetString("P2949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P295() As String
            Get
                Return ResourceManager.GetString("P295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2950() As String
            Get
                Return ResourceManager.GetString("P2950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2951() As String
            Get
                Return ResourceManager.GetString("P2951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2952() As String
            Get
                Return ResourceManager.GetString("P2952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2953() As String
            Get
                Return ResourceManager.GetString("P2953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2954() As String
            Get
                Return ResourceManager.GetString("P2954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2955() As String
            Get
                Return ResourceManager.GetString("P2955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2956() As String
            Get
                Return ResourceManager.GetString("P2956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2957() As String
            Get
                Return ResourceManager.GetString("P2957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2958() As String
            Get
                Return ResourceManager.GetString("P2958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2959() As String
            Get
                Return ResourceManager.GetString("P2959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P296() As String
            Get
                Return ResourceManager.GetString("P296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2960() As String
            Get
                Return ResourceManager.GetString("P2960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2961() As String
            Get
                Return ResourceManager.GetString("P2961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2962() As String
            Get
                Return ResourceManager.GetString("P2962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2963() As String
            Get
                Return ResourceManager.GetString("P2963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2964() As String
            Get
                Return ResourceManager.GetString("P2964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2965() As String
            Get
                Return ResourceManager.GetString("P2965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2966() As String
            Get
                Return ResourceManager.GetString("P2966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2967() As String
            Get
                Return ResourceManager.GetString("P2967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2968() As String
            Get
                Return ResourceManager.GetString("P2968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2969() As String
            Get
                Return ResourceManager.GetString("P2969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P297() As String
            Get
                Return ResourceManager.GetString("P297", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2970() As String
            Get
                Return ResourceManager.GetString("P2970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2971() As String
            Get
                Return ResourceManager.GetString("P2971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2972() As String
            Get
                Return ResourceManager.GetString("P2972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2973() As String
            Get
                Return ResourceManager.GetString("P2973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2974() As String
            Get
                Return ResourceManager.GetString("P2974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2975() As String
            Get
                Return ResourceManager.GetString("P2975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2976() As String
            Get
                Return ResourceManager.GetString("P2976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2977() As String
            Get
                Return ResourceManager.GetString("P2977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2978() As String
            Get
                Return ResourceManager.GetString("P2978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2979() As String
            Get
                Return ResourceManager.GetString("P2979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P298() As String
            Get
                Return ResourceManager.GetString("P298", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2980() As String
            Get
                Return ResourceManager.GetString("P2980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2981() As String
            Get
                Return ResourceManager.GetString("P2981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2982() As String
            Get
                Return ResourceManager.GetString("P2982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2983() As String
            Get
                Return ResourceManager.GetString("P2983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2984() As String
            Get
                Return ResourceManager.GetString("P2984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2985() As String
            Get
                Return ResourceManager.GetString("P2985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2986() As String
            Get
                Return ResourceManager.GetString("P2986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2987() As String
            Get
                Return ResourceManager.GetString("P2987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2988() As String
            Get
                Return ResourceManager.GetString("P2988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2989() As String
            Get
                Return ResourceManager.GetString("P2989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P299() As String
            Get
                Return ResourceManager.GetString("P299", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2990() As String
            Get
                Return ResourceManager.GetString("P2990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2991() As String
            Get
                Return ResourceManager.GetString("P2991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2992() As String
            Get
                Return ResourceManager.GetString("P2992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2993() As String
            Get
                Return ResourceManager.GetString("P2993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2994() As String
            Get
                Return ResourceManager.GetString("P2994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2995() As String
            Get
                Return ResourceManager.GetString("P2995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2996() As String
            Get
                Return ResourceManager.GetString("P2996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2997() As String
            Get
                Return ResourceManager.GetString("P2997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2998() As String
            Get
                Return ResourceManager.GetString("P2998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2999() As String
            Get
                Return ResourceManager.GetString("P2999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3() As String
            Get
                Return ResourceManager.GetString("P3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P30() As String
            Get
                Return ResourceManager.GetString("P30", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P300() As String
            Get
                Return ResourceManager.GetString("P300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3000() As String
            Get
                Return ResourceManager.GetString("P3000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3001() As String
            Get
                Return ResourceManager.GetString("P3001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3002() As String
            Get
                Return ResourceManager.GetString("P3002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3003() As String
            Get
                Return ResourceManager.GetString("P3003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3004() As String
            Get
                Return ResourceManager.GetString("P3004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3005() As String
            Get
                Return ResourceManager.GetString("P3005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3006() As String
            Get
                Return ResourceManager.GetString("P3006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3007() As String
            Get
                Return ResourceManager.GetString("P3007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3008() As String
            Get
                Return ResourceManager.GetString("P3008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3009() As String
            Get
                Return ResourceManager.GetString("P3009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P301() As String
            Get
                Return ResourceManager.GetString("P301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3010() As String
            Get
                Return ResourceManager.GetString("P3010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3011() As String
            Get
                Return ResourceManager.GetString("P3011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3012() As String
            Get
                Return ResourceManager.GetString("P3012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3013() As String
            Get
                Return ResourceManager.GetString("P3013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3014() As String
            Get
                Return ResourceManager.GetString("P3014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3015() As String
            Get
                Return ResourceManager.GetString("P3015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3016() As String
            Get
                Return ResourceManager.GetString("P3016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3017() As String
            Get
                Return ResourceManager.GetString("P3017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3018() As String
            Get
                Return ResourceManager.GetString("P3018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3019() As String
            Get
                Return ResourceManager.GetString("P3019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P302() As String
            Get
                Return ResourceManager.GetString("P302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3020() As String
            Get
                Return ResourceManager.GetString("P3020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3021() As String
            Get
                Return ResourceManager.GetString("P3021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3022() As String
            Get
                Return ResourceManager.GetString("P3022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3023() As String
            Get
                Return ResourceManager.GetString("P3023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P3024() As String
            Get
                Return ResourceManager.GetString("P3024", resourceCulture)
            End Get
        End Property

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
    End Class
End Namespace
