Imports System.ComponentModel.DataAnnotations.Schema
Imports System.Data.Entity
Imports System.Data.Entity.ModelConfiguration.Conventions

''' <summary>
''' The local database of the service and its agent: the stored user and the devices this computer
''' controls. The connection string "GatewayClienteContexto" comes from the running program's config;
''' the first use brings the database up to date with the migrations of BancoDeDados\Migrations.
''' </summary>
Public Class GatewayClienteContexto
    Inherits DbContext

    Shared Sub New()
        Database.SetInitializer(New MigrateDatabaseToLatestVersion(Of GatewayClienteContexto, BancoDeDados.Migrations.Configuration)())
    End Sub

    Public Sub New()
        MyBase.New("name=GatewayClienteContexto")
    End Sub

    Public Property Usuarios As DbSet(Of Usuario)
    Public Property Equipamentos As DbSet(Of Estruturas.Equipamento)

    Protected Overrides Sub OnModelCreating(modelBuilder As DbModelBuilder)
        ' Tables dbo.Usuario and dbo.Equipamento, as the migrations name them; a device's Id is the gateway's.
        modelBuilder.Conventions.Remove(Of PluralizingTableNameConvention)()
        modelBuilder.Entity(Of Estruturas.Equipamento)().Property(Function(e) e.Id).HasDatabaseGeneratedOption(DatabaseGeneratedOption.None)
    End Sub
End Class
