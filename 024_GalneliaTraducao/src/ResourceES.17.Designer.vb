Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P2054() As String
            Get
                Return ResourceManager.GetString("P2054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2055() As String
            Get
                Return ResourceManager.GetString("P2055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2056() As String
            Get
                Return ResourceManager.GetString("P2056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2057() As String
            Get
                Return ResourceManager.GetString("P2057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2058() As String
            Get
                Return ResourceManager.GetString("P2058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2059() As String
            Get
                Return ResourceManager.GetString("P2059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P206() As String
            Get
                Return ResourceManager.GetString("P206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2060() As String
            Get
                Return ResourceManager.GetString("P2060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2061() As String
            Get
                Return ResourceManager.GetString("P2061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2062() As String
            Get
                Return ResourceManager.GetString("P2062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2063() As String
            Get
                Return ResourceManager.GetString("P2063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2064() As String
            Get
                Return ResourceManager.GetString("P2064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2065() As String
            Get
                Return ResourceManager.GetString("P2065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2066() As String
            Get
                Return ResourceManager.GetString("P2066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2067() As String
            Get
                Return ResourceManager.GetString("P2067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2068() As String
            Get
                Return ResourceManager.GetString("P2068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2069() As String
            Get
                Return ResourceManager.GetString("P2069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P207() As String
            Get
                Return ResourceManager.GetString("P207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2070() As String
            Get
                Return ResourceManager.GetString("P2070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2071() As String
            Get
                Return ResourceManager.GetString("P2071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2072() As String
            Get
                Return ResourceManager.GetString("P2072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2073() As String
            Get
                Return ResourceManager.GetString("P2073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2074() As String
            Get
                Return ResourceManager.GetString("P2074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2075() As String
            Get
                Return ResourceManager.GetString("P2075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2076() As String
            Get
                Return ResourceManager.GetString("P2076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2077() As String
            Get
                Return ResourceManager.GetString("P2077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2078() As String
            Get
                Return ResourceManager.GetString("P2078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2079() As String
            Get
                Return ResourceManager.GetString("P2079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P208() As String
            Get
                Return ResourceManager.GetString("P208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2080() As String
            Get
                Return ResourceManager.GetString("P2080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2081() As String
            Get
                Return ResourceManager.GetString("P2081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2082() As String
            Get
                Return ResourceManager.GetString("P2082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2083() As String
            Get
                Return ResourceManager.GetString("P2083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2084() As String
            Get
                Return ResourceManager.GetString("P2084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2085() As String
            Get
                Return ResourceManager.GetString("P2085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2086() As String
            Get
                Return ResourceManager.GetString("P2086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2087() As String
            Get
                Return ResourceManager.GetString("P2087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2088() As String
            Get
                Return ResourceManager.GetString("P2088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2089() As String
            Get
                Return ResourceManager.GetString("P2089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P209() As String
            Get
                Return ResourceManager.GetString("P209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2090() As String
            Get
                Return ResourceManager.GetString("P2090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2091() As String
            Get
                Return ResourceManager.GetString("P2091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2092() As String
            Get
                Return ResourceManager.GetString("P2092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2093() As String
            Get
                Return ResourceManager.GetString("P2093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2094() As String
            Get
                Return ResourceManager.GetString("P2094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2095() As String
            Get
                Return ResourceManager.GetString("P2095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2096() As String
            Get
                Return ResourceManager.GetString("P2096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2097() As String
            Get
                Return ResourceManager.GetString("P2097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2098() As String
            Get
                Return ResourceManager.GetString("P2098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2099() As String
            Get
                Return ResourceManager.GetString("P2099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P21() As String
            Get
                Return ResourceManager.GetString("P21", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P210() As String
            Get
                Return ResourceManager.GetString("P210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2100() As String
            Get
                Return ResourceManager.GetString("P2100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2101() As String
            Get
                Return ResourceManager.GetString("P2101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2102() As String
            Get
                Return ResourceManager.GetString("P2102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2103() As String
            Get
                Return ResourceManager.GetString("P2103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2104() As String
            Get
                Return ResourceManager.GetString("P2104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2105() As String
            Get
                Return ResourceManager.GetString("P2105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2106() As String
            Get
                Return ResourceManager.GetString("P2106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2107() As String
            Get
                Return ResourceManager.GetString("P2107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2108() As String
            Get
                Return ResourceManager.GetString("P2108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2109() As String
            Get
                Return ResourceManager.GetString("P2109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P211() As String
            Get
                Return ResourceManager.GetString("P211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2110() As String
            Get
                Return ResourceManager.GetString("P2110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2111() As String
            Get
                Return ResourceManager.GetString("P2111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2112() As String
            Get
                Return ResourceManager.GetString("P2112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2113() As String
            Get
                Return ResourceManager.GetString("P2113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2114() As String
            Get
                Return ResourceManager.GetString("P2114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2115() As String
            Get
                Return ResourceManager.GetString("P2115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2116() As String
            Get
                Return ResourceManager.GetString("P2116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2117() As String
            Get
                Return ResourceManager.GetString("P2117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2118() As String
            Get
                Return ResourceManager.GetString("P2118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2119() As String
            Get
                Return ResourceManager.GetString("P2119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P212() As String
            Get
                Return ResourceManager.GetString("P212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2120() As String
            Get
                Return ResourceManager.GetString("P2120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2121() As String
            Get
                Return ResourceManager.GetString("P2121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2122() As String
            Get
                Return ResourceManager.GetString("P2122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2123() As String
            Get
                Return ResourceManager.GetString("P2123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2124() As String
            Get
                Return ResourceManager.GetString("P2124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2125() As String
            Get
                Return ResourceManager.GetString("P2125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2126() As String
            Get
                Return ResourceManager.GetString("P2126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2127() As String
            Get
                Return ResourceManager.GetString("P2127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2128() As String
            Get
                Return ResourceManager.GetString("P2128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2129() As String
            Get
                Return ResourceManager.GetString("P2129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P213() As String
            Get
                Return ResourceManager.GetString("P213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2130() As String
            Get
                Return ResourceManager.GetString("P2130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2131() As String
            Get
                Return ResourceManager.GetString("P2131", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2132() As String
            Get
                Return ResourceManager.GetString("P2132", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2133() As String
            Get
                Return ResourceManager.GetString("P2133", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2134() As String
            Get
                Return ResourceManager.GetString("P2134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2135() As String
            Get
                Return ResourceManager.GetString("P2135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2136() As String
            Get
                Return ResourceManager.GetString("P2136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2137() As String
            Get
                Return ResourceManager.GetString("P2137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2138() As String
            Get
                Return ResourceManager.GetString("P2138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2139() As String
            Get
                Return ResourceManager.GetString("P2139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P214() As String
            Get
                Return ResourceManager.GetString("P214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2140() As String
            Get
                Return ResourceManager.GetString("P2140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2141() As String
            Get
                Return ResourceManager.GetString("P2141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2142() As String
            Get
                Return ResourceManager.GetString("P2142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2143() As String
            Get
                Return ResourceManager.GetString("P2143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2144() As String
            Get
                Return ResourceManager.GetString("P2144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2145() As String
            Get
                Return ResourceManager.GetString("P2145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2146() As String
            Get
                Return ResourceManager.GetString("P2146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2147() As String
            Get
                Return ResourceManager.GetString("P2147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2148() As String
            Get
                Return ResourceManager.GetString("P2148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2149() As String
            Get
                Return ResourceManager.GetString("P2149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P215() As String
            Get
                Return ResourceManager.GetString("P215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2150() As String
            Get
                Return ResourceManager.GetString("P2150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2151() As String
            Get
                Return ResourceManager.GetString("P2151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2152() As String
            Get
                Return ResourceManager.GetString("P2152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2153() As String
            Get
                Return ResourceManager.GetString("P2153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2154() As String
            Get
                Return ResourceManager.GetString("P2154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2155() As String
            Get
                Return ResourceManager.GetString("P2155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2156() As String
            Get
                Return ResourceManager.GetString("P2156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2157() As String
            Get
                Return ResourceManager.GetString("P2157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2158() As String
            Get
                Return ResourceManager.GetString("P2158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2159() As String
            Get
                Return ResourceManager.GetString("P2159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P216() As String
            Get
                Return ResourceManager.GetString("P216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2160() As String
            Get
                Return ResourceManager.GetString("P2160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2161() As String
            Get
                Return ResourceManager.GetString("P2161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2162() As String
            Get
                Return ResourceManager.GetString("P2162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2163() As String
            Get
                Return ResourceManager.GetString("P2163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2164() As String
            Get
                Return ResourceManager.GetString("P2164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2165() As String
            Get
                Return ResourceManager.GetString("P2165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2166() As String
            Get
                Return ResourceManager.GetString("P2166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2167() As String
            Get
                Return ResourceManager.GetString("P2167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2168() As String
            Get
                Return ResourceManager.GetString("P2168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2169() As String
            Get
                Return ResourceManager.GetString("P2169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P217() As String
            Get
                Return ResourceManager.GetString("P217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2170() As String
            Get
                Return ResourceManager.GetString("P2170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2171() As String
            Get
                Return ResourceManager.GetString("P2171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2172() As String
            Get
                Return ResourceManager.GetString("P2172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2173() As String
            Get
                Return ResourceManager.GetString("P2173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2174() As String
            Get
                Return ResourceManager.GetString("P2174", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2175() As String
            Get
                Return ResourceManager.GetString("P2175", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2176() As String
            Get
                Return ResourceManager.GetString("P2176", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2177() As String
            Get
                Return ResourceManager.GetString("P2177", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2178() As String
            Get
                Return ResourceManager.GetString("P2178", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2179() As String
            Get
                Return ResourceManager.GetString("P2179", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P218() As String
            Get
                Return ResourceManager.GetString("P218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2180() As String
            Get
                Return ResourceManager.GetString("P2180", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2181() As String
            Get
                Return ResourceManager.GetString("P2181", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2182() As String
            Get
                Return ResourceManager.GetString("P2182", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2183() As String
            Get
                Return ResourceManager.GetString("P2183", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2184() As String
            Get
                Return ResourceManager.GetString("P2184", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2185() As String
            Get
                Return ResourceManager.GetString("P2185", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2186() As String
            Get
                Return ResourceManager.GetString("P2186", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2187() As String
            Get
                Return ResourceManager.GetString("P2187", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2188() As String
            Get
                Return ResourceManager.GetString("P2188", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2189() As String
            Get
                Return ResourceManager.GetString("P2189", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P219() As String
            Get
                Return ResourceManager.GetString("P219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2190() As String
            Get
                Return ResourceManager.GetString("P2190", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2191() As String
            Get
                Return ResourceManager.GetString("P2191", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2192() As String
            Get
                Return ResourceManager.GetString("P2192", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2193() As String
            Get
                Return ResourceManager.GetString("P2193", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2194() As String
            Get
                Return ResourceManager.GetString("P2194", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2195() As String
            Get
                Return ResourceManager.GetString("P2195", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2196() As String
            Get
                Return ResourceManager.GetString("P2196", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2197() As String
            Get
                Return ResourceManager.GetString("P2197", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2198() As String
            Get
                Return ResourceManager.GetString("P2198", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2199() As String
            Get
                Return ResourceManager.GetString("P2199", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P22() As String
            Get
                Return ResourceManager.GetString("P22", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P220() As String
            Get
                Return ResourceManager.GetString("P220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2200() As String
            Get
                Return ResourceManager.GetString("P2200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2201() As String
            Get
                Return ResourceManager.GetString("P2201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2202() As String
            Get
                Return ResourceManager.GetString("P2202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2203() As String
            Get
                Return ResourceManager.GetString("P2203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2204() As String
            Get
                Return ResourceManager.GetString("P2204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2205() As String
            Get
                Return ResourceManager.GetString("P2205", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2206() As String
            Get
                Return ResourceManager.GetString("P2206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2207() As String
            Get
                Return ResourceManager.GetString("P2207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2208() As String
            Get
                Return ResourceManager.GetString("P2208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2209() As String
            Get
                Return ResourceManager.GetString("P2209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P221() As String
            Get
                Return ResourceManager.GetString("P221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2210() As String
            Get
                Return ResourceManager.GetString("P2210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2211() As String
            Get
                Return ResourceManager.GetString("P2211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2212() As String
            Get
                Return ResourceManager.GetString("P2212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2213() As String
            Get
                Return ResourceManager.GetString("P2213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2214() As String
            Get
                Return ResourceManager.GetString("P2214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2215() As String
            Get
                Return ResourceManager.GetString("P2215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2216() As String
            Get
                Return ResourceManager.GetString("P2216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2217() As String
            Get
                Return ResourceManager.GetString("P2217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2218() As String
            Get
                Return ResourceManager.GetString("P2218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2219() As String
            Get
                Return ResourceManager.GetString("P2219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P222() As String
            Get
                Return ResourceManager.GetString("P222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2220() As String
            Get
                Return ResourceManager.GetString("P2220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2221() As String
            Get
                Return ResourceManager.GetString("P2221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2222() As String
            Get
                Return ResourceManager.GetString("P2222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2223() As String
            Get
                Return ResourceManager.GetString("P2223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2224() As String
            Get
                Return ResourceManager.GetString("P2224", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2225() As String
            Get
                Return ResourceManager.GetString("P2225", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2226() As String
            Get
                Return ResourceManager.GetString("P2226", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2227() As String
            Get
                Return ResourceManager.GetString("P2227", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2228() As String
            Get
                Return ResourceManager.GetString("P2228", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2229() As String
            Get
                Return ResourceManager.GetString("P2229", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P223() As String
            Get
                Return ResourceManager.GetString("P223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2230() As String
            Get
                Return ResourceManager.GetString("P2230", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2231() As String
            Get
                Return ResourceManager.GetString("P2231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2232() As String
            Get
                Return ResourceManager.GetString("P2232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2233() As String
            Get
                Return ResourceManager.GetString("P2233", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2234() As String
            Get
                Return ResourceManager.GetString("P2234", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2235() As String
            Get
                Return ResourceManager.GetString("P2235", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2236() As String
            Get
                Return ResourceManager.GetString("P2236", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2237() As String
            Get
                Return ResourceManager.GetString("P2237", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2238() As String
            Get
                Return ResourceManager.GetString("P2238", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2239() As String
            Get
                Return ResourceManager.GetString("P2239", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P224() As String
            Get
                Return ResourceManager.GetString("P224", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2240() As String
            Get
                Return ResourceManager.GetString("P2240", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2241() As String
            Get
                Return ResourceManager.GetString("P2241", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2242() As String
            Get
                Return ResourceManager.GetString("P2242", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2243() As String
            Get
                Return ResourceManager.GetString("P2243", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2244() As String
            Get
                Return ResourceManager.GetString("P2244", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2245() As String
            Get
                Return ResourceManager.GetString("P2245", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2246() As String
            Get
                Return ResourceManager.GetString("P2246", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2247() As String
            Get
                Return ResourceManager.GetString("P2247", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2248() As String
            Get
                Return ResourceManager.GetString("P2248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2249() As String
            Get
                Return ResourceManager.GetString("P2249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P225() As String
            Get
                Return ResourceManager.GetString("P225", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2250() As String
            Get
                Return ResourceManager.GetString("P2250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2251() As String
            Get
                Return ResourceManager.GetString("P2251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2252() As String
            Get
                Return ResourceManager.GetString("P2252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2253() As String
            Get
                Return ResourceManager.GetString("P2253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2254() As String
            Get
                Return ResourceManager.GetString("P2254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2255() As String
            Get
                Return ResourceManager.GetString("P2255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2256() As String
            Get
                Return ResourceManager.GetString("P2256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2257() As String
            Get
                Return ResourceManager.GetString("P2257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2258() As String
            Get
                Return ResourceManager.GetString("P2258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2259() As String
            Get
                Return ResourceManager.GetString("P2259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P226() As String
            Get
                Return ResourceManager.GetString("P226", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2260() As String
            Get
                Return ResourceManager.GetString("P2260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2261() As String
            Get
                Return ResourceManager.GetString("P2261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2262() As String
            Get
                Return ResourceManager.GetString("P2262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2263() As String
            Get
                Return ResourceManager.GetString("P2263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2264() As String
            Get
                Return ResourceManager.GetString("P2264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2265() As String
            Get
                Return ResourceManager.GetString("P2265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2266() As String
            Get
                Return ResourceManager.GetString("P2266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2267() As String
            Get
                Return ResourceManager.GetString("P2267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2268() As String
            Get
                Return ResourceManager.GetString("P2268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2269() As String
            Get
                Return ResourceManager.GetString("P2269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P227() As String
            Get
                Return ResourceManager.GetString("P227", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2270() As String
            Get
                Return ResourceManager.GetString("P2270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2271() As String
            Get
                Return ResourceManager.GetString("P2271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2272() As String
            Get
                Return ResourceManager.GetString("P2272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2273() As String
            Get
                Return ResourceManager.GetString("P2273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2274() As String
            Get
                Return ResourceManager.GetString("P2274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2275() As String
            Get
                Return ResourceManager.GetString("P2275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2276() As String
            Get
                Return ResourceManager.GetString("P2276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2277() As String
            Get
                Return ResourceManager.GetString("P2277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2278() As String
            Get
                Return ResourceManager.GetString("P2278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2279() As String
            Get
                Return ResourceManager.GetString("P2279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P228() As String
            Get
                Return ResourceManager.GetString("P228", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2280() As String
            Get
                Return ResourceManager.GetString("P2280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2281() As String
            Get
                Return ResourceManager.GetString("P2281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2282() As String
            Get
                Return ResourceManager.GetString("P2282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2283() As String
            Get
                Return ResourceManager.GetString("P2283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2284() As String
            Get
                Return ResourceManager.GetString("P2284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2285() As String
            Get
                Return ResourceManager.GetString("P2285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2286() As String
            Get
                Return ResourceManager.GetString("P2286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2287() As String
            Get
                Return ResourceManager.GetString("P2287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2288() As String
            Get
                Return ResourceManager.GetString("P2288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2289() As String
            Get
                Return ResourceManager.GetString("P2289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P229() As String
            Get
                Return ResourceManager.GetString("P229", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2290() As String
            Get
                Return ResourceManager.GetString("P2290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2291() As String
            Get
                Return ResourceManager.GetString("P2291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2292() As String
            Get
                Return ResourceManager.GetString("P2292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2293() As String
            Get
                Return ResourceManager.GetString("P2293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2294() As String
            Get
                Return ResourceManager.GetString("P2294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2295() As String
            Get
                Return ResourceManager.GetString("P2295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2296() As String
            Get
                Return ResourceManager.GetString("P2296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2297() As String
            Get
                Return ResourceManager.GetString("P2297", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2298() As String
            Get
                Return ResourceManager.GetString("P2298", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2299() As String
            Get
                Return ResourceManager.GetString("P2299", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P23() As String
            Get
                Return ResourceManager.GetString("P23", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P230() As String
            Get
                Return ResourceManager.GetString("P230", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2300() As String
            Get
                Return ResourceManager.GetString("P2300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2301() As String
            Get
                Return ResourceManager.GetString("P2301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2302() As String
            Get
                Return ResourceManager.GetString("P2302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2303() As String
            Get
                Return ResourceManager.GetString("P2303", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2304() As String
            Get
                Return ResourceManager.GetString("P2304", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2305() As String
            Get
                Return ResourceManager.GetString("P2305", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2306() As String
            Get
                Return ResourceManager.GetString("P2306", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2307() As String
            Get
                Return ResourceManager.GetString("P2307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2308() As String
            Get
                Return ResourceManager.GetString("P2308", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2309() As String
            Get
                Return ResourceManager.GetString("P2309", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P231() As String
            Get
                Return ResourceManager.GetString("P231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2310() As String
            Get
                Return ResourceManager.GetString("P2310", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P2311() As String
            Get
                Return ResourceManager.GetString("P2311", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
