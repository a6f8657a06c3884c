Imports System.IO
Imports Ponto4Online

''' <summary>What the viewer's classes share: the program's folder, its database and its translation.</summary>
Module Modulo

    ''' <summary>The program's folder, ending in a separator.</summary>
    Public ReadOnly CaminhoAplicacao As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c) & "\"
    Public ReadOnly bancoDeDados As New Dados(CaminhoAplicacao)
    Public ReadOnly traducao As New Galnelia.Traducao.Traducao
    Private ReadOnly m_travaLog As New Object

    ''' <summary>Appends the error to Log-Erros.txt in the program's folder.</summary>
    Public Sub GravarErro(ex As Exception)
        SyncLock m_travaLog
            File.AppendAllText(CaminhoAplicacao & "Log-Erros.txt", New String("-"c, 30) & vbCrLf & Now.ToString() & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & vbCrLf,
                               Text.Encoding.GetEncoding(1252))
        End SyncLock
    End Sub

    ''' <summary>The text, trimmed, without its leading zeros; Nothing gives "".</summary>
    Public Function TirarZerosEsquerda(texto As String) As String
        If texto Is Nothing Then Return ""
        Return texto.Trim().TrimStart("0"c)
    End Function

End Module
