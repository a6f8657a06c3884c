Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    Partial Friend Class ResourceEN
        
        Friend Shared ReadOnly Property P2312() As String
            Get
                Return ResourceManager.GetString("P2312", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2313() As String
            Get
                Return ResourceManager.GetString("P2313", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2314() As String
            Get
                Return ResourceManager.GetString("P2314", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2315() As String
            Get
                Return ResourceManager.GetString("P2315", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2316() As String
            Get
                Return ResourceManager.GetString("P2316", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2317() As String
            Get
                Return ResourceManager.GetString("P2317", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2318() As String
            Get
                Return ResourceManager.GetString("P2318", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2319() As String
            Get
                Return ResourceManager.GetString("P2319", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P232() As String
            Get
                Return ResourceManager.GetString("P232", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2320() As String
            Get
                Return ResourceManager.GetString("P2320", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2321() As String
            Get
                Return ResourceManager.GetString("P2321", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2322() As String
            Get
                Return ResourceManager.GetString("P2322", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2323() As String
            Get
                Return ResourceManager.GetString("P2323", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2324() As String
            Get
                Return ResourceManager.GetString("P2324", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2325() As String
            Get
                Return ResourceManager.GetString("P2325", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2326() As String
            Get
                Return ResourceManager.GetString("P2326", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2327() As String
            Get
                Return ResourceManager.GetString("P2327", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2328() As String
            Get
                Return ResourceManager.GetString("P2328", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2329() As String
            Get
                Return ResourceManager.GetString("P2329", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P233() As String
            Get
                Return ResourceManager.GetString("P233", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2330() As String
            Get
                Return ResourceManager.GetString("P2330", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2331() As String
            Get
                Return ResourceManager.GetString("P2331", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2332() As String
            Get
                Return ResourceManager.GetString("P2332", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2333() As String
            Get
                Return ResourceManager.GetString("P2333", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2334() As String
            Get
                Return ResourceManager.GetString("P2334", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2335() As String
            Get
                Return ResourceManager.GetString("P2335", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2336() As String
            Get
                Return ResourceManager.GetString("P2336", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2337() As String
            Get
                Return ResourceManager.GetString("P2337", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2338() As String
            Get
                Return ResourceManager.GetString("P2338", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2339() As String
            Get
                Return ResourceManager.GetString("P2339", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P234() As String
            Get
                Return ResourceManager.GetString("P234", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2340() As String
            Get
                Return ResourceManager.GetString("P2340", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2341() As String
            Get
                Return ResourceManager.GetString("P2341", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2342() As String
            Get
                Return ResourceManager.GetString("P2342", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2343() As String
            Get
                Return ResourceManager.GetString("P2343", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2344() As String
            Get
                Return ResourceManager.GetString("P2344", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2345() As String
            Get
                Return ResourceManager.GetString("P2345", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2346() As String
            Get
                Return ResourceManager.GetString("P2346", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2347() As String
            Get
                Return ResourceManager.GetString("P2347", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2348() As String
            Get
                Return ResourceManager.GetString("P2348", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2349() As String
            Get
                Return ResourceManager.GetString("P2349", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P235() As String
            Get
                Return ResourceManager.GetString("P235", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2350() As String
            Get
                Return ResourceManager.GetString("P2350", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2351() As String
            Get
                Return ResourceManager.GetString("P2351", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2352() As String
            Get
                Return ResourceManager.GetString("P2352", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2353() As String
            Get
                Return ResourceManager.GetString("P2353", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2354() As String
            Get
                Return ResourceManager.GetString("P2354", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2355() As String
            Get
                Return ResourceManager.GetString("P2355", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2356() As String
            Get
                Return ResourceManager.GetString("P2356", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2357() As String
            Get
                Return ResourceManager.GetString("P2357", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2358() As String
            Get
                Return ResourceManager.GetString("P2358", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2359() As String
            Get
                Return ResourceManager.GetString("P2359", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P236() As String
            Get
                Return ResourceManager.GetString("P236", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2360() As String
            Get
                Return ResourceManager.GetString("P2360", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2361() As String
            Get
                Return ResourceManager.GetString("P2361", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2362() As String
            Get
                Return ResourceManager.GetString("P2362", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2363() As String
            Get
                Return ResourceManager.GetString("P2363", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2364() As String
            Get
                Return ResourceManager.GetString("P2364", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2365() As String
            Get
                Return ResourceManager.GetString("P2365", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2366() As String
            Get
                Return ResourceManager.GetString("P2366", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2367() As String
            Get
                Return ResourceManager.GetString("P2367", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2368() As String
            Get
                Return ResourceManager.GetString("P2368", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2369() As String
            Get
                Return ResourceManager.GetString("P2369", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P237() As String
            Get
                Return ResourceManager.GetString("P237", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2370() As String
            Get
                Return ResourceManager.GetString("P2370", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2371() As String
            Get
                Return ResourceManager.GetString("P2371", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2372() As String
            Get
                Return ResourceManager.GetString("P2372", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2373() As String
            Get
                Return ResourceManager.GetString("P2373", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2374() As String
            Get
                Return ResourceManager.GetString("P2374", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2375() As String
            Get
                Return ResourceManager.GetString("P2375", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2376() As String
            Get
                Return ResourceManager.GetString("P2376", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2377() As String
            Get
                Return ResourceManager.GetString("P2377", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2378() As String
            Get
                Return ResourceManager.GetString("P2378", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2379() As String
            Get
                Return ResourceManager.GetString("P2379", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P238() As String
            Get
                Return ResourceManager.GetString("P238", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2380() As String
            Get
                Return ResourceManager.GetString("P2380", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2381() As String
            Get
                Return ResourceManager.GetString("P2381", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2382() As String
            Get
                Return ResourceManager.GetString("P2382", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2383() As String
            Get
                Return ResourceManager.GetString("P2383", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2384() As String
            Get
                Return ResourceManager.GetString("P2384", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2385() As String
            Get
                Return ResourceManager.GetString("P2385", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2386() As String
            Get
                Return ResourceManager.GetString("P2386", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2387() As String
            Get
                Return ResourceManager.GetString("P2387", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2388() As String
            Get
                Return ResourceManager.GetString("P2388", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2389() As String
            Get
                Return ResourceManager.GetString("P2389", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P239() As String
            Get
                Return ResourceManager.GetString("P239", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2390() As String
            Get
                Return ResourceManager.GetString("P2390", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2391() As String
            Get
                Return ResourceManager.GetString("P2391", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2392() As String
            Get
                Return ResourceManager.GetString("P2392", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2393() As String
            Get
                Return ResourceManager.GetString("P2393", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2394() As String
            Get
                Return ResourceManager.GetString("P2394", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2395() As String
            Get
                Return ResourceManager.GetString("P2395", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2396() As String
            Get
                Return ResourceManager.GetString("P2396", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2397() As String
            Get
                Return ResourceManager.GetString("P2397", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2398() As String
            Get
                Return ResourceManager.GetString("P2398", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2399() As String
            Get
                Return ResourceManager.GetString("P2399", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P24() As String
            Get
                Return ResourceManager.GetString("P24", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P240() As String
            Get
                Return ResourceManager.GetString("P240", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2400() As String
            Get
                Return ResourceManager.GetString("P2400", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2401() As String
            Get
                Return ResourceManager.GetString("P2401", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2402() As String
            Get
                Return ResourceManager.GetString("P2402", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2403() As String
            Get
                Return ResourceManager.GetString("P2403", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2404() As String
            Get
                Return ResourceManager.GetString("P2404", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2405() As String
            Get
                Return ResourceManager.GetString("P2405", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2406() As String
            Get
                Return ResourceManager.GetString("P2406", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2407() As String
            Get
                Return ResourceManager.GetString("P2407", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2408() As String
            Get
                Return ResourceManager.GetString("P2408", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2409() As String
            Get
                Return ResourceManager.GetString("P2409", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P241() As String
            Get
                Return ResourceManager.GetString("P241", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2410() As String
            Get
                Return ResourceManager.GetString("P2410", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2411() As String
            Get
                Return ResourceManager.GetString("P2411", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2412() As String
            Get
                Return ResourceManager.GetString("P2412", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2413() As String
            Get
                Return ResourceManager.GetString("P2413", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2414() As String
            Get
                Return ResourceManager.GetString("P2414", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2415() As String
            Get
                Return ResourceManager.GetString("P2415", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2416() As String
            Get
                Return ResourceManager.GetString("P2416", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2417() As String
            Get
                Return ResourceManager.GetString("P2417", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2418() As String
            Get
                Return ResourceManager.GetString("P2418", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2419() As String
            Get
                Return ResourceManager.GetString("P2419", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P242() As String
            Get
                Return ResourceManager.GetString("P242", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2420() As String
            Get
                Return ResourceManager.GetString("P2420", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2421() As String
            Get
                Return ResourceManager.GetString("P2421", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2422() As String
            Get
                Return ResourceManager.GetString("P2422", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2423() As String
            Get
                Return ResourceManager.GetString("P2423", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2424() As String
            Get
                Return ResourceManager.GetString("P2424", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2425() As String
            Get
                Return ResourceManager.GetString("P2425", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2426() As String
            Get
                Return ResourceManager.GetString("P2426", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2427() As String
            Get
                Return ResourceManager.GetString("P2427", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2428() As String
            Get
                Return ResourceManager.GetString("P2428", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2429() As String
            Get
                Return ResourceManager.GetString("P2429", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P243() As String
            Get
                Return ResourceManager.GetString("P243", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2430() As String
            Get
                Return ResourceManager.GetString("P2430", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2431() As String
            Get
                Return ResourceManager.GetString("P2431", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2432() As String
            Get
                Return ResourceManager.GetString("P2432", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2433() As String
            Get
                Return ResourceManager.GetString("P2433", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2434() As String
            Get
                Return ResourceManager.GetString("P2434", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2435() As String
            Get
                Return ResourceManager.GetString("P2435", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2436() As String
            Get
                Return ResourceManager.GetString("P2436", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2437() As String
            Get
                Return ResourceManager.GetString("P2437", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2438() As String
            Get
                Return ResourceManager.GetString("P2438", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2439() As String
            Get
                Return ResourceManager.GetString("P2439", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P244() As String
            Get
                Return ResourceManager.GetString("P244", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2440() As String
            Get
                Return ResourceManager.GetString("P2440", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2441() As String
            Get
                Return ResourceManager.GetString("P2441", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2442() As String
            Get
                Return ResourceManager.GetString("P2442", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2443() As String
            Get
                Return ResourceManager.GetString("P2443", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2444() As String
            Get
                Return ResourceManager.GetString("P2444", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2445() As String
            Get
                Return ResourceManager.GetString("P2445", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2446() As String
            Get
                Return ResourceManager.GetString("P2446", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2447() As String
            Get
                Return ResourceManager.GetString("P2447", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2448() As String
            Get
                Return ResourceManager.GetString("P2448", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2449() As String
            Get
                Return ResourceManager.GetString("P2449", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P245() As String
            Get
                Return ResourceManager.GetString("P245", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2450() As String
            Get
                Return ResourceManager.GetString("P2450", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2451() As String
            Get
                Return ResourceManager.GetString("P2451", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2452() As String
            Get
                Return ResourceManager.GetString("P2452", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2453() As String
            Get
                Return ResourceManager.GetString("P2453", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2454() As String
            Get
                Return ResourceManager.GetString("P2454", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2455() As String
            Get
                Return ResourceManager.GetString("P2455", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2456() As String
            Get
                Return ResourceManager.GetString("P2456", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2457() As String
            Get
                Return ResourceManager.GetString("P2457", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2458() As String
            Get
                Return ResourceManager.GetString("P2458", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2459() As String
            Get
                Return ResourceManager.GetString("P2459", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P246() As String
            Get
                Return ResourceManager.GetString("P246", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2460() As String
            Get
                Return ResourceManager.GetString("P2460", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2461() As String
            Get
                Return ResourceManager.GetString("P2461", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2462() As String
            Get
                Return ResourceManager.GetString("P2462", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2463() As String
            Get
                Return ResourceManager.GetString("P2463", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2464() As String
            Get
                Return ResourceManager.GetString("P2464", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2465() As String
            Get
                Return ResourceManager.GetString("P2465", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2466() As String
            Get
                Return ResourceManager.GetString("P2466", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2467() As String
            Get
                Return ResourceManager.GetString("P2467", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2468() As String
            Get
                Return ResourceManager.GetString("P2468", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2469() As String
            Get
                Return ResourceManager.GetString("P2469", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P247() As String
            Get
                Return ResourceManager.GetString("P247", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2470() As String
            Get
                Return ResourceManager.GetString("P2470", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2471() As String
            Get
                Return ResourceManager.GetString("P2471", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2472() As String
            Get
                Return ResourceManager.GetString("P2472", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2473() As String
            Get
                Return ResourceManager.GetString("P2473", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2474() As String
            Get
                Return ResourceManager.GetString("P2474", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2475() As String
            Get
                Return ResourceManager.GetString("P2475", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2476() As String
            Get
                Return ResourceManager.GetString("P2476", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2477() As String
            Get
                Return ResourceManager.GetString("P2477", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2478() As String
            Get
                Return ResourceManager.GetString("P2478", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2479() As String
            Get
                Return ResourceManager.GetString("P2479", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P248() As String
            Get
                Return ResourceManager.GetString("P248", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2480() As String
            Get
                Return ResourceManager.GetString("P2480", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2481() As String
            Get
                Return ResourceManager.GetString("P2481", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2482() As String
            Get
                Return ResourceManager.GetString("P2482", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2483() As String
            Get
                Return ResourceManager.GetString("P2483", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2484() As String
            Get
                Return ResourceManager.GetString("P2484", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2485() As String
            Get
                Return ResourceManager.GetString("P2485", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2486() As String
            Get
                Return ResourceManager.GetString("P2486", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2487() As String
            Get
                Return ResourceManager.GetString("P2487", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2488() As String
            Get
                Return ResourceManager.GetString("P2488", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2489() As String
            Get
                Return ResourceManager.GetString("P2489", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P249() As String
            Get
                Return ResourceManager.GetString("P249", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2490() As String
            Get
                Return ResourceManager.GetString("P2490", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2491() As String
            Get
                Return ResourceManager.GetString("P2491", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2492() As String
            Get
                Return ResourceManager.GetString("P2492", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2493() As String
            Get
                Return ResourceManager.GetString("P2493", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2494() As String
            Get
                Return ResourceManager.GetString("P2494", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2495() As String
            Get
                Return ResourceManager.GetString("P2495", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2496() As String
            Get
                Return ResourceManager.GetString("P2496", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2497() As String
            Get
                Return ResourceManager.GetString("P2497", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2498() As String
            Get
                Return ResourceManager.GetString("P2498", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2499() As String
            Get
                Return ResourceManager.GetString("P2499", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P25() As String
            Get
                Return ResourceManager.GetString("P25", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P250() As String
            Get
                Return ResourceManager.GetString("P250", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2500() As String
            Get
                Return ResourceManager.GetString("P2500", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2501() As String
            Get
                Return ResourceManager.GetString("P2501", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2502() As String
            Get
                Return ResourceManager.GetString("P2502", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2503() As String
            Get
                Return ResourceManager.GetString("P2503", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2504() As String
            Get
                Return ResourceManager.GetString("P2504", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2505() As String
            Get
                Return ResourceManager.GetString("P2505", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2506() As String
            Get
                Return ResourceManager.GetString("P2506", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2507() As String
            Get
                Return ResourceManager.GetString("P2507", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2508() As String
            Get
                Return ResourceManager.GetString("P2508", resourceCulture)
            End Get
        End Property
        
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
    End Class
End Namespace
