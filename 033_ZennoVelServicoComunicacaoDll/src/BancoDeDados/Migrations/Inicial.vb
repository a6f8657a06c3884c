Imports System
Imports System.Data.Entity.Migrations
Imports Microsoft.VisualBasic

Namespace BancoDeDados.Migrations
    Public Partial Class Inicial
        Inherits DbMigration
    
        Public Overrides Sub Up()
            ' Equipamento's Id is not an identity column, so each row keeps the Id the caller
            ' assigns, matching the context's DatabaseGeneratedOption.None.
            CreateTable(
                "dbo.Equipamento",
                Function(c) New With
                    {
                        .Id = c.Int(nullable := False)
                    }) _
                .PrimaryKey(Function(t) t.Id)
            
            ' Usuario's Id is generated by the database; Nome is required and capped at 100
            ' characters, while the other strings are nullable and unbounded.
            CreateTable(
                "dbo.Usuario",
                Function(c) New With
                    {
                        .Id = c.Int(nullable := False, identity := True),
                        .Nome = c.String(nullable := False, maxLength := 100),
                        .Email = c.String(),
                        .Senha = c.String(),
                        .BancoIdentificadorSelecionado = c.String()
                    }) _
                .PrimaryKey(Function(t) t.Id)
            
        End Sub
        
        Public Overrides Sub Down()
            ' Tables are dropped in reverse of their creation order.
            DropTable("dbo.Usuario")
            DropTable("dbo.Equipamento")
        End Sub
    End Class
End Namespace
