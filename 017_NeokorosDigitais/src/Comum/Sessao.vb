' Galnelia.Comum, the shared library that 017 imports, is in no file of the repo: only the members 017 calls are written
' here. Translation comes from 024 (Galnelia.Traducao), the database from 012 (Galnelia.DBA).
Namespace Global.Galnelia.Comum

    ''' <summary>
    ''' The session of a program: its folder and language (CaminhoApp, LerArquivoIdioma and TraduzPalavra of 024), its
    ''' database and its user.
    ''' </summary>
    Public Class Sessao
        Inherits Galnelia.Traducao.Traducao

        Public Property TipoBancoDeDados As Galnelia.Comum.ConexaoBancoDeDados.TiposBancoDeDados
        Public Property ConexaoBancoDeDados As String
        Public Property DadosUsuario As Usuarios.stuUSUARIOS
    End Class

    Public Class Usuarios
        Public Structure stuUSUARIOS
            Public ID As Integer
        End Structure
    End Class

    ''' <summary>
    ''' The fingers as the product numbers them (028's TipoDedo): the right hand from thumb to little finger, then the left.
    ''' </summary>
    Public Enum TiposDeDedos As Short
        PolegarDireito
        IndicadorDireito
        MedioDireito
        AnelarDireito
        MinimoDireito
        PolegarEsquerdo
        IndicadorEsquerdo
        MedioEsquerdo
        AnelarEsquerdo
        MinimoEsquerdo
    End Enum

    Public Class ScannersDigitais
        ''' <summary>
        ''' Stored in pessoas_digitais.tipo_biometria; the number is the one 028's TipoBiometria gives the B1000 reader.
        ''' </summary>
        Public Enum TiposBiometrias As Short
            Topdata_Bio1000 = 5
        End Enum
    End Class

End Namespace
