' Extends DataPoint with two integer indices, a configuration-property index and an element index,
' both stored without validation.
Option Strict On

<Serializable()> Public Class ConfigurationProperty

    Inherits DataPoint

    ''' <summary>
    ''' Starts at -1 and keeps that value only when the parameterless constructor is used; the
    ''' parameterized constructor always overwrites it.
    ''' </summary>
    Private mintConfigurationPropertyIndex As Integer = -1

    Public Property ConfigurationPropertyIndex() As Integer

        Get
            Return mintConfigurationPropertyIndex
        End Get

        Set(ByVal value As Integer)

            mintConfigurationPropertyIndex = value

        End Set

    End Property

    Private mintConfigurationPropertyElementIndex As Integer = 0

    Public Property ConfigurationPropertyElementIndex() As Integer

        Get
            Return mintConfigurationPropertyElementIndex
        End Get

        Set(ByVal value As Integer)

            mintConfigurationPropertyElementIndex = value

        End Set

    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Hands the name, both DataPoint indices and the scope to the DataPoint constructor first,
    ''' then sets the two local indices. Omitting the last argument gives element index 0, so a call
    ''' ending in 5 and a scope yields index 5 and element 0.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal LonMarkObjectIndex As Integer, ByVal NetworkVariableIndex As Integer, ByVal ConfigurationPropertyIndex As Integer, ByVal DataPointScope As enmDataPointScope, Optional ByVal ConfigurationPropertyElementIndex As Integer = 0)

        MyBase.New(Name, LonMarkObjectIndex, NetworkVariableIndex, DataPointScope)

        Me.ConfigurationPropertyIndex = ConfigurationPropertyIndex

        Me.ConfigurationPropertyElementIndex = ConfigurationPropertyElementIndex

    End Sub

End Class
