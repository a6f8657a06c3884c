' Migration that adds a non-null byte column HamsterSelecionado to Usuario, filling existing rows
' with the given default; Down drops the column and its data.
Imports System
Imports System.Data.Entity.Migrations
Imports Microsoft.VisualBasic

Namespace BancoDeDados.Migrations

Public Partial Class Usuario_TipoHamster
    Inherits DbMigration
    
    Public Overrides Sub Up()
        AddColumn("dbo.Usuario", "HamsterSelecionado", Function(c) c.Byte(nullable:=False, defaultValue:=False))
    End Sub
    
    Public Overrides Sub Down()
        DropColumn("dbo.Usuario", "HamsterSelecionado")
    End Sub
End Class
End Namespace
