Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P1476() As String
            Get
                Return ResourceManager.GetString("P1476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1477() As String
            Get
                Return ResourceManager.GetString("P1477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1478() As String
            Get
                Return ResourceManager.GetString("P1478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1479() As String
            Get
                Return ResourceManager.GetString("P1479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P148() As String
            Get
                Return ResourceManager.GetString("P148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1480() As String
            Get
                Return ResourceManager.GetString("P1480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1481() As String
            Get
                Return ResourceManager.GetString("P1481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1482() As String
            Get
                Return ResourceManager.GetString("P1482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1483() As String
            Get
                Return ResourceManager.GetString("P1483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1484() As String
            Get
                Return ResourceManager.GetString("P1484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1485() As String
            Get
                Return ResourceManager.GetString("P1485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1486() As String
            Get
                Return ResourceManager.GetString("P1486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1487() As String
            Get
                Return ResourceManager.GetString("P1487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1488() As String
            Get
                Return ResourceManager.GetString("P1488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1489() As String
            Get
                Return ResourceManager.GetString("P1489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P149() As String
            Get
                Return ResourceManager.GetString("P149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1490() As String
            Get
                Return ResourceManager.GetString("P1490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1491() As String
            Get
                Return ResourceManager.GetString("P1491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1492() As String
            Get
                Return ResourceManager.GetString("P1492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1493() As String
            Get
                Return ResourceManager.GetString("P1493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1494() As String
            Get
                Return ResourceManager.GetString("P1494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1495() As String
            Get
                Return ResourceManager.GetString("P1495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1496() As String
            Get
                Return ResourceManager.GetString("P1496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1497() As String
            Get
                Return ResourceManager.GetString("P1497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1498() As String
            Get
                Return ResourceManager.GetString("P1498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1499() As String
            Get
                Return ResourceManager.GetString("P1499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P15() As String
            Get
                Return ResourceManager.GetString("P15", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P150() As String
            Get
                Return ResourceManager.GetString("P150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1500() As String
            Get
                Return ResourceManager.GetString("P1500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1501() As String
            Get
                Return ResourceManager.GetString("P1501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1502() As String
            Get
                Return ResourceManager.GetString("P1502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1503() As String
            Get
                Return ResourceManager.GetString("P1503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1504() As String
            Get
                Return ResourceManager.GetString("P1504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1505() As String
            Get
                Return ResourceManager.GetString("P1505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1506() As String
            Get
                Return ResourceManager.GetString("P1506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1507() As String
            Get
                Return ResourceManager.GetString("P1507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1508() As String
            Get
                Return ResourceManager.GetString("P1508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1509() As String
            Get
                Return ResourceManager.GetString("P1509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P151() As String
            Get
                Return ResourceManager.GetString("P151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1510() As String
            Get
                Return ResourceManager.GetString("P1510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1511() As String
            Get
                Return ResourceManager.GetString("P1511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1512() As String
            Get
                Return ResourceManager.GetString("P1512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1513() As String
            Get
                Return ResourceManager.GetString("P1513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1514() As String
            Get
                Return ResourceManager.GetString("P1514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1515() As String
            Get
                Return ResourceManager.GetString("P1515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1516() As String
            Get
                Return ResourceManager.GetString("P1516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1517() As String
            Get
                Return ResourceManager.GetString("P1517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1518() As String
            Get
                Return ResourceManager.GetString("P1518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1519() As String
            Get
                Return ResourceManager.GetString("P1519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P152() As String
            Get
                Return ResourceManager.GetString("P152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1520() As String
            Get
                Return ResourceManager.GetString("P1520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1521() As String
            Get
                Return ResourceManager.GetString("P1521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1522() As String
            Get
                Return ResourceManager.GetString("P1522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1523() As String
            Get
                Return ResourceManager.GetString("P1523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1524() As String
            Get
                Return ResourceManager.GetString("P1524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1525() As String
            Get
                Return ResourceManager.GetString("P1525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1526() As String
            Get
                Return ResourceManager.GetString("P1526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1527() As String
            Get
                Return ResourceManager.GetString("P1527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1528() As String
            Get
                Return ResourceManager.GetString("P1528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1529() As String
            Get
                Return ResourceManager.GetString("P1529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P153() As String
            Get
                Return ResourceManager.GetString("P153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1530() As String
            Get
                Return ResourceManager.GetString("P1530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1531() As String
            Get
                Return ResourceManager.GetString("P1531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1532() As String
            Get
                Return ResourceManager.GetString("P1532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1533() As String
            Get
                Return ResourceManager.GetString("P1533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1534() As String
            Get
                Return ResourceManager.GetString("P1534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1535() As String
            Get
                Return ResourceManager.GetString("P1535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1536() As String
            Get
                Return ResourceManager.GetString("P1536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1537() As String
            Get
                Return ResourceManager.GetString("P1537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1538() As String
            Get
                Return ResourceManager.GetString("P1538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1539() As String
            Get
                Return ResourceManager.GetString("P1539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P154() As String
            Get
                Return ResourceManager.GetString("P154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1540() As String
            Get
                Return ResourceManager.GetString("P1540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1541() As String
            Get
                Return ResourceManager.GetString("P1541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1542() As String
            Get
                Return ResourceManager.GetString("P1542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1543() As String
            Get
                Return ResourceManager.GetString("P1543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1544() As String
            Get
                Return ResourceManager.GetString("P1544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1545() As String
            Get
                Return ResourceManager.GetString("P1545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1546() As String
            Get
                Return ResourceManager.GetString("P1546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1547() As String
            Get
                Return ResourceManager.GetString("P1547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1548() As String
            Get
                Return ResourceManager.GetString("P1548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1549() As String
            Get
                Return ResourceManager.GetString("P1549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P155() As String
            Get
                Return ResourceManager.GetString("P155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1550() As String
            Get
                Return ResourceManager.GetString("P1550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1551() As String
            Get
                Return ResourceManager.GetString("P1551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1552() As String
            Get
                Return ResourceManager.GetString("P1552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1553() As String
            Get
                Return ResourceManager.GetString("P1553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1554() As String
            Get
                Return ResourceManager.GetString("P1554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1555() As String
            Get
                Return ResourceManager.GetString("P1555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1556() As String
            Get
                Return ResourceManager.GetString("P1556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1557() As String
            Get
                Return ResourceManager.GetString("P1557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1558() As String
            Get
                Return ResourceManager.GetString("P1558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1559() As String
            Get
                Return ResourceManager.GetString("P1559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P156() As String
            Get
                Return ResourceManager.GetString("P156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1560() As String
            Get
                Return ResourceManager.GetString("P1560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1561() As String
            Get
                Return ResourceManager.GetString("P1561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1562() As String
            Get
                Return ResourceManager.GetString("P1562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1563() As String
            Get
                Return ResourceManager.GetString("P1563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1564() As String
            Get
                Return ResourceManager.GetString("P1564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1565() As String
            Get
                Return ResourceManager.GetString("P1565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1566() As String
            Get
                Return ResourceManager.GetString("P1566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1567() As String
            Get
                Return ResourceManager.GetString("P1567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1568() As String
            Get
                Return ResourceManager.GetString("P1568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1569() As String
            Get
                Return ResourceManager.GetString("P1569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P157() As String
            Get
                Return ResourceManager.GetString("P157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1570() As String
            Get
                Return ResourceManager.GetString("P1570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1571() As String
            Get
                Return ResourceManager.GetString("P1571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1572() As String
            Get
                Return ResourceManager.GetString("P1572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1573() As String
            Get
                Return ResourceManager.GetString("P1573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1574() As String
            Get
                Return ResourceManager.GetString("P1574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1575() As String
            Get
                Return ResourceManager.GetString("P1575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1576() As String
            Get
                Return ResourceManager.GetString("P1576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1577() As String
            Get
                Return ResourceManager.GetString("P1577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1578() As String
            Get
                Return ResourceManager.GetString("P1578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1579() As String
            Get
                Return ResourceManager.GetString("P1579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P158() As String
            Get
                Return ResourceManager.GetString("P158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1580() As String
            Get
                Return ResourceManager.GetString("P1580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1581() As String
            Get
                Return ResourceManager.GetString("P1581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1582() As String
            Get
                Return ResourceManager.GetString("P1582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1583() As String
            Get
                Return ResourceManager.GetString("P1583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1584() As String
            Get
                Return ResourceManager.GetString("P1584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1585() As String
            Get
                Return ResourceManager.GetString("P1585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1586() As String
            Get
                Return ResourceManager.GetString("P1586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1587() As String
            Get
                Return ResourceManager.GetString("P1587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1588() As String
            Get
                Return ResourceManager.GetString("P1588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1589() As String
            Get
                Return ResourceManager.GetString("P1589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P159() As String
            Get
                Return ResourceManager.GetString("P159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1590() As String
            Get
                Return ResourceManager.GetString("P1590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1591() As String
            Get
                Return ResourceManager.GetString("P1591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1592() As String
            Get
                Return ResourceManager.GetString("P1592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1593() As String
            Get
                Return ResourceManager.GetString("P1593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1594() As String
            Get
                Return ResourceManager.GetString("P1594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1595() As String
            Get
                Return ResourceManager.GetString("P1595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1596() As String
            Get
                Return ResourceManager.GetString("P1596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1597() As String
            Get
                Return ResourceManager.GetString("P1597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1598() As String
            Get
                Return ResourceManager.GetString("P1598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1599() As String
            Get
                Return ResourceManager.GetString("P1599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P16() As String
            Get
                Return ResourceManager.GetString("P16", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P160() As String
            Get
                Return ResourceManager.GetString("P160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1600() As String
            Get
                Return ResourceManager.GetString("P1600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1601() As String
            Get
                Return ResourceManager.GetString("P1601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1602() As String
            Get
                Return ResourceManager.GetString("P1602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1603() As String
            Get
                Return ResourceManager.GetString("P1603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1604() As String
            Get
                Return ResourceManager.GetString("P1604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1605() As String
            Get
                Return ResourceManager.GetString("P1605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1606() As String
            Get
                Return ResourceManager.GetString("P1606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1607() As String
            Get
                Return ResourceManager.GetString("P1607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1608() As String
            Get
                Return ResourceManager.GetString("P1608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1609() As String
            Get
                Return ResourceManager.GetString("P1609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P161() As String
            Get
                Return ResourceManager.GetString("P161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1610() As String
            Get
                Return ResourceManager.GetString("P1610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1611() As String
            Get
                Return ResourceManager.GetString("P1611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1612() As String
            Get
                Return ResourceManager.GetString("P1612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1613() As String
            Get
                Return ResourceManager.GetString("P1613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1614() As String
            Get
                Return ResourceManager.GetString("P1614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1615() As String
            Get
                Return ResourceManager.GetString("P1615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1616() As String
            Get
                Return ResourceManager.GetString("P1616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1617() As String
            Get
                Return ResourceManager.GetString("P1617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1618() As String
            Get
                Return ResourceManager.GetString("P1618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1619() As String
            Get
                Return ResourceManager.GetString("P1619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P162() As String
            Get
                Return ResourceManager.GetString("P162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1620() As String
            Get
                Return ResourceManager.GetString("P1620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1621() As String
            Get
                Return ResourceManager.GetString("P1621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1622() As String
            Get
                Return ResourceManager.GetString("P1622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1623() As String
            Get
                Return ResourceManager.GetString("P1623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1624() As String
            Get
                Return ResourceManager.GetString("P1624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1625() As String
            Get
                Return ResourceManager.GetString("P1625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1626() As String
            Get
                Return ResourceManager.GetString("P1626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1627() As String
            Get
                Return ResourceManager.GetString("P1627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1628() As String
            Get
                Return ResourceManager.GetString("P1628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1629() As String
            Get
                Return ResourceManager.GetString("P1629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P163() As String
            Get
                Return ResourceManager.GetString("P163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1630() As String
            Get
                Return ResourceManager.GetString("P1630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1631() As String
            Get
                Return ResourceManager.GetString("P1631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1632() As String
            Get
                Return ResourceManager.GetString("P1632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1633() As String
            Get
                Return ResourceManager.GetString("P1633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1634() As String
            Get
                Return ResourceManager.GetString("P1634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1635() As String
            Get
                Return ResourceManager.GetString("P1635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1636() As String
            Get
                Return ResourceManager.GetString("P1636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1637() As String
            Get
                Return ResourceManager.GetString("P1637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1638() As String
            Get
                Return ResourceManager.GetString("P1638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1639() As String
            Get
                Return ResourceManager.GetString("P1639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P164() As String
            Get
                Return ResourceManager.GetString("P164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1640() As String
            Get
                Return ResourceManager.GetString("P1640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1641() As String
            Get
                Return ResourceManager.GetString("P1641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1642() As String
            Get
                Return ResourceManager.GetString("P1642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1643() As String
            Get
                Return ResourceManager.GetString("P1643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1644() As String
            Get
                Return ResourceManager.GetString("P1644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1645() As String
            Get
                Return ResourceManager.GetString("P1645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1646() As String
            Get
                Return ResourceManager.GetString("P1646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1647() As String
            Get
                Return ResourceManager.GetString("P1647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1648() As String
            Get
                Return ResourceManager.GetString("P1648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1649() As String
            Get
                Return ResourceManager.GetString("P1649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P165() As String
            Get
                Return ResourceManager.GetString("P165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1650() As String
            Get
                Return ResourceManager.GetString("P1650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1651() As String
            Get
                Return ResourceManager.GetString("P1651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1652() As String
            Get
                Return ResourceManager.GetString("P1652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1653() As String
            Get
                Return ResourceManager.GetString("P1653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1654() As String
            Get
                Return ResourceManager.GetString("P1654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1655() As String
            Get
                Return ResourceManager.GetString("P1655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1656() As String
            Get
                Return ResourceManager.GetString("P1656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1657() As String
            Get
                Return ResourceManager.GetString("P1657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1658() As String
            Get
                Return ResourceManager.GetString("P1658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1659() As String
            Get
                Return ResourceManager.GetString("P1659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P166() As String
            Get
                Return ResourceManager.GetString("P166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1660() As String
            Get
                Return ResourceManager.GetString("P1660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1661() As String
            Get
                Return ResourceManager.GetString("P1661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1662() As String
            Get
                Return ResourceManager.GetString("P1662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1663() As String
            Get
                Return ResourceManager.GetString("P1663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1664() As String
            Get
                Return ResourceManager.GetString("P1664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1665() As String
            Get
                Return ResourceManager.GetString("P1665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1666() As String
            Get
                Return ResourceManager.GetString("P1666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1667() As String
            Get
                Return ResourceManager.GetString("P1667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1668() As String
            Get
                Return ResourceManager.GetString("P1668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1669() As String
            Get
                Return ResourceManager.GetString("P1669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P167() As String
            Get
                Return ResourceManager.GetString("P167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1670() As String
            Get
                Return ResourceManager.GetString("P1670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1671() As String
            Get
                Return ResourceManager.GetString("P1671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1672() As String
            Get
                Return ResourceManager.GetString("P1672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1673() As String
            Get
                Return ResourceManager.GetString("P1673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1674() As String
            Get
                Return ResourceManager.GetString("P1674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1675() As String
            Get
                Return ResourceManager.GetString("P1675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1676() As String
            Get
                Return ResourceManager.GetString("P1676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1677() As String
            Get
                Return ResourceManager.GetString("P1677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1678() As String
            Get
                Return ResourceManager.GetString("P1678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1679() As String
            Get
                Return ResourceManager.GetString("P1679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P168() As String
            Get
                Return ResourceManager.GetString("P168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1680() As String
            Get
                Return ResourceManager.GetString("P1680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1681() As String
            Get
                Return ResourceManager.GetString("P1681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1682() As String
            Get
                Return ResourceManager.GetString("P1682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1683() As String
            Get
                Return ResourceManager.GetString("P1683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1684() As String
            Get
                Return ResourceManager.GetString("P1684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1685() As String
            Get
                Return ResourceManager.GetString("P1685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1686() As String
            Get
                Return ResourceManager.GetString("P1686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1687() As String
            Get
                Return ResourceManager.GetString("P1687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1688() As String
            Get
                Return ResourceManager.GetString("P1688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1689() As String
            Get
                Return ResourceManager.GetString("P1689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P169() As String
            Get
                Return ResourceManager.GetString("P169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1690() As String
            Get
                Return ResourceManager.GetString("P1690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1691() As String
            Get
                Return ResourceManager.GetString("P1691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1692() As String
            Get
                Return ResourceManager.GetString("P1692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1693() As String
            Get
                Return ResourceManager.GetString("P1693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1694() As String
            Get
                Return ResourceManager.GetString("P1694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1695() As String
            Get
                Return ResourceManager.GetString("P1695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1696() As String
            Get
                Return ResourceManager.GetString("P1696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1697() As String
            Get
                Return ResourceManager.GetString("P1697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1698() As String
            Get
                Return ResourceManager.GetString("P1698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1699() As String
            Get
                Return ResourceManager.GetString("P1699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P17() As String
            Get
                Return ResourceManager.GetString("P17", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P170() As String
            Get
                Return ResourceManager.GetString("P170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1700() As String
            Get
                Return ResourceManager.GetString("P1700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1701() As String
            Get
                Return ResourceManager.GetString("P1701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1702() As String
            Get
                Return ResourceManager.GetString("P1702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1703() As String
            Get
                Return ResourceManager.GetString("P1703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1704() As String
            Get
                Return ResourceManager.GetString("P1704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1705() As String
            Get
                Return ResourceManager.GetString("P1705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1706() As String
            Get
                Return ResourceManager.GetString("P1706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1707() As String
            Get
                Return ResourceManager.GetString("P1707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1708() As String
            Get
                Return ResourceManager.GetString("P1708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1709() As String
            Get
                Return ResourceManager.GetString("P1709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P171() As String
            Get
                Return ResourceManager.GetString("P171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1710() As String
            Get
                Return ResourceManager.GetString("P1710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1711() As String
            Get
                Return ResourceManager.GetString("P1711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1712() As String
            Get
                Return ResourceManager.GetString("P1712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1713() As String
            Get
                Return ResourceManager.GetString("P1713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1714() As String
            Get
                Return ResourceManager.GetString("P1714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1715() As String
            Get
                Return ResourceManager.GetString("P1715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1716() As String
            Get
                Return ResourceManager.GetString("P1716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1717() As String
            Get
                Return ResourceManager.GetString("P1717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1718() As String
            Get
                Return ResourceManager.GetString("P1718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1719() As String
            Get
                Return ResourceManager.GetString("P1719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P172() As String
            Get
                Return ResourceManager.GetString("P172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1720() As String
            Get
                Return ResourceManager.GetString("P1720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1721() As String
            Get
                Return ResourceManager.GetString("P1721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1722() As String
            Get
                Return ResourceManager.GetString("P1722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1723() As String
            Get
                Return ResourceManager.GetString("P1723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1724() As String
            Get
                Return ResourceManager.GetString("P1724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1725() As String
            Get
                Return ResourceManager.GetString("P1725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1726() As String
            Get
                Return ResourceManager.GetString("P1726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1727() As String
            Get
                Return ResourceManager.GetString("P1727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1728() As String
            Get
                Return ResourceManager.GetString("P1728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1729() As String
            Get
                Return ResourceManager.GetString("P1729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P173() As String
            Get
                Return ResourceManager.GetString("P173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1730() As String
            Get
                Return ResourceManager.GetString("P1730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1731() As String
            Get
                Return ResourceManager.GetString("P1731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1732() As String
            Get
                Return ResourceManager.GetString("P1732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1733() As String
            Get
                Return ResourceManager.GetString("P1733", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
