Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P2571() As String
            Get
                Return ResourceManager.GetString("P2571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2572() As String
            Get
                Return ResourceManager.GetString("P2572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2573() As String
            Get
                Return ResourceManager.GetString("P2573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2574() As String
            Get
                Return ResourceManager.GetString("P2574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2575() As String
            Get
                Return ResourceManager.GetString("P2575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2576() As String
            Get
                Return ResourceManager.GetString("P2576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2577() As String
            Get
                Return ResourceManager.GetString("P2577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2578() As String
            Get
                Return ResourceManager.GetString("P2578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2579() As String
            Get
                Return ResourceManager.GetString("P2579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P258() As String
            Get
                Return ResourceManager.GetString("P258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2580() As String
            Get
                Return ResourceManager.GetString("P2580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2581() As String
            Get
                Return ResourceManager.GetString("P2581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2582() As String
            Get
                Return ResourceManager.GetString("P2582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2583() As String
            Get
                Return ResourceManager.GetString("P2583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2584() As String
            Get
                Return ResourceManager.GetString("P2584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2585() As String
            Get
                Return ResourceManager.GetString("P2585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2586() As String
            Get
                Return ResourceManager.GetString("P2586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2587() As String
            Get
                Return ResourceManager.GetString("P2587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2588() As String
            Get
                Return ResourceManager.GetString("P2588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2589() As String
            Get
                Return ResourceManager.GetString("P2589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P259() As String
            Get
                Return ResourceManager.GetString("P259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2590() As String
            Get
                Return ResourceManager.GetString("P2590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2591() As String
            Get
                Return ResourceManager.GetString("P2591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2592() As String
            Get
                Return ResourceManager.GetString("P2592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2593() As String
            Get
                Return ResourceManager.GetString("P2593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2594() As String
            Get
                Return ResourceManager.GetString("P2594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2595() As String
            Get
                Return ResourceManager.GetString("P2595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2596() As String
            Get
                Return ResourceManager.GetString("P2596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2597() As String
            Get
                Return ResourceManager.GetString("P2597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2598() As String
            Get
                Return ResourceManager.GetString("P2598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2599() As String
            Get
                Return ResourceManager.GetString("P2599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P26() As String
            Get
                Return ResourceManager.GetString("P26", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P260() As String
            Get
                Return ResourceManager.GetString("P260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2600() As String
            Get
                Return ResourceManager.GetString("P2600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2601() As String
            Get
                Return ResourceManager.GetString("P2601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2602() As String
            Get
                Return ResourceManager.GetString("P2602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2603() As String
            Get
                Return ResourceManager.GetString("P2603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2604() As String
            Get
                Return ResourceManager.GetString("P2604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2605() As String
            Get
                Return ResourceManager.GetString("P2605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2606() As String
            Get
                Return ResourceManager.GetString("P2606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2607() As String
            Get
                Return ResourceManager.GetString("P2607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2608() As String
            Get
                Return ResourceManager.GetString("P2608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2609() As String
            Get
                Return ResourceManager.GetString("P2609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P261() As String
            Get
                Return ResourceManager.GetString("P261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2610() As String
            Get
                Return ResourceManager.GetString("P2610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2611() As String
            Get
                Return ResourceManager.GetString("P2611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2612() As String
            Get
                Return ResourceManager.GetString("P2612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2613() As String
            Get
                Return ResourceManager.GetString("P2613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2614() As String
            Get
                Return ResourceManager.GetString("P2614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2615() As String
            Get
                Return ResourceManager.GetString("P2615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2616() As String
            Get
                Return ResourceManager.GetString("P2616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2617() As String
            Get
                Return ResourceManager.GetString("P2617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2618() As String
            Get
                Return ResourceManager.GetString("P2618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2619() As String
            Get
                Return ResourceManager.GetString("P2619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P262() As String
            Get
                Return ResourceManager.GetString("P262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2620() As String
            Get
                Return ResourceManager.GetString("P2620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2621() As String
            Get
                Return ResourceManager.GetString("P2621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2622() As String
            Get
                Return ResourceManager.GetString("P2622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2623() As String
            Get
                Return ResourceManager.GetString("P2623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2624() As String
            Get
                Return ResourceManager.GetString("P2624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2625() As String
            Get
                Return ResourceManager.GetString("P2625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2626() As String
            Get
                Return ResourceManager.GetString("P2626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2627() As String
            Get
                Return ResourceManager.GetString("P2627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2628() As String
            Get
                Return ResourceManager.GetString("P2628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2629() As String
            Get
                Return ResourceManager.GetString("P2629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P263() As String
            Get
                Return ResourceManager.GetString("P263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2630() As String
            Get
                Return ResourceManager.GetString("P2630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2631() As String
            Get
                Return ResourceManager.GetString("P2631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2632() As String
            Get
                Return ResourceManager.GetString("P2632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2633() As String
            Get
                Return ResourceManager.GetString("P2633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2634() As String
            Get
                Return ResourceManager.GetString("P2634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2635() As String
            Get
                Return ResourceManager.GetString("P2635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2636() As String
            Get
                Return ResourceManager.GetString("P2636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2637() As String
            Get
                Return ResourceManager.GetString("P2637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2638() As String
            Get
                Return ResourceManager.GetString("P2638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2639() As String
            Get
                Return ResourceManager.GetString("P2639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P264() As String
            Get
                Return ResourceManager.GetString("P264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2640() As String
            Get
                Return ResourceManager.GetString("P2640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2641() As String
            Get
                Return ResourceManager.GetString("P2641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2642() As String
            Get
                Return ResourceManager.GetString("P2642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2643() As String
            Get
                Return ResourceManager.GetString("P2643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2644() As String
            Get
                Return ResourceManager.GetString("P2644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2645() As String
            Get
                Return ResourceManager.GetString("P2645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2646() As String
            Get
                Return ResourceManager.GetString("P2646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2647() As String
            Get
                Return ResourceManager.GetString("P2647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2648() As String
            Get
                Return ResourceManager.GetString("P2648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2649() As String
            Get
                Return ResourceManager.GetString("P2649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P265() As String
            Get
                Return ResourceManager.GetString("P265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2650() As String
            Get
                Return ResourceManager.GetString("P2650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2651() As String
            Get
                Return ResourceManager.GetString("P2651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2652() As String
            Get
                Return ResourceManager.GetString("P2652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2653() As String
            Get
                Return ResourceManager.GetString("P2653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2654() As String
            Get
                Return ResourceManager.GetString("P2654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2655() As String
            Get
                Return ResourceManager.GetString("P2655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2656() As String
            Get
                Return ResourceManager.GetString("P2656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2657() As String
            Get
                Return ResourceManager.GetString("P2657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2658() As String
            Get
                Return ResourceManager.GetString("P2658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2659() As String
            Get
                Return ResourceManager.GetString("P2659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P266() As String
            Get
                Return ResourceManager.GetString("P266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2660() As String
            Get
                Return ResourceManager.GetString("P2660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2661() As String
            Get
                Return ResourceManager.GetString("P2661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2662() As String
            Get
                Return ResourceManager.GetString("P2662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2663() As String
            Get
                Return ResourceManager.GetString("P2663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2664() As String
            Get
                Return ResourceManager.GetString("P2664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2665() As String
            Get
                Return ResourceManager.GetString("P2665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2666() As String
            Get
                Return ResourceManager.GetString("P2666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2667() As String
            Get
                Return ResourceManager.GetString("P2667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2668() As String
            Get
                Return ResourceManager.GetString("P2668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2669() As String
            Get
                Return ResourceManager.GetString("P2669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P267() As String
            Get
                Return ResourceManager.GetString("P267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2670() As String
            Get
                Return ResourceManager.GetString("P2670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2671() As String
            Get
                Return ResourceManager.GetString("P2671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2672() As String
            Get
                Return ResourceManager.GetString("P2672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2673() As String
            Get
                Return ResourceManager.GetString("P2673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2674() As String
            Get
                Return ResourceManager.GetString("P2674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2675() As String
            Get
                Return ResourceManager.GetString("P2675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2676() As String
            Get
                Return ResourceManager.GetString("P2676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2677() As String
            Get
                Return ResourceManager.GetString("P2677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2678() As String
            Get
                Return ResourceManager.GetString("P2678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2679() As String
            Get
                Return ResourceManager.GetString("P2679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P268() As String
            Get
                Return ResourceManager.GetString("P268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2680() As String
            Get
                Return ResourceManager.GetString("P2680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2681() As String
            Get
                Return ResourceManager.GetString("P2681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2682() As String
            Get
                Return ResourceManager.GetString("P2682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2683() As String
            Get
                Return ResourceManager.GetString("P2683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2684() As String
            Get
                Return ResourceManager.GetString("P2684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2685() As String
            Get
                Return ResourceManager.GetString("P2685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2686() As String
            Get
                Return ResourceManager.GetString("P2686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2687() As String
            Get
                Return ResourceManager.GetString("P2687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2688() As String
            Get
                Return ResourceManager.GetString("P2688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2689() As String
            Get
                Return ResourceManager.GetString("P2689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P269() As String
            Get
                Return ResourceManager.GetString("P269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2690() As String
            Get
                Return ResourceManager.GetString("P2690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2691() As String
            Get
                Return ResourceManager.GetString("P2691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2692() As String
            Get
                Return ResourceManager.GetString("P2692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2693() As String
            Get
                Return ResourceManager.GetString("P2693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2694() As String
            Get
                Return ResourceManager.GetString("P2694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2695() As String
            Get
                Return ResourceManager.GetString("P2695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2696() As String
            Get
                Return ResourceManager.GetString("P2696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2697() As String
            Get
                Return ResourceManager.GetString("P2697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2698() As String
            Get
                Return ResourceManager.GetString("P2698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2699() As String
            Get
                Return ResourceManager.GetString("P2699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P27() As String
            Get
                Return ResourceManager.GetString("P27", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P270() As String
            Get
                Return ResourceManager.GetString("P270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2700() As String
            Get
                Return ResourceManager.GetString("P2700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2701() As String
            Get
                Return ResourceManager.GetString("P2701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2702() As String
            Get
                Return ResourceManager.GetString("P2702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2703() As String
            Get
                Return ResourceManager.GetString("P2703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2704() As String
            Get
                Return ResourceManager.GetString("P2704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2705() As String
            Get
                Return ResourceManager.GetString("P2705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2706() As String
            Get
                Return ResourceManager.GetString("P2706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2707() As String
            Get
                Return ResourceManager.GetString("P2707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2708() As String
            Get
                Return ResourceManager.GetString("P2708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2709() As String
            Get
                Return ResourceManager.GetString("P2709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P271() As String
            Get
                Return ResourceManager.GetString("P271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2710() As String
            Get
                Return ResourceManager.GetString("P2710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2711() As String
            Get
                Return ResourceManager.GetString("P2711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2712() As String
            Get
                Return ResourceManager.GetString("P2712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2713() As String
            Get
                Return ResourceManager.GetString("P2713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2714() As String
            Get
                Return ResourceManager.GetString("P2714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2715() As String
            Get
                Return ResourceManager.GetString("P2715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2716() As String
            Get
                Return ResourceManager.GetString("P2716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2717() As String
            Get
                Return ResourceManager.GetString("P2717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2718() As String
            Get
                Return ResourceManager.GetString("P2718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2719() As String
            Get
                Return ResourceManager.GetString("P2719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P272() As String
            Get
                Return ResourceManager.GetString("P272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2720() As String
            Get
                Return ResourceManager.GetString("P2720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2721() As String
            Get
                Return ResourceManager.GetString("P2721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2722() As String
            Get
                Return ResourceManager.GetString("P2722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2723() As String
            Get
                Return ResourceManager.GetString("P2723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2724() As String
            Get
                Return ResourceManager.GetString("P2724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2725() As String
            Get
                Return ResourceManager.GetString("P2725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2726() As String
            Get
                Return ResourceManager.GetString("P2726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2727() As String
            Get
                Return ResourceManager.GetString("P2727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2728() As String
            Get
                Return ResourceManager.GetString("P2728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2729() As String
            Get
                Return ResourceManager.GetString("P2729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P273() As String
            Get
                Return ResourceManager.GetString("P273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2730() As String
            Get
                Return ResourceManager.GetString("P2730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2731() As String
            Get
                Return ResourceManager.GetString("P2731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2732() As String
            Get
                Return ResourceManager.GetString("P2732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2733() As String
            Get
                Return ResourceManager.GetString("P2733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2734() As String
            Get
                Return ResourceManager.GetString("P2734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2735() As String
            Get
                Return ResourceManager.GetString("P2735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2736() As String
            Get
                Return ResourceManager.GetString("P2736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2737() As String
            Get
                Return ResourceManager.GetString("P2737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2738() As String
            Get
                Return ResourceManager.GetString("P2738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2739() As String
            Get
                Return ResourceManager.GetString("P2739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P274() As String
            Get
                Return ResourceManager.GetString("P274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2740() As String
            Get
                Return ResourceManager.GetString("P2740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2741() As String
            Get
                Return ResourceManager.GetString("P2741", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2742() As String
            Get
                Return ResourceManager.GetString("P2742", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2743() As String
            Get
                Return ResourceManager.GetString("P2743", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2744() As String
            Get
                Return ResourceManager.GetString("P2744", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2745() As String
            Get
                Return ResourceManager.GetString("P2745", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2746() As String
            Get
                Return ResourceManager.GetString("P2746", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2747() As String
            Get
                Return ResourceManager.GetString("P2747", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2748() As String
            Get
                Return ResourceManager.GetString("P2748", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2749() As String
            Get
                Return ResourceManager.GetString("P2749", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P275() As String
            Get
                Return ResourceManager.GetString("P275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2750() As String
            Get
                Return ResourceManager.GetString("P2750", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2751() As String
            Get
                Return ResourceManager.GetString("P2751", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2752() As String
            Get
                Return ResourceManager.GetString("P2752", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2753() As String
            Get
                Return ResourceManager.GetString("P2753", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2754() As String
            Get
                Return ResourceManager.GetString("P2754", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2755() As String
            Get
                Return ResourceManager.GetString("P2755", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2756() As String
            Get
                Return ResourceManager.GetString("P2756", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2757() As String
            Get
                Return ResourceManager.GetString("P2757", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2758() As String
            Get
                Return ResourceManager.GetString("P2758", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2759() As String
            Get
                Return ResourceManager.GetString("P2759", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P276() As String
            Get
                Return ResourceManager.GetString("P276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2760() As String
            Get
                Return ResourceManager.GetString("P2760", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2761() As String
            Get
                Return ResourceManager.GetString("P2761", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2762() As String
            Get
                Return ResourceManager.GetString("P2762", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2763() As String
            Get
                Return ResourceManager.GetString("P2763", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2764() As String
            Get
                Return ResourceManager.GetString("P2764", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2765() As String
            Get
                Return ResourceManager.GetString("P2765", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2766() As String
            Get
                Return ResourceManager.GetString("P2766", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2767() As String
            Get
                Return ResourceManager.GetString("P2767", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2768() As String
            Get
                Return ResourceManager.GetString("P2768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2769() As String
            Get
                Return ResourceManager.GetString("P2769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P277() As String
            Get
                Return ResourceManager.GetString("P277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2770() As String
            Get
                Return ResourceManager.GetString("P2770", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2771() As String
            Get
                Return ResourceManager.GetString("P2771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2772() As String
            Get
                Return ResourceManager.GetString("P2772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2773() As String
            Get
                Return ResourceManager.GetString("P2773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2774() As String
            Get
                Return ResourceManager.GetString("P2774", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2775() As String
            Get
                Return ResourceManager.GetString("P2775", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2776() As String
            Get
                Return ResourceManager.GetString("P2776", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2777() As String
            Get
                Return ResourceManager.GetString("P2777", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2778() As String
            Get
                Return ResourceManager.GetString("P2778", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2779() As String
            Get
                Return ResourceManager.GetString("P2779", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P278() As String
            Get
                Return ResourceManager.GetString("P278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2780() As String
            Get
                Return ResourceManager.GetString("P2780", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2781() As String
            Get
                Return ResourceManager.GetString("P2781", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2782() As String
            Get
                Return ResourceManager.GetString("P2782", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2783() As String
            Get
                Return ResourceManager.GetString("P2783", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2784() As String
            Get
                Return ResourceManager.GetString("P2784", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2785() As String
            Get
                Return ResourceManager.GetString("P2785", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2786() As String
            Get
                Return ResourceManager.GetString("P2786", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2787() As String
            Get
                Return ResourceManager.GetString("P2787", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2788() As String
            Get
                Return ResourceManager.GetString("P2788", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2789() As String
            Get
                Return ResourceManager.GetString("P2789", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P279() As String
            Get
                Return ResourceManager.GetString("P279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2790() As String
            Get
                Return ResourceManager.GetString("P2790", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2791() As String
            Get
                Return ResourceManager.GetString("P2791", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2792() As String
            Get
                Return ResourceManager.GetString("P2792", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2793() As String
            Get
                Return ResourceManager.GetString("P2793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2794() As String
            Get
                Return ResourceManager.GetString("P2794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2795() As String
            Get
                Return ResourceManager.GetString("P2795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2796() As String
            Get
                Return ResourceManager.GetString("P2796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2797() As String
            Get
                Return ResourceManager.GetString("P2797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2798() As String
            Get
                Return ResourceManager.GetString("P2798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2799() As String
            Get
                Return ResourceManager.GetString("P2799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P28() As String
            Get
                Return ResourceManager.GetString("P28", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P280() As String
            Get
                Return ResourceManager.GetString("P280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2800() As String
            Get
                Return ResourceManager.GetString("P2800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2801() As String
            Get
                Return ResourceManager.GetString("P2801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2802() As String
            Get
                Return ResourceManager.GetString("P2802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2803() As String
            Get
                Return ResourceManager.GetString("P2803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2804() As String
            Get
                Return ResourceManager.GetString("P2804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2805() As String
            Get
                Return ResourceManager.GetString("P2805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2806() As String
            Get
                Return ResourceManager.GetString("P2806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2807() As String
            Get
                Return ResourceManager.GetString("P2807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2808() As String
            Get
                Return ResourceManager.GetString("P2808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2809() As String
            Get
                Return ResourceManager.GetString("P2809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P281() As String
            Get
                Return ResourceManager.GetString("P281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2810() As String
            Get
                Return ResourceManager.GetString("P2810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2811() As String
            Get
                Return ResourceManager.GetString("P2811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2812() As String
            Get
                Return ResourceManager.GetString("P2812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2813() As String
            Get
                Return ResourceManager.GetString("P2813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2814() As String
            Get
                Return ResourceManager.GetString("P2814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2815() As String
            Get
                Return ResourceManager.GetString("P2815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2816() As String
            Get
                Return ResourceManager.GetString("P2816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2817() As String
            Get
                Return ResourceManager.GetString("P2817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2818() As String
            Get
                Return ResourceManager.GetString("P2818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2819() As String
            Get
                Return ResourceManager.GetString("P2819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P282() As String
            Get
                Return ResourceManager.GetString("P282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2820() As String
            Get
                Return ResourceManager.GetString("P2820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2821() As String
            Get
                Return ResourceManager.GetString("P2821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2822() As String
            Get
                Return ResourceManager.GetString("P2822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2823() As String
            Get
                Return ResourceManager.GetString("P2823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2824() As String
            Get
                Return ResourceManager.GetString("P2824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2825() As String
            Get
                Return ResourceManager.GetString("P2825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2826() As String
            Get
                Return ResourceManager.GetString("P2826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2827() As String
            Get
                Return ResourceManager.GetString("P2827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2828() As String
            Get
                Return ResourceManager.GetString("P2828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2829() As String
            Get
                Return ResourceManager.GetString("P2829", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
