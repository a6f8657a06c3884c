''' <summary>Each job of RenmeTra.exe as the system drives it: commands on 2103, fingers on the reader, lines on 3103.</summary>
<Collection("renmetra")>
Public Class RenmeTraTests

    ''' <summary>
    ''' The line sent to 3103 for a finger that is not identified: the layout of an identification,
    ''' with twenty zeros in place of the number and 0 in place of the final 1.
    ''' </summary>
    Private Const DESCONHECIDO As String = "PELVARIX 001 00000000000000000000 0"
    Private ReadOnly servidor As Servidor

    Public Sub New(servidor As Servidor)
        Me.servidor = servidor
        ' The server fixture is shared by the whole collection, and xunit builds this class once
        ' per test, so every test starts with templates_usuario empty.
        servidor.Consulta("DELETE FROM templates_usuario")
    End Sub

    <Fact>
    Public Sub Cadastrar_grava_a_digital_e_a_proxima_execucao_a_identifica_e_fechar_encerra()
        Using p As New Programa(servidor)
            p.Cadastrar(servidor, "00042", "ana")
            Dim linha = servidor.Consulta("SELECT cod_usuario, dedo, qualidade FROM templates_usuario").Rows(0)
            ' The identifier "00042" is stored as 42, with the leading zeros dropped.
            Assert.Equal({"42", "1", "2"}, linha.ItemArray.Select(Function(v) v.ToString()))
            ' The program is closed and started again on the same folder, so the identification at
            ' 257 must come from the stored template.
            p.Comando("FECHAR")
            Assert.True(p.Terminou())

            p.Iniciar()
            p.Dedo("ana")
            ' The number goes out padded to twenty digits: 42 becomes 00000000000000000042.
            Assert.Equal("PELVARIX 001 00000000000000000042 1", p.Linha())
        End Using
    End Sub

    <Fact>
    Public Sub Alterar_e_excluir_mudam_quem_e_identificado()
        Using p As New Programa(servidor)
            p.Cadastrar(servidor, "7", "bia")
            ' Both numbers may carry leading zeros: 007 matches the stored 7, and 0099 is stored
            ' as 99.
            p.Comando("ALTERAR 007 0099")
            p.Dedo("bia")
            Assert.Equal("PELVARIX 001 00000000000000000099 1", p.Linha())
            p.Comando("EXCLUIR 00099")
            p.Dedo("bia")
            ' After EXCLUIR 00099 the same finger is unknown, and the row is gone from the table.
            Assert.Equal(DESCONHECIDO, p.Linha())
            Assert.Equal(0, servidor.Consulta("SELECT * FROM templates_usuario").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Alterar_para_o_mesmo_numero_com_zeros_mantem_a_digital()
        Using p As New Programa(servidor)
            p.Cadastrar(servidor, "8", "gil")
            ' 008 and 8 are the same number once zeros are dropped, so the finger must still come
            ' back as 8.
            p.Comando("ALTERAR 008 8")
            p.Dedo("gil")
            Assert.Equal("PELVARIX 001 00000000000000000008 1", p.Linha())
        End Using
    End Sub

    <Fact>
    Public Sub Comando_sem_argumento_vai_para_o_log_e_o_programa_segue()
        Using p As New Programa(servidor)
            ' The command runs on a task with a 10 s limit, so a program that hangs on it fails
            ' the test instead of blocking it; the finger afterwards shows the reader still works.
            Assert.True(Task.Run(Sub() p.Comando("EXCLUIR")).Wait(10000), "the program stopped at the command")
            p.Dedo("ninguem")
            Assert.Equal(DESCONHECIDO, p.Linha())
        End Using
    End Sub

    <Fact>
    Public Sub Acionar_libera_a_catraca_serial_ate_o_giro_e_a_paralela_por_um_pulso()
        Using p As New Programa(servidor)
            ' Each port is a folder under RENMETRA_CATRACA_DIR; the program writes the pin states
            ' and a historico of changes into it.
            Directory.CreateDirectory(p.Porta("COM3"))
            Directory.CreateDirectory(p.Porta("LPT1"))
            Dim dtr = Path.Combine(p.Porta("COM3"), "DTR")
            ' The serial release returns only after the arm turns, so it runs on a task while the
            ' test waits for DTR to read 1 and then raises CTS.
            Dim com = Task.Run(Sub() p.Comando("ACIONAR COM 3 ? 001 ENT"))
            Programa.Esperar(Function() File.Exists(dtr) AndAlso File.ReadAllText(dtr) = "1")
            File.WriteAllText(Path.Combine(p.Porta("COM3"), "CTS"), "1")   ' the arm turns
            Assert.True(com.Wait(5000))                                    ' before the 10 s a Garvedex waits
            ' DTR went up once to release and back down after the turn, with nothing in between.
            Assert.Equal({"DTR=1", "DTR=0"}, File.ReadAllLines(Path.Combine(p.Porta("COM3"), "historico")))

            ' The command is accepted in lowercase; the parallel port gets a pulse on pins 2 and
            ' 3, and the history is read right after the call returns.
            p.Comando("acionar lpt 1 ? 002 AMB")
            Assert.Equal({"PINO_2=1", "PINO_3=1", "PINO_2=0", "PINO_3=0"}, File.ReadAllLines(Path.Combine(p.Porta("LPT1"), "historico")))
        End Using
    End Sub

    <Fact>
    Public Sub Identificar_varias_vezes_nao_faz_a_memoria_do_programa_crescer()
        Using p As New Programa(servidor)
            p.Cadastrar(servidor, "6", "rui")
            For i = 1 To 15   ' 32768 stored templates, read at the next start; the unknown finger is compared with all of them
                ' Each INSERT ... SELECT copies every row, doubling the table.
                servidor.Consulta("INSERT INTO templates_usuario (cod_usuario, dedo, template, qualidade) SELECT cod_usuario, dedo, template, qualidade FROM templates_usuario")
            Next
            p.Comando("FECHAR")
            Assert.True(p.Terminou())
            p.Iniciar()
            ' Two readings first, so memory taken once by the first identifications is not counted
            ' in the measurement.
            For i = 1 To 2
                p.Dedo("ninguem")
                Assert.Equal(DESCONHECIDO, p.Linha())
            Next
            Dim antes = p.Memoria()
            For i = 1 To 10
                p.Dedo("ninguem")
                Assert.Equal(DESCONHECIDO, p.Linha())
            Next
            ' Each template compared used to leave over 200 bytes behind: more than 65 MB over these ten readings.
            Assert.InRange(p.Memoria() - antes, Long.MinValue, 20L * 1024 * 1024)
        End Using
    End Sub

    <Fact>
    Public Sub Leitor_desplugado_e_plugado_volta_a_ler_e_o_dedo_desconhecido_nao_e_identificado()
        Using p As New Programa(servidor)
            ' Removing the sensor1 folder unplugs the reader and creating it again plugs it back;
            ' the pauses give the program time to see each change.
            Directory.Delete(p.Sensor)
            Thread.Sleep(500)
            Directory.CreateDirectory(p.Sensor)
            Thread.Sleep(500)
            p.Dedo("ninguem")
            Assert.Equal(DESCONHECIDO, p.Linha())
        End Using
    End Sub

    <Fact>
    Public Sub Limiar_de_identificacao_vem_do_cfg_pelvarix()
        ' 150 of 200 points: a reading that missed 40% of the finger keeps about 120 and is no longer identified.
        Using p As New Programa(servidor, cfg:={"150", "180", "20", "180"})
            p.Cadastrar(servidor, "5", "caio")
            p.Dedo("caio")
            Assert.Equal("PELVARIX 001 00000000000000000005 1", p.Linha())
            p.Dedo("caio", 40)
            Assert.Equal(DESCONHECIDO, p.Linha())
        End Using
    End Sub

    <Fact>
    Public Sub Minimo_de_leituras_vem_da_quinta_linha_do_cfg_pelvarix()
        ' With 1 in the fifth line a single reading stores the template, where Cadastrar gives
        ' three.
        Using p As New Programa(servidor, cfg:={"35", "180", "20", "180", "1"})
            p.Comando("CADASTRAR 4")
            p.Dedo("eva")
            Programa.Esperar(Function() CInt(servidor.Consulta("SELECT COUNT(*) FROM templates_usuario").Rows(0)(0)) = 1)
        End Using
    End Sub

    <Fact>
    Public Sub Bc_config_com_linha_em_branco_usa_o_servidor_das_linhas_seguintes()
        Using p As New Programa(servidor)
            p.Comando("FECHAR")
            Assert.True(p.Terminou())
            ' A blank line now sits between TIPO_BANCO and SERVIDOR; Cadastrar storing a template
            ' shows the program still found the server.
            File.WriteAllLines(Path.Combine(p.Pasta, "bc_config.ini"), {"TIPO_BANCO: SQL SERVER", "", "SERVIDOR: 127.0.0.1," & servidor.Porta, "USUARIO: sa", "SENHA: x"})
            p.Iniciar()
            p.Cadastrar(servidor, "3", "duda")
        End Using
    End Sub

    <Fact>
    Public Sub Sem_banco_o_erro_vai_para_o_log_e_ninguem_e_identificado()
        ' A fresh free port has nothing listening, so the connection fails; the error must land in
        ' log_erros.txt and the program must keep answering fingers with DESCONHECIDO.
        Using p As New Programa(servidor, portaBanco:=Servidor.PortaLivre())
            Dim log = Path.Combine(p.App, "log_erros.txt")
            Programa.Esperar(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains("SqlException"))
            p.Dedo("ana")
            Assert.Equal(DESCONHECIDO, p.Linha())
        End Using
    End Sub

End Class
