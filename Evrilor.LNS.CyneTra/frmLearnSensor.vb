Imports Echelon.LNS.Interop

''' <summary>
''' Learn dialog for an EnOcean sensor. The caller has put the device into learn mode and enabled
''' the learn monitor set; while the dialog is open, the learned ID (nvoLearnID) and the last
''' received ID (nvoStcEnOceanID) of the device's EnOceanID object are monitored in that set. OK is
''' possible once an ID has been learned, and EnoceanID then holds it.
''' </summary>
Public Class frmLearnSensor

    Private WithEvents mlns As LcaObjectServer = Nothing
    Private ReadOnly mobjEnOceanID As LnsEnOceanID
    Private mstrTagnvoLearnID As String = Nothing
    Private mstrTagnvoStcEnOceanID As String = Nothing
    Private mstrEnoceanID As String = Nothing

    Public Sub New(ByVal device As Device)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        mobjEnOceanID = device.EnOceanID
    End Sub

    ''' <summary>
    ''' The server whose monitor events bring the learned ID.
    ''' </summary>
    Public Property ObjectServer() As LcaObjectServer
        Get
            Return mlns
        End Get
        Set(ByVal value As LcaObjectServer)
            mlns = value
        End Set
    End Property

    ''' <summary>
    ''' Set after the dialog has closed, so learn events that still arrive while the caller ends
    ''' the learn mode change nothing.
    ''' </summary>
    Public Property SuppressLearnEvents() As Boolean

    Public ReadOnly Property Result() As DialogResult
        Get
            Return Me.DialogResult
        End Get
    End Property

    ''' <summary>
    ''' The learned ID as eight hex digits, the form the ID box of the settings pages takes.
    ''' </summary>
    Public ReadOnly Property EnoceanID() As String
        Get
            Return mstrEnoceanID
        End Get
    End Property

    Private Sub frmLearnSensor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim nvmps As LcaNvMonitorPoints = Nothing

        Try
            nvmps = gmstLearn.NvMonitorPoints
            mstrTagnvoLearnID = AddNvMonitorPoint(nvmps, mobjEnOceanID.nvoLearnID)
            mstrTagnvoStcEnOceanID = AddNvMonitorPoint(nvmps, mobjEnOceanID.nvoStcEnOceanID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub frmLearnSensor_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' The learn monitor set lives on, so the points are taken out again.
        Try
            RemoveNvMonitorPoint(gmstLearn.NvMonitorPoints, mobjEnOceanID.nvoLearnID)
            RemoveNvMonitorPoint(gmstLearn.NvMonitorPoints, mobjEnOceanID.nvoStcEnOceanID)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim strTag As String = Nothing
        Dim strValue As String = Nothing

        If SuppressLearnEvents Then Exit Sub

        Try
            strTag = CStr(CType(NvMonitorPoint, LcaNvMonitorPoint).Tag)
            strValue = CType(DataPoint, LcaDataPoint).FormattedValue
        Catch ex As Exception
            Exit Sub
        End Try

        ' The tags are Nothing for points the device does not have, so only real tags match.
        If strTag Is Nothing Then Exit Sub
        Select Case strTag
            Case mstrTagnvoLearnID
                mstrEnoceanID = EnoceanID_to_HexString(strValue, Nothing)
                txtnvoLearnID.Text = EnoceanID_to_HexString(strValue, ":")
                btnOk.Enabled = True
            Case mstrTagnvoStcEnOceanID
                txtnvoStcEnOceanID.Text = EnoceanID_to_HexString(strValue, ":")
        End Select
    End Sub

End Class
