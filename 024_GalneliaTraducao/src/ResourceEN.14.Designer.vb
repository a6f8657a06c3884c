Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P13337() As String
            Get
                Return ResourceManager.GetString("P13337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13338() As String
            Get
                Return ResourceManager.GetString("P13338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13339() As String
            Get
                Return ResourceManager.GetString("P13339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1334() As String
            Get
                Return ResourceManager.GetString("P1334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13340() As String
            Get
                Return ResourceManager.GetString("P13340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13341() As String
            Get
                Return ResourceManager.GetString("P13341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13342() As String
            Get
                Return ResourceManager.GetString("P13342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13343() As String
            Get
                Return ResourceManager.GetString("P13343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13344() As String
            Get
                Return ResourceManager.GetString("P13344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13345() As String
            Get
                Return ResourceManager.GetString("P13345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13346() As String
            Get
                Return ResourceManager.GetString("P13346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13347() As String
            Get
                Return ResourceManager.GetString("P13347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13348() As String
            Get
                Return ResourceManager.GetString("P13348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13349() As String
            Get
                Return ResourceManager.GetString("P13349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1335() As String
            Get
                Return ResourceManager.GetString("P1335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13350() As String
            Get
                Return ResourceManager.GetString("P13350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13351() As String
            Get
                Return ResourceManager.GetString("P13351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13352() As String
            Get
                Return ResourceManager.GetString("P13352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13353() As String
            Get
                Return ResourceManager.GetString("P13353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13354() As String
            Get
                Return ResourceManager.GetString("P13354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13355() As String
            Get
                Return ResourceManager.GetString("P13355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13356() As String
            Get
                Return ResourceManager.GetString("P13356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13357() As String
            Get
                Return ResourceManager.GetString("P13357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13358() As String
            Get
                Return ResourceManager.GetString("P13358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13359() As String
            Get
                Return ResourceManager.GetString("P13359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1336() As String
            Get
                Return ResourceManager.GetString("P1336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13360() As String
            Get
                Return ResourceManager.GetString("P13360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13361() As String
            Get
                Return ResourceManager.GetString("P13361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13362() As String
            Get
                Return ResourceManager.GetString("P13362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13363() As String
            Get
                Return ResourceManager.GetString("P13363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13364() As String
            Get
                Return ResourceManager.GetString("P13364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13365() As String
            Get
                Return ResourceManager.GetString("P13365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13366() As String
            Get
                Return ResourceManager.GetString("P13366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13367() As String
            Get
                Return ResourceManager.GetString("P13367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13368() As String
            Get
                Return ResourceManager.GetString("P13368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13369() As String
            Get
                Return ResourceManager.GetString("P13369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1337() As String
            Get
                Return ResourceManager.GetString("P1337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13370() As String
            Get
                Return ResourceManager.GetString("P13370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13371() As String
            Get
                Return ResourceManager.GetString("P13371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13372() As String
            Get
                Return ResourceManager.GetString("P13372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13373() As String
            Get
                Return ResourceManager.GetString("P13373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13374() As String
            Get
                Return ResourceManager.GetString("P13374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13375() As String
            Get
                Return ResourceManager.GetString("P13375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13376() As String
            Get
                Return ResourceManager.GetString("P13376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13377() As String
            Get
                Return ResourceManager.GetString("P13377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13378() As String
            Get
                Return ResourceManager.GetString("P13378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13379() As String
            Get
                Return ResourceManager.GetString("P13379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1338() As String
            Get
                Return ResourceManager.GetString("P1338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13380() As String
            Get
                Return ResourceManager.GetString("P13380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13381() As String
            Get
                Return ResourceManager.GetString("P13381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13382() As String
            Get
                Return ResourceManager.GetString("P13382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13383() As String
            Get
                Return ResourceManager.GetString("P13383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13384() As String
            Get
                Return ResourceManager.GetString("P13384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13385() As String
            Get
                Return ResourceManager.GetString("P13385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13386() As String
            Get
                Return ResourceManager.GetString("P13386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13387() As String
            Get
                Return ResourceManager.GetString("P13387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13388() As String
            Get
                Return ResourceManager.GetString("P13388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13389() As String
            Get
                Return ResourceManager.GetString("P13389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1339() As String
            Get
                Return ResourceManager.GetString("P1339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13390() As String
            Get
                Return ResourceManager.GetString("P13390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13391() As String
            Get
                Return ResourceManager.GetString("P13391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13392() As String
            Get
                Return ResourceManager.GetString("P13392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13393() As String
            Get
                Return ResourceManager.GetString("P13393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13394() As String
            Get
                Return ResourceManager.GetString("P13394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13395() As String
            Get
                Return ResourceManager.GetString("P13395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13396() As String
            Get
                Return ResourceManager.GetString("P13396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P134() As String
            Get
                Return ResourceManager.GetString("P134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1340() As String
            Get
                Return ResourceManager.GetString("P1340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1341() As String
            Get
                Return ResourceManager.GetString("P1341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1342() As String
            Get
                Return ResourceManager.GetString("P1342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1343() As String
            Get
                Return ResourceManager.GetString("P1343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1344() As String
            Get
                Return ResourceManager.GetString("P1344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1345() As String
            Get
                Return ResourceManager.GetString("P1345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1346() As String
            Get
                Return ResourceManager.GetString("P1346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1347() As String
            Get
                Return ResourceManager.GetString("P1347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1348() As String
            Get
                Return ResourceManager.GetString("P1348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1349() As String
            Get
                Return ResourceManager.GetString("P1349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P135() As String
            Get
                Return ResourceManager.GetString("P135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1350() As String
            Get
                Return ResourceManager.GetString("P1350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1351() As String
            Get
                Return ResourceManager.GetString("P1351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1352() As String
            Get
                Return ResourceManager.GetString("P1352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1353() As String
            Get
                Return ResourceManager.GetString("P1353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1354() As String
            Get
                Return ResourceManager.GetString("P1354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1355() As String
            Get
                Return ResourceManager.GetString("P1355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1356() As String
            Get
                Return ResourceManager.GetString("P1356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1357() As String
            Get
                Return ResourceManager.GetString("P1357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1358() As String
            Get
                Return ResourceManager.GetString("P1358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1359() As String
            Get
                Return ResourceManager.GetString("P1359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P136() As String
            Get
                Return ResourceManager.GetString("P136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1360() As String
            Get
                Return ResourceManager.GetString("P1360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1361() As String
            Get
                Return ResourceManager.GetString("P1361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1362() As String
            Get
                Return ResourceManager.GetString("P1362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1363() As String
            Get
                Return ResourceManager.GetString("P1363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1364() As String
            Get
                Return ResourceManager.GetString("P1364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1365() As String
            Get
                Return ResourceManager.GetString("P1365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1366() As String
            Get
                Return ResourceManager.GetString("P1366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1367() As String
            Get
                Return ResourceManager.GetString("P1367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1368() As String
            Get
                Return ResourceManager.GetString("P1368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1369() As String
            Get
                Return ResourceManager.GetString("P1369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P137() As String
            Get
                Return ResourceManager.GetString("P137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1370() As String
            Get
                Return ResourceManager.GetString("P1370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1371() As String
            Get
                Return ResourceManager.GetString("P1371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1372() As String
            Get
                Return ResourceManager.GetString("P1372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1373() As String
            Get
                Return ResourceManager.GetString("P1373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1374() As String
            Get
                Return ResourceManager.GetString("P1374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1375() As String
            Get
                Return ResourceManager.GetString("P1375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1376() As String
            Get
                Return ResourceManager.GetString("P1376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1377() As String
            Get
                Return ResourceManager.GetString("P1377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1378() As String
            Get
                Return ResourceManager.GetString("P1378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1379() As String
            Get
                Return ResourceManager.GetString("P1379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P138() As String
            Get
                Return ResourceManager.GetString("P138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1380() As String
            Get
                Return ResourceManager.GetString("P1380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1381() As String
            Get
                Return ResourceManager.GetString("P1381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1382() As String
            Get
                Return ResourceManager.GetString("P1382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1383() As String
            Get
                Return ResourceManager.GetString("P1383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1384() As String
            Get
                Return ResourceManager.GetString("P1384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1385() As String
            Get
                Return ResourceManager.GetString("P1385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1386() As String
            Get
                Return ResourceManager.GetString("P1386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1387() As String
            Get
                Return ResourceManager.GetString("P1387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1388() As String
            Get
                Return ResourceManager.GetString("P1388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1389() As String
            Get
                Return ResourceManager.GetString("P1389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P139() As String
            Get
                Return ResourceManager.GetString("P139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1390() As String
            Get
                Return ResourceManager.GetString("P1390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1391() As String
            Get
                Return ResourceManager.GetString("P1391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1392() As String
            Get
                Return ResourceManager.GetString("P1392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1393() As String
            Get
                Return ResourceManager.GetString("P1393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1394() As String
            Get
                Return ResourceManager.GetString("P1394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1395() As String
            Get
                Return ResourceManager.GetString("P1395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1396() As String
            Get
                Return ResourceManager.GetString("P1396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1397() As String
            Get
                Return ResourceManager.GetString("P1397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1398() As String
            Get
                Return ResourceManager.GetString("P1398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1399() As String
            Get
                Return ResourceManager.GetString("P1399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P14() As String
            Get
                Return ResourceManager.GetString("P14", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P140() As String
            Get
                Return ResourceManager.GetString("P140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1400() As String
            Get
                Return ResourceManager.GetString("P1400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1401() As String
            Get
                Return ResourceManager.GetString("P1401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1402() As String
            Get
                Return ResourceManager.GetString("P1402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1403() As String
            Get
                Return ResourceManager.GetString("P1403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1404() As String
            Get
                Return ResourceManager.GetString("P1404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1405() As String
            Get
                Return ResourceManager.GetString("P1405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1406() As String
            Get
                Return ResourceManager.GetString("P1406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1407() As String
            Get
                Return ResourceManager.GetString("P1407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1408() As String
            Get
                Return ResourceManager.GetString("P1408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1409() As String
            Get
                Return ResourceManager.GetString("P1409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P141() As String
            Get
                Return ResourceManager.GetString("P141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1410() As String
            Get
                Return ResourceManager.GetString("P1410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1411() As String
            Get
                Return ResourceManager.GetString("P1411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1412() As String
            Get
                Return ResourceManager.GetString("P1412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1413() As String
            Get
                Return ResourceManager.GetString("P1413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1414() As String
            Get
                Return ResourceManager.GetString("P1414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1415() As String
            Get
                Return ResourceManager.GetString("P1415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1416() As String
            Get
                Return ResourceManager.GetString("P1416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1417() As String
            Get
                Return ResourceManager.GetString("P1417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1418() As String
            Get
                Return ResourceManager.GetString("P1418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1419() As String
            Get
                Return ResourceManager.GetString("P1419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P142() As String
            Get
                Return ResourceManager.GetString("P142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1420() As String
            Get
                Return ResourceManager.GetString("P1420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1421() As String
            Get
                Return ResourceManager.GetString("P1421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1422() As String
            Get
                Return ResourceManager.GetString("P1422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1423() As String
            Get
                Return ResourceManager.GetString("P1423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1424() As String
            Get
                Return ResourceManager.GetString("P1424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1425() As String
            Get
                Return ResourceManager.GetString("P1425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1426() As String
            Get
                Return ResourceManager.GetString("P1426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1427() As String
            Get
                Return ResourceManager.GetString("P1427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1428() As String
            Get
                Return ResourceManager.GetString("P1428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1429() As String
            Get
                Return ResourceManager.GetString("P1429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P143() As String
            Get
                Return ResourceManager.GetString("P143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1430() As String
            Get
                Return ResourceManager.GetString("P1430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1431() As String
            Get
                Return ResourceManager.GetString("P1431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1432() As String
            Get
                Return ResourceManager.GetString("P1432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1433() As String
            Get
                Return ResourceManager.GetString("P1433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1434() As String
            Get
                Return ResourceManager.GetString("P1434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1435() As String
            Get
                Return ResourceManager.GetString("P1435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1436() As String
            Get
                Return ResourceManager.GetString("P1436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1437() As String
            Get
                Return ResourceManager.GetString("P1437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1438() As String
            Get
                Return ResourceManager.GetString("P1438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1439() As String
            Get
                Return ResourceManager.GetString("P1439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P144() As String
            Get
                Return ResourceManager.GetString("P144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1440() As String
            Get
                Return ResourceManager.GetString("P1440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1441() As String
            Get
                Return ResourceManager.GetString("P1441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1442() As String
            Get
                Return ResourceManager.GetString("P1442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1443() As String
            Get
                Return ResourceManager.GetString("P1443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1444() As String
            Get
                Return ResourceManager.GetString("P1444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1445() As String
            Get
                Return ResourceManager.GetString("P1445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1446() As String
            Get
                Return ResourceManager.GetString("P1446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1447() As String
            Get
                Return ResourceManager.GetString("P1447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1448() As String
            Get
                Return ResourceManager.GetString("P1448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1449() As String
            Get
                Return ResourceManager.GetString("P1449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P145() As String
            Get
                Return ResourceManager.GetString("P145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1450() As String
            Get
                Return ResourceManager.GetString("P1450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1451() As String
            Get
                Return ResourceManager.GetString("P1451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1452() As String
            Get
                Return ResourceManager.GetString("P1452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1453() As String
            Get
                Return ResourceManager.GetString("P1453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1454() As String
            Get
                Return ResourceManager.GetString("P1454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1455() As String
            Get
                Return ResourceManager.GetString("P1455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1456() As String
            Get
                Return ResourceManager.GetString("P1456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1457() As String
            Get
                Return ResourceManager.GetString("P1457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1458() As String
            Get
                Return ResourceManager.GetString("P1458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1459() As String
            Get
                Return ResourceManager.GetString("P1459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P146() As String
            Get
                Return ResourceManager.GetString("P146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1460() As String
            Get
                Return ResourceManager.GetString("P1460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1461() As String
            Get
                Return ResourceManager.GetString("P1461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1462() As String
            Get
                Return ResourceManager.GetString("P1462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1463() As String
            Get
                Return ResourceManager.GetString("P1463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1464() As String
            Get
                Return ResourceManager.GetString("P1464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1465() As String
            Get
                Return ResourceManager.GetString("P1465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1466() As String
            Get
                Return ResourceManager.GetString("P1466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1467() As String
            Get
                Return ResourceManager.GetString("P1467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1468() As String
            Get
                Return ResourceManager.GetString("P1468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1469() As String
            Get
                Return ResourceManager.GetString("P1469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P147() As String
            Get
                Return ResourceManager.GetString("P147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1470() As String
            Get
                Return ResourceManager.GetString("P1470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1471() As String
            Get
                Return ResourceManager.GetString("P1471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1472() As String
            Get
                Return ResourceManager.GetString("P1472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1473() As String
            Get
                Return ResourceManager.GetString("P1473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1474() As String
            Get
                Return ResourceManager.GetString("P1474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1475() As String
            Get
                Return ResourceManager.GetString("P1475", resourceCulture)
            End Get
        End Property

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
    End Class
End Namespace
