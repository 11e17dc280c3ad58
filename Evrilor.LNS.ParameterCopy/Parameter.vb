''' <summary>
''' One copyable entry of the parameter tree: its name, the text shown in the tree, whether it is
''' checked and the object it stands for (the page's LnsConfigProperty or LnsNetworkVariable).
''' </summary>
Public Class Parameter

    Private mstrName As String = ""
    Private mstrText As String = ""
    Private mblnChecked As Boolean = False
    Private mobjTag As Object = Nothing

    Public Property Name() As String
        Get
            Return mstrName
        End Get
        Set(ByVal value As String)
            mstrName = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return mstrText
        End Get
        Set(ByVal value As String)
            mstrText = value
        End Set
    End Property

    Public Property Checked() As Boolean
        Get
            Return mblnChecked
        End Get
        Set(ByVal value As Boolean)
            mblnChecked = value
        End Set
    End Property

    Public Property Tag() As Object
        Get
            Return mobjTag
        End Get
        Set(ByVal value As Object)
            mobjTag = value
        End Set
    End Property

    Public Sub New()

    End Sub

    Public Sub New(name As String, text As String, checked As Boolean, tag As Object)
        mstrName = name
        mstrText = text
        mblnChecked = checked
        mobjTag = tag
    End Sub

End Class
