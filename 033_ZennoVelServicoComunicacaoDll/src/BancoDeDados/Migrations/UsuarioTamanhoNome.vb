' Migration that widens the required Usuario.Nome column to 203 characters on Up and narrows it
' back to 100 characters on Down.
Imports System
Imports System.Data.Entity.Migrations
Imports Microsoft.VisualBasic

Namespace BancoDeDados.Migrations

Public Partial Class UsuarioTamanhoNome
    Inherits DbMigration
    
    Public Overrides Sub Up()
        AlterColumn("dbo.Usuario", "Nome", Function(c) c.String(nullable:=False, maxLength:=203))
    End Sub
    
    Public Overrides Sub Down()
        AlterColumn("dbo.Usuario", "Nome", Function(c) c.String(nullable:=False, maxLength:=100))
    End Sub
End Class
End Namespace
