''' <summary>
''' A tree node for parameter copying that extends Parameter with a container kind, defaulting to
''' Device, plus child Containers and Parameters collections that are created empty on first read.
''' </summary>
Public Class Container
    Inherits Parameter

    Private mintType As ContainerType = ContainerType.Device
    Private mobjContainers As Containers = Nothing
    Private mobjParameters As Parameters = Nothing

    Public Property Type() As ContainerType
        Get
            Return mintType
        End Get
        Set(ByVal value As ContainerType)
            mintType = value
        End Set
    End Property

    Public Property Containers() As Containers
        Get
            ' Because of this lazy creation the getter never returns Nothing; assigning Nothing
            ' through the setter just yields a fresh empty collection on the next read.
            If mobjContainers Is Nothing Then
                mobjContainers = New Containers
            End If
            Return mobjContainers
        End Get
        Set(ByVal value As Containers)
            mobjContainers = value
        End Set
    End Property

    Public Property Parameters() As Parameters
        Get
            If mobjParameters Is Nothing Then
                mobjParameters = New Parameters
            End If
            Return mobjParameters
        End Get
        Set(ByVal value As Parameters)
            mobjParameters = value
        End Set
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Passes the shared fields to Parameter and keeps the given kind.
    ''' </summary>
    Public Sub New(name As String, text As String, checked As Boolean, tag As Object, type As ContainerType)
        MyBase.New(name, text, checked, tag)
        mintType = type
    End Sub

End Class
