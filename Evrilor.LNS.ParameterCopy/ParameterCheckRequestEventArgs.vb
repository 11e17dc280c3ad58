''' <summary>
''' Event data that carries an arbitrary tag object and two flags, Checked and Valid, which handlers
''' can read and overwrite. The constructor copies the tag and Checked. Valid starts as False until
''' something sets it. Both constructor arguments are ByRef, but the constructor only reads them and
''' never writes back.
''' </summary>
Public Class ParameterCheckRequestEventArgs
    Inherits EventArgs

    Private mobjTag As Object = Nothing
    Private mblnChecked As Boolean
    Private mblnValid As Boolean

    Public Property Tag() As Object
        Get
            Return mobjTag
        End Get
        Set(ByVal Value As Object)
            mobjTag = Value
        End Set
    End Property

    Public Property Checked() As Boolean
        Get
            Return mblnChecked
        End Get
        Set(ByVal Value As Boolean)
            mblnChecked = Value
        End Set
    End Property

    Public Property Valid() As Boolean
        Get
            Return mblnValid
        End Get
        Set(ByVal Value As Boolean)
            mblnValid = Value
        End Set
    End Property

    Public Sub New(ByRef tag As Object, _
                   ByRef checked As Boolean)
        MyBase.New()

        mobjTag = tag
        mblnChecked = checked
    End Sub

End Class
