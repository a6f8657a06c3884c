Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P2509() As String
            Get
                Return ResourceManager.GetString("P2509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P251() As String
            Get
                Return ResourceManager.GetString("P251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2510() As String
            Get
                Return ResourceManager.GetString("P2510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2511() As String
            Get
                Return ResourceManager.GetString("P2511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2512() As String
            Get
                Return ResourceManager.GetString("P2512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2513() As String
            Get
                Return ResourceManager.GetString("P2513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2514() As String
            Get
                Return ResourceManager.GetString("P2514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2515() As String
            Get
                Return ResourceManager.GetString("P2515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2516() As String
            Get
                Return ResourceManager.GetString("P2516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2517() As String
            Get
                Return ResourceManager.GetString("P2517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2518() As String
            Get
                Return ResourceManager.GetString("P2518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2519() As String
            Get
                Return ResourceManager.GetString("P2519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P252() As String
            Get
                Return ResourceManager.GetString("P252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2520() As String
            Get
                Return ResourceManager.GetString("P2520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2521() As String
            Get
                Return ResourceManager.GetString("P2521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2522() As String
            Get
                Return ResourceManager.GetString("P2522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2523() As String
            Get
                Return ResourceManager.GetString("P2523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2524() As String
            Get
                Return ResourceManager.GetString("P2524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2525() As String
            Get
                Return ResourceManager.GetString("P2525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2526() As String
            Get
                Return ResourceManager.GetString("P2526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2527() As String
            Get
                Return ResourceManager.GetString("P2527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2528() As String
            Get
                Return ResourceManager.GetString("P2528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2529() As String
            Get
                Return ResourceManager.GetString("P2529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P253() As String
            Get
                Return ResourceManager.GetString("P253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2530() As String
            Get
                Return ResourceManager.GetString("P2530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2531() As String
            Get
                Return ResourceManager.GetString("P2531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2532() As String
            Get
                Return ResourceManager.GetString("P2532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2533() As String
            Get
                Return ResourceManager.GetString("P2533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2534() As String
            Get
                Return ResourceManager.GetString("P2534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2535() As String
            Get
                Return ResourceManager.GetString("P2535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2536() As String
            Get
                Return ResourceManager.GetString("P2536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2537() As String
            Get
                Return ResourceManager.GetString("P2537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2538() As String
            Get
                Return ResourceManager.GetString("P2538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2539() As String
            Get
                Return ResourceManager.GetString("P2539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P254() As String
            Get
                Return ResourceManager.GetString("P254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2540() As String
            Get
                Return ResourceManager.GetString("P2540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2541() As String
            Get
                Return ResourceManager.GetString("P2541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2542() As String
            Get
                Return ResourceManager.GetString("P2542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2543() As String
            Get
                Return ResourceManager.GetString("P2543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2544() As String
            Get
                Return ResourceManager.GetString("P2544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2545() As String
            Get
                Return ResourceManager.GetString("P2545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2546() As String
            Get
                Return ResourceManager.GetString("P2546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2547() As String
            Get
                Return ResourceManager.GetString("P2547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2548() As String
            Get
                Return ResourceManager.GetString("P2548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2549() As String
            Get
                Return ResourceManager.GetString("P2549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P255() As String
            Get
                Return ResourceManager.GetString("P255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2550() As String
            Get
                Return ResourceManager.GetString("P2550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2551() As String
            Get
                Return ResourceManager.GetString("P2551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2552() As String
            Get
                Return ResourceManager.GetString("P2552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2553() As String
            Get
                Return ResourceManager.GetString("P2553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2554() As String
            Get
                Return ResourceManager.GetString("P2554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2555() As String
            Get
                Return ResourceManager.GetString("P2555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2556() As String
            Get
                Return ResourceManager.GetString("P2556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2557() As String
            Get
                Return ResourceManager.GetString("P2557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2558() As String
            Get
                Return ResourceManager.GetString("P2558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2559() As String
            Get
                Return ResourceManager.GetString("P2559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P256() As String
            Get
                Return ResourceManager.GetString("P256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2560() As String
            Get
                Return ResourceManager.GetString("P2560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2561() As String
            Get
                Return ResourceManager.GetString("P2561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2562() As String
            Get
                Return ResourceManager.GetString("P2562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2563() As String
            Get
                Return ResourceManager.GetString("P2563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2564() As String
            Get
                Return ResourceManager.GetString("P2564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2565() As String
            Get
                Return ResourceManager.GetString("P2565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2566() As String
            Get
                Return ResourceManager.GetString("P2566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2567() As String
            Get
                Return ResourceManager.GetString("P2567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2568() As String
            Get
                Return ResourceManager.GetString("P2568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2569() As String
            Get
                Return ResourceManager.GetString("P2569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P257() As String
            Get
                Return ResourceManager.GetString("P257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2570() As String
            Get
                Return ResourceManager.GetString("P2570", resourceCulture)
            End Get
        End Property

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
    End Class
End Namespace
