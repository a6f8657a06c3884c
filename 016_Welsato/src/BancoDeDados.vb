' Builds the program's database connection from a plain-text settings file in the folder above the
' executable's folder. If that file is absent, it falls back to an Access data file in the same
' folder. The constructor fixes that base folder, RetornaConexao reads key-colon-value lines to
' choose the connection class and string, and Descodifica_BCConfig turns the digit-coded "-X"
' values into text.
Option Strict Off
Option Explicit On

Public Class BancoDeDados
    ''' <summary>
    ''' Always ends with a backslash followed by "..\", so every path built from it points at the
    ''' parent of the startup folder.
    ''' </summary>
    Private AppPath As String

    Public Sub New()

        AppPath = System.Windows.Forms.Application.StartupPath
        If Not AppPath.EndsWith("\") Then AppPath += "\"
        AppPath += "..\"

    End Sub

    Public Function RetornaConexao() As Galnelia.DBA.IDBConnection
        Dim Conn As Galnelia.DBA.IDBConnection = Nothing
        If System.IO.File.Exists(AppPath & "bc_config.ini") Then
            ' Values keep these defaults when their key is absent, and for a repeated key the last
            ' line wins.
            Dim tipobanco = CByte(0)
            Dim Servidor = ""
            Dim Conexao = ""
            Dim NomeBancos = "PontoGalnelia4"
            Dim ProvedorMicrosoft As Boolean

            Using sr As New System.IO.StreamReader(AppPath & "bc_config.ini")
                Dim t As String

                While Not sr.EndOfStream
                    t = sr.ReadLine
                    If t.Trim = "" Then Continue While
                    If t.Substring(0, 1) = "#" Then Continue While

                    If t.ToUpper.StartsWith("TIPO_BANCO") Then
                        ' A line without a colon gives IndexOf -1, so the whole line is compared,
                        ' nothing matches and the type stays unchanged.
                        If t.Substring(t.IndexOf(":"c) + 1).ToUpper.Trim = "ACCESS" Then
                            tipobanco = 0
                        ElseIf t.Substring(t.IndexOf(":"c) + 1).ToUpper.Trim = "SQL SERVER" Then
                            tipobanco = 1
                        ElseIf t.Substring(t.IndexOf(":"c) + 1).ToUpper.Trim = "ORACLE" Then
                            tipobanco = 2
                        End If
                    ElseIf t.ToUpper.StartsWith("SERVIDOR-X") Then
                        ' The "-X" keys are tested first because StartsWith("SERVIDOR") would also
                        ' accept "SERVIDOR-X" and store the coded text as is.
                        Servidor = Descodifica_BCConfig(t.Substring(t.IndexOf(":"c) + 1).Trim)
                    ElseIf t.ToUpper.StartsWith("SERVIDOR") Then
                        Servidor = t.Substring(t.IndexOf(":"c) + 1).Trim
                    ElseIf t.ToUpper.StartsWith("CONEXAO-X") Then
                        Conexao = Descodifica_BCConfig(t.Substring(t.IndexOf(":"c) + 1).Trim)
                    ElseIf t.ToUpper.StartsWith("CONEXAO") Then
                        Conexao = t.Substring(t.IndexOf(":"c) + 1).Trim
                    ElseIf t.ToUpper.StartsWith("NOME_BANCOS") Then
                        NomeBancos = t.Substring(t.IndexOf(":"c) + 1).Trim
                    ElseIf t.ToUpper.StartsWith("PROVEDOR") Then
                        If t.Substring(t.IndexOf(":"c) + 1).ToUpper.Trim = "MICROSOFT" Then
                            ProvedorMicrosoft = True
                        End If
                    End If
                End While

                ' Type 2 with PROVEDOR set to MICROSOFT uses the Microsoft Oracle class, and any
                ' other type 2 reaches the final Else.
                If tipobanco = 0 Then
                    Conn = New Galnelia.DBA.clsACCESS("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & AppPath & "psec.dat;")
                ElseIf tipobanco = 1 Then
                    Conn = New Galnelia.DBA.clsSQLSERVER("Data Source=" & Servidor & ";Initial Catalog=" & NomeBancos & ";" & Conexao)
                ElseIf tipobanco = 2 And ProvedorMicrosoft Then
                    Conn = New Galnelia.DBA.clsMS_ORACLE("Data Source=" & Servidor & ";Unicode=True;" & Conexao)
                Else
                    Conn = New Galnelia.DBA.clsORACLE("Data Source=" & Servidor & ";" & Conexao)
                End If

                sr.Close()
            End Using
        Else
            Conn = New Galnelia.DBA.clsACCESS("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & AppPath & "psec.dat;")
        End If

        Return Conn
    End Function

    ''' <summary>
    ''' Takes the text three characters at a time, subtracts 43 from each group's number and appends
    ''' that character code; for example, the group 108 gives code 65, "A". A trailing group of one
    ''' or two characters is dropped, and a non-numeric group makes CInt throw.
    ''' </summary>
    Public Function Descodifica_BCConfig(texto As String) As String
        Dim TextoOrig As String
        Dim Temp As String

        TextoOrig = ""

        Do While Len(texto) >= 3
            Temp = Mid(texto, 1, 3)
            Temp = (CInt(Temp) - 43).ToString
            TextoOrig &= Chr(CInt(Temp))
            texto = Mid(texto, 4)
        Loop

        Return TextoOrig
    End Function
End Class
