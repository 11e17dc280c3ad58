''' <summary>
''' Busy window showing a status text and a gauge value. Setting Message or Value calls Refresh on
''' the label or gauge and then on the form, so each update is painted immediately while the caller
''' keeps working.
''' </summary>
Public Class frmBusy
    Inherits Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Overloads Property Message() As String
        Get
            Return Me.lblMessage.Text
        End Get
        Set(ByVal strMessage As String)
            Me.lblMessage.Text = strMessage
            Me.lblMessage.Refresh()
            Me.Refresh()
        End Set
    End Property

    Public Overloads Property Value() As Double
        Get
            Return Me.C1LinearGauge.Value
        End Get
        Set(ByVal dblValue As Double)
            Me.C1LinearGauge.Value = dblValue
            Me.C1Gauge.Refresh()
            Me.Refresh()
        End Set
    End Property

End Class
