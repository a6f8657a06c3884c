' Describes one pending item by a numeric Id and a kind taken from TipoPendencia; both properties
' are plain read-write fields with no checks.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Runtime.InteropServices

<ComClass(PendenciaDTO.ClassId, PendenciaDTO.InterfaceId, PendenciaDTO.EventsId)> _
Public Class PendenciaDTO

    Public Const ClassId As String = "85916f03-d67f-4475-82b5-f675aa0c98ff"
    Public Const InterfaceId As String = "6642f20c-abc5-4e02-b209-b4886856f9b7"
    Public Const EventsId As String = "4e266377-c70e-4263-915b-54bc9dd98fc8"

    ''' <summary>
    ''' The members take the Byte values 0, 1 and 2 in declaration order, and each Description
    ''' attribute carries display text that code can read through System.ComponentModel. A new
    ''' instance has Tipo set to PeriodoEncerrado, value 0, until it is assigned.
    ''' </summary>
    Enum TipoPendencia As Byte

        <Description("Alteração Período Encerrado")>
        PeriodoEncerrado

        <Description("Alteração Dados Funcionário")>
        DadosFuncionario

        <Description("Solicitações Web")>
        SolicitacoesWeb
    End Enum

    Private _tipo As TipoPendencia

    Private _id As Integer

    Public Sub New()
        MyBase.New()
    End Sub

    Property Id As Integer
        Get
            Return _id
        End Get
        Set(value As Integer)
            _id = value
        End Set
    End Property

    Property Tipo As TipoPendencia
        Get
            Return _tipo
        End Get
        Set(value As TipoPendencia)
            _tipo = value
        End Set
    End Property

End Class
