' Configures Entity Framework migrations for GatewayClienteContexto so that schema changes come
' only from explicit migration classes, with ContextKey tagging this context's history rows.
Imports System.Data.Entity
Imports System.Data.Entity.Migrations

Namespace BancoDeDados.Migrations
    Friend NotInheritable Class Configuration
        Inherits DbMigrationsConfiguration(Of GatewayClienteContexto)
#Disable Warning

        Public Sub New()
            AutomaticMigrationsEnabled = False
            MigrationsDirectory = "BancoDeDados\Migrations"
            ContextKey = "ZennoVel.ServicoComunicacaoDll.BancoDeDados.GatewayClienteMigration.Configuration"
        End Sub

#Enable Warning
    End Class
End Namespace
