' Declares shared enums and value structures for a scanner API: communication port kind, actuation
' option, scanner status events, a captured image with template, and an identification result.
Imports System
Imports System.IO.Ports
Imports System.Drawing


Public Enum TipoComunicacao
    COMSerial
    LPTParalela
End Enum

Public Enum TipoAcionamento
    GarvedexSemiEletronica
    TrixXPLite
    OpcaoAvancada
End Enum

Public Enum TipoStatusScanner
    Plugado
    Desplugado
    DedoColocado
    DedoRemovido
End Enum

''' <summary>
''' Being a Structure, assigning a copy duplicates the fields, but ImagemBytes, Imagem and Template
''' stay shared references.
''' </summary>
Public Structure Digital
    Public Altura As Integer
    Public Largura As Integer
    Public ImagemBytes() As Byte
    Public Imagem As Image
    Public Template As Byte()
    Public Qualidade As Integer
End Structure

Public Structure RespostaIdentificacao
    Public Localizado As Boolean
    Public IDRegistro As Integer
    Public NIdentificador As String
    Public Dedo As Integer
    Public QualidadeRegistro As Integer
    Public Semelhanca As Integer
End Structure
