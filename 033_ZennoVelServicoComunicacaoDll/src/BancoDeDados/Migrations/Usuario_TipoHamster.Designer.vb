Imports System.CodeDom.Compiler
Imports System.Data.Entity.Migrations
Imports System.Data.Entity.Migrations.Infrastructure
Imports System.Resources

Namespace BancoDeDados.Migrations

<GeneratedCode("EntityFramework.Migrations", "6.1.3-40302")>
Public NotInheritable Class Usuario_TipoHamster
    Implements IMigrationMetadata
    
    Private ReadOnly Resources As ResourceManager = New ResourceManager(GetType(Usuario_TipoHamster))
    
    Private ReadOnly Property IMigrationMetadata_Id() As String Implements IMigrationMetadata.Id
        Get
            Return "201805031339400_Usuario_TipoHamster"
        End Get
    End Property
    
    Private ReadOnly Property IMigrationMetadata_Source() As String Implements IMigrationMetadata.Source
        Get
            Return Nothing
        End Get
    End Property
    
    Private ReadOnly Property IMigrationMetadata_Target() As String Implements IMigrationMetadata.Target
        Get
            Return Resources.GetString("Target")
        End Get
    End Property
End Class
End Namespace
