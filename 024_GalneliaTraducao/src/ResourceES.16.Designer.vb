Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Friend Class ResourceES
        
        Friend Shared ReadOnly Property P1797() As String
            Get
                Return ResourceManager.GetString("P1797", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1798() As String
            Get
                Return ResourceManager.GetString("P1798", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1799() As String
            Get
                Return ResourceManager.GetString("P1799", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P18() As String
            Get
                Return ResourceManager.GetString("P18", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P180() As String
            Get
                Return ResourceManager.GetString("P180", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1800() As String
            Get
                Return ResourceManager.GetString("P1800", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1801() As String
            Get
                Return ResourceManager.GetString("P1801", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1802() As String
            Get
                Return ResourceManager.GetString("P1802", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1803() As String
            Get
                Return ResourceManager.GetString("P1803", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1804() As String
            Get
                Return ResourceManager.GetString("P1804", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1805() As String
            Get
                Return ResourceManager.GetString("P1805", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1806() As String
            Get
                Return ResourceManager.GetString("P1806", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1807() As String
            Get
                Return ResourceManager.GetString("P1807", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1808() As String
            Get
                Return ResourceManager.GetString("P1808", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1809() As String
            Get
                Return ResourceManager.GetString("P1809", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P181() As String
            Get
                Return ResourceManager.GetString("P181", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1810() As String
            Get
                Return ResourceManager.GetString("P1810", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1811() As String
            Get
                Return ResourceManager.GetString("P1811", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1812() As String
            Get
                Return ResourceManager.GetString("P1812", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1813() As String
            Get
                Return ResourceManager.GetString("P1813", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1814() As String
            Get
                Return ResourceManager.GetString("P1814", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1815() As String
            Get
                Return ResourceManager.GetString("P1815", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1816() As String
            Get
                Return ResourceManager.GetString("P1816", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1817() As String
            Get
                Return ResourceManager.GetString("P1817", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1818() As String
            Get
                Return ResourceManager.GetString("P1818", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1819() As String
            Get
                Return ResourceManager.GetString("P1819", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P182() As String
            Get
                Return ResourceManager.GetString("P182", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1820() As String
            Get
                Return ResourceManager.GetString("P1820", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1821() As String
            Get
                Return ResourceManager.GetString("P1821", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1822() As String
            Get
                Return ResourceManager.GetString("P1822", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1823() As String
            Get
                Return ResourceManager.GetString("P1823", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1824() As String
            Get
                Return ResourceManager.GetString("P1824", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1825() As String
            Get
                Return ResourceManager.GetString("P1825", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1826() As String
            Get
                Return ResourceManager.GetString("P1826", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1827() As String
            Get
                Return ResourceManager.GetString("P1827", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1828() As String
            Get
                Return ResourceManager.GetString("P1828", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1829() As String
            Get
                Return ResourceManager.GetString("P1829", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P183() As String
            Get
                Return ResourceManager.GetString("P183", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1830() As String
            Get
                Return ResourceManager.GetString("P1830", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1831() As String
            Get
                Return ResourceManager.GetString("P1831", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1832() As String
            Get
                Return ResourceManager.GetString("P1832", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1833() As String
            Get
                Return ResourceManager.GetString("P1833", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1834() As String
            Get
                Return ResourceManager.GetString("P1834", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1835() As String
            Get
                Return ResourceManager.GetString("P1835", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1836() As String
            Get
                Return ResourceManager.GetString("P1836", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1837() As String
            Get
                Return ResourceManager.GetString("P1837", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1838() As String
            Get
                Return ResourceManager.GetString("P1838", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1839() As String
            Get
                Return ResourceManager.GetString("P1839", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P184() As String
            Get
                Return ResourceManager.GetString("P184", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1840() As String
            Get
                Return ResourceManager.GetString("P1840", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1841() As String
            Get
                Return ResourceManager.GetString("P1841", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1842() As String
            Get
                Return ResourceManager.GetString("P1842", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1843() As String
            Get
                Return ResourceManager.GetString("P1843", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1844() As String
            Get
                Return ResourceManager.GetString("P1844", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1845() As String
            Get
                Return ResourceManager.GetString("P1845", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1846() As String
            Get
                Return ResourceManager.GetString("P1846", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1847() As String
            Get
                Return ResourceManager.GetString("P1847", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1848() As String
            Get
                Return ResourceManager.GetString("P1848", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1849() As String
            Get
                Return ResourceManager.GetString("P1849", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P185() As String
            Get
                Return ResourceManager.GetString("P185", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1850() As String
            Get
                Return ResourceManager.GetString("P1850", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1851() As String
            Get
                Return ResourceManager.GetString("P1851", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1852() As String
            Get
                Return ResourceManager.GetString("P1852", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1853() As String
            Get
                Return ResourceManager.GetString("P1853", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1854() As String
            Get
                Return ResourceManager.GetString("P1854", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1855() As String
            Get
                Return ResourceManager.GetString("P1855", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1856() As String
            Get
                Return ResourceManager.GetString("P1856", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1857() As String
            Get
                Return ResourceManager.GetString("P1857", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1858() As String
            Get
                Return ResourceManager.GetString("P1858", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1859() As String
            Get
                Return ResourceManager.GetString("P1859", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P186() As String
            Get
                Return ResourceManager.GetString("P186", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1860() As String
            Get
                Return ResourceManager.GetString("P1860", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1861() As String
            Get
                Return ResourceManager.GetString("P1861", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1862() As String
            Get
                Return ResourceManager.GetString("P1862", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1863() As String
            Get
                Return ResourceManager.GetString("P1863", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1864() As String
            Get
                Return ResourceManager.GetString("P1864", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1865() As String
            Get
                Return ResourceManager.GetString("P1865", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1866() As String
            Get
                Return ResourceManager.GetString("P1866", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1867() As String
            Get
                Return ResourceManager.GetString("P1867", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1868() As String
            Get
                Return ResourceManager.GetString("P1868", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1869() As String
            Get
                Return ResourceManager.GetString("P1869", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P187() As String
            Get
                Return ResourceManager.GetString("P187", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1870() As String
            Get
                Return ResourceManager.GetString("P1870", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1871() As String
            Get
                Return ResourceManager.GetString("P1871", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1872() As String
            Get
                Return ResourceManager.GetString("P1872", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1873() As String
            Get
                Return ResourceManager.GetString("P1873", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1874() As String
            Get
                Return ResourceManager.GetString("P1874", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1875() As String
            Get
                Return ResourceManager.GetString("P1875", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1876() As String
            Get
                Return ResourceManager.GetString("P1876", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1877() As String
            Get
                Return ResourceManager.GetString("P1877", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1878() As String
            Get
                Return ResourceManager.GetString("P1878", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1879() As String
            Get
                Return ResourceManager.GetString("P1879", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P188() As String
            Get
                Return ResourceManager.GetString("P188", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1880() As String
            Get
                Return ResourceManager.GetString("P1880", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1881() As String
            Get
                Return ResourceManager.GetString("P1881", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1882() As String
            Get
                Return ResourceManager.GetString("P1882", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1883() As String
            Get
                Return ResourceManager.GetString("P1883", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1884() As String
            Get
                Return ResourceManager.GetString("P1884", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1885() As String
            Get
                Return ResourceManager.GetString("P1885", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1886() As String
            Get
                Return ResourceManager.GetString("P1886", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1887() As String
            Get
                Return ResourceManager.GetString("P1887", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1888() As String
            Get
                Return ResourceManager.GetString("P1888", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1889() As String
            Get
                Return ResourceManager.GetString("P1889", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P189() As String
            Get
                Return ResourceManager.GetString("P189", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1890() As String
            Get
                Return ResourceManager.GetString("P1890", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1891() As String
            Get
                Return ResourceManager.GetString("P1891", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1892() As String
            Get
                Return ResourceManager.GetString("P1892", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1893() As String
            Get
                Return ResourceManager.GetString("P1893", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1894() As String
            Get
                Return ResourceManager.GetString("P1894", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1895() As String
            Get
                Return ResourceManager.GetString("P1895", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1896() As String
            Get
                Return ResourceManager.GetString("P1896", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1897() As String
            Get
                Return ResourceManager.GetString("P1897", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1898() As String
            Get
                Return ResourceManager.GetString("P1898", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1899() As String
            Get
                Return ResourceManager.GetString("P1899", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P19() As String
            Get
                Return ResourceManager.GetString("P19", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P190() As String
            Get
                Return ResourceManager.GetString("P190", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1900() As String
            Get
                Return ResourceManager.GetString("P1900", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1901() As String
            Get
                Return ResourceManager.GetString("P1901", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1902() As String
            Get
                Return ResourceManager.GetString("P1902", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1903() As String
            Get
                Return ResourceManager.GetString("P1903", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1904() As String
            Get
                Return ResourceManager.GetString("P1904", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1905() As String
            Get
                Return ResourceManager.GetString("P1905", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1906() As String
            Get
                Return ResourceManager.GetString("P1906", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1907() As String
            Get
                Return ResourceManager.GetString("P1907", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1908() As String
            Get
                Return ResourceManager.GetString("P1908", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1909() As String
            Get
                Return ResourceManager.GetString("P1909", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P191() As String
            Get
                Return ResourceManager.GetString("P191", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1910() As String
            Get
                Return ResourceManager.GetString("P1910", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1911() As String
            Get
                Return ResourceManager.GetString("P1911", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1912() As String
            Get
                Return ResourceManager.GetString("P1912", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1913() As String
            Get
                Return ResourceManager.GetString("P1913", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1914() As String
            Get
                Return ResourceManager.GetString("P1914", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1915() As String
            Get
                Return ResourceManager.GetString("P1915", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1916() As String
            Get
                Return ResourceManager.GetString("P1916", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1917() As String
            Get
                Return ResourceManager.GetString("P1917", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1918() As String
            Get
                Return ResourceManager.GetString("P1918", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1919() As String
            Get
                Return ResourceManager.GetString("P1919", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P192() As String
            Get
                Return ResourceManager.GetString("P192", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1920() As String
            Get
                Return ResourceManager.GetString("P1920", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1921() As String
            Get
                Return ResourceManager.GetString("P1921", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1922() As String
            Get
                Return ResourceManager.GetString("P1922", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1923() As String
            Get
                Return ResourceManager.GetString("P1923", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1924() As String
            Get
                Return ResourceManager.GetString("P1924", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1925() As String
            Get
                Return ResourceManager.GetString("P1925", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1926() As String
            Get
                Return ResourceManager.GetString("P1926", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1927() As String
            Get
                Return ResourceManager.GetString("P1927", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1928() As String
            Get
                Return ResourceManager.GetString("P1928", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1929() As String
            Get
                Return ResourceManager.GetString("P1929", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P193() As String
            Get
                Return ResourceManager.GetString("P193", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1930() As String
            Get
                Return ResourceManager.GetString("P1930", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1931() As String
            Get
                Return ResourceManager.GetString("P1931", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1932() As String
            Get
                Return ResourceManager.GetString("P1932", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1933() As String
            Get
                Return ResourceManager.GetString("P1933", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1934() As String
            Get
                Return ResourceManager.GetString("P1934", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1935() As String
            Get
                Return ResourceManager.GetString("P1935", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1936() As String
            Get
                Return ResourceManager.GetString("P1936", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1937() As String
            Get
                Return ResourceManager.GetString("P1937", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1938() As String
            Get
                Return ResourceManager.GetString("P1938", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1939() As String
            Get
                Return ResourceManager.GetString("P1939", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P194() As String
            Get
                Return ResourceManager.GetString("P194", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1940() As String
            Get
                Return ResourceManager.GetString("P1940", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1941() As String
            Get
                Return ResourceManager.GetString("P1941", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1942() As String
            Get
                Return ResourceManager.GetString("P1942", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1943() As String
            Get
                Return ResourceManager.GetString("P1943", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1944() As String
            Get
                Return ResourceManager.GetString("P1944", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1945() As String
            Get
                Return ResourceManager.GetString("P1945", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1946() As String
            Get
                Return ResourceManager.GetString("P1946", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1947() As String
            Get
                Return ResourceManager.GetString("P1947", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1948() As String
            Get
                Return ResourceManager.GetString("P1948", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1949() As String
            Get
                Return ResourceManager.GetString("P1949", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P195() As String
            Get
                Return ResourceManager.GetString("P195", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1950() As String
            Get
                Return ResourceManager.GetString("P1950", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1951() As String
            Get
                Return ResourceManager.GetString("P1951", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1952() As String
            Get
                Return ResourceManager.GetString("P1952", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1953() As String
            Get
                Return ResourceManager.GetString("P1953", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1954() As String
            Get
                Return ResourceManager.GetString("P1954", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1955() As String
            Get
                Return ResourceManager.GetString("P1955", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1956() As String
            Get
                Return ResourceManager.GetString("P1956", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1957() As String
            Get
                Return ResourceManager.GetString("P1957", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1958() As String
            Get
                Return ResourceManager.GetString("P1958", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1959() As String
            Get
                Return ResourceManager.GetString("P1959", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P196() As String
            Get
                Return ResourceManager.GetString("P196", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1960() As String
            Get
                Return ResourceManager.GetString("P1960", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1961() As String
            Get
                Return ResourceManager.GetString("P1961", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1962() As String
            Get
                Return ResourceManager.GetString("P1962", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1963() As String
            Get
                Return ResourceManager.GetString("P1963", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1964() As String
            Get
                Return ResourceManager.GetString("P1964", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1965() As String
            Get
                Return ResourceManager.GetString("P1965", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1966() As String
            Get
                Return ResourceManager.GetString("P1966", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1967() As String
            Get
                Return ResourceManager.GetString("P1967", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1968() As String
            Get
                Return ResourceManager.GetString("P1968", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1969() As String
            Get
                Return ResourceManager.GetString("P1969", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P197() As String
            Get
                Return ResourceManager.GetString("P197", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1970() As String
            Get
                Return ResourceManager.GetString("P1970", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1971() As String
            Get
                Return ResourceManager.GetString("P1971", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1972() As String
            Get
                Return ResourceManager.GetString("P1972", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1973() As String
            Get
                Return ResourceManager.GetString("P1973", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1974() As String
            Get
                Return ResourceManager.GetString("P1974", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1975() As String
            Get
                Return ResourceManager.GetString("P1975", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1976() As String
            Get
                Return ResourceManager.GetString("P1976", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1977() As String
            Get
                Return ResourceManager.GetString("P1977", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1978() As String
            Get
                Return ResourceManager.GetString("P1978", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1979() As String
            Get
                Return ResourceManager.GetString("P1979", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P198() As String
            Get
                Return ResourceManager.GetString("P198", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1980() As String
            Get
                Return ResourceManager.GetString("P1980", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1981() As String
            Get
                Return ResourceManager.GetString("P1981", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1982() As String
            Get
                Return ResourceManager.GetString("P1982", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1983() As String
            Get
                Return ResourceManager.GetString("P1983", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1984() As String
            Get
                Return ResourceManager.GetString("P1984", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1985() As String
            Get
                Return ResourceManager.GetString("P1985", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1986() As String
            Get
                Return ResourceManager.GetString("P1986", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1987() As String
            Get
                Return ResourceManager.GetString("P1987", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1988() As String
            Get
                Return ResourceManager.GetString("P1988", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1989() As String
            Get
                Return ResourceManager.GetString("P1989", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P199() As String
            Get
                Return ResourceManager.GetString("P199", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1990() As String
            Get
                Return ResourceManager.GetString("P1990", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1991() As String
            Get
                Return ResourceManager.GetString("P1991", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1992() As String
            Get
                Return ResourceManager.GetString("P1992", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1993() As String
            Get
                Return ResourceManager.GetString("P1993", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1994() As String
            Get
                Return ResourceManager.GetString("P1994", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1995() As String
            Get
                Return ResourceManager.GetString("P1995", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1996() As String
            Get
                Return ResourceManager.GetString("P1996", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1997() As String
            Get
                Return ResourceManager.GetString("P1997", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1998() As String
            Get
                Return ResourceManager.GetString("P1998", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1999() As String
            Get
                Return ResourceManager.GetString("P1999", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2() As String
            Get
                Return ResourceManager.GetString("P2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P20() As String
            Get
                Return ResourceManager.GetString("P20", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P200() As String
            Get
                Return ResourceManager.GetString("P200", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2000() As String
            Get
                Return ResourceManager.GetString("P2000", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2001() As String
            Get
                Return ResourceManager.GetString("P2001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2002() As String
            Get
                Return ResourceManager.GetString("P2002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2003() As String
            Get
                Return ResourceManager.GetString("P2003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2004() As String
            Get
                Return ResourceManager.GetString("P2004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2005() As String
            Get
                Return ResourceManager.GetString("P2005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2006() As String
            Get
                Return ResourceManager.GetString("P2006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2007() As String
            Get
                Return ResourceManager.GetString("P2007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2008() As String
            Get
                Return ResourceManager.GetString("P2008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2009() As String
            Get
                Return ResourceManager.GetString("P2009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P201() As String
            Get
                Return ResourceManager.GetString("P201", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2010() As String
            Get
                Return ResourceManager.GetString("P2010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2011() As String
            Get
                Return ResourceManager.GetString("P2011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2012() As String
            Get
                Return ResourceManager.GetString("P2012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2013() As String
            Get
                Return ResourceManager.GetString("P2013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2014() As String
            Get
                Return ResourceManager.GetString("P2014", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2015() As String
            Get
                Return ResourceManager.GetString("P2015", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2016() As String
            Get
                Return ResourceManager.GetString("P2016", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2017() As String
            Get
                Return ResourceManager.GetString("P2017", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2018() As String
            Get
                Return ResourceManager.GetString("P2018", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2019() As String
            Get
                Return ResourceManager.GetString("P2019", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P202() As String
            Get
                Return ResourceManager.GetString("P202", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2020() As String
            Get
                Return ResourceManager.GetString("P2020", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2021() As String
            Get
                Return ResourceManager.GetString("P2021", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2022() As String
            Get
                Return ResourceManager.GetString("P2022", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2023() As String
            Get
                Return ResourceManager.GetString("P2023", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2024() As String
            Get
                Return ResourceManager.GetString("P2024", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2025() As String
            Get
                Return ResourceManager.GetString("P2025", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2026() As String
            Get
                Return ResourceManager.GetString("P2026", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2027() As String
            Get
                Return ResourceManager.GetString("P2027", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2028() As String
            Get
                Return ResourceManager.GetString("P2028", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2029() As String
            Get
                Return ResourceManager.GetString("P2029", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P203() As String
            Get
                Return ResourceManager.GetString("P203", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2030() As String
            Get
                Return ResourceManager.GetString("P2030", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2031() As String
            Get
                Return ResourceManager.GetString("P2031", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2032() As String
            Get
                Return ResourceManager.GetString("P2032", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2033() As String
            Get
                Return ResourceManager.GetString("P2033", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2034() As String
            Get
                Return ResourceManager.GetString("P2034", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2035() As String
            Get
                Return ResourceManager.GetString("P2035", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2036() As String
            Get
                Return ResourceManager.GetString("P2036", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2037() As String
            Get
                Return ResourceManager.GetString("P2037", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2038() As String
            Get
                Return ResourceManager.GetString("P2038", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2039() As String
            Get
                Return ResourceManager.GetString("P2039", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P204() As String
            Get
                Return ResourceManager.GetString("P204", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2040() As String
            Get
                Return ResourceManager.GetString("P2040", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2041() As String
            Get
                Return ResourceManager.GetString("P2041", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2042() As String
            Get
                Return ResourceManager.GetString("P2042", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2043() As String
            Get
                Return ResourceManager.GetString("P2043", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2044() As String
            Get
                Return ResourceManager.GetString("P2044", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2045() As String
            Get
                Return ResourceManager.GetString("P2045", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2046() As String
            Get
                Return ResourceManager.GetString("P2046", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2047() As String
            Get
                Return ResourceManager.GetString("P2047", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2048() As String
            Get
                Return ResourceManager.GetString("P2048", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2049() As String
            Get
                Return ResourceManager.GetString("P2049", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P205() As String
            Get
                Return ResourceManager.GetString("P205", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2050() As String
            Get
                Return ResourceManager.GetString("P2050", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2051() As String
            Get
                Return ResourceManager.GetString("P2051", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2052() As String
            Get
                Return ResourceManager.GetString("P2052", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P2053() As String
            Get
                Return ResourceManager.GetString("P2053", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
