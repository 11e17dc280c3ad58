Option Strict Off
Option Explicit On
Imports Echelon.LNS.Interop
Imports System.Runtime.InteropServices

''' <summary>
''' Adds, removes and rebuilds monitor points for network variables, keyed by programmatic name, and
''' holds shared monitor-set, data-point and tag fields.
''' </summary>
Module modLNS

    Public gmstLearn As LcaMonitorSet = Nothing
    Public gdtpnviLearnSensor As LcaDataPoint = Nothing
    Public gdtpnviTransSensor As LcaDataPoint = Nothing

    Public gstrTagnviLearnSensor As String = Nothing
    Public gstrTagnviTransSensor As String = Nothing
    ''' <summary>
    ''' Only an available variable is added. The point is tagged with its programmatic name, "_" and
    ''' the device handle (e.g. "nviLearnSensor_7"), then enabled, and its data point is handed back
    ''' through dataPoint. An unavailable variable returns Nothing and leaves dataPoint unchanged.
    ''' </summary>
    Public Function AddNvMonitorPoint( _
            ByVal nvMonitorPoints As LcaNvMonitorPoints, _
            ByVal networkVariable As LnsNetworkVariable, _
            Optional ByRef dataPoint As LcaDataPoint = Nothing) As String

        ' function to add network variable of inputs to monitorpoints
        Dim objException As Exception
        Dim nvMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim tag As String = Nothing
        Dim appDevice As LcaAppDevice = Nothing

        ' check and execute
        If networkVariable.Available Then
            nvMonitorPoint = nvMonitorPoints.Add(networkVariable.NetworkVariable.ProgrammaticName, networkVariable.NetworkVariable, Nothing)
            Try
                appDevice = networkVariable.NetworkVariable.AppDevice
            Catch objException
                ' The point has already been added by now, but it stays untagged and not enabled,
                ' and dataPoint is not set.
                Return Nothing
            End Try
            tag = networkVariable.NetworkVariable.ProgrammaticName & "_" & CStr(appDevice.Handle)
            nvMonitorPoint.Tag = tag
            nvMonitorPoint.Enable(True)
            dataPoint = nvMonitorPoint.DataPoint
        End If
        Return tag

    End Function
    ''' <summary>
    ''' Removes by programmatic name, the same key AddNvMonitorPoint adds under. Any failure of
    ''' Remove is swallowed.
    ''' </summary>
    Public Sub RemoveNvMonitorPoint( _
            ByVal nvMonitorPoints As LcaNvMonitorPoints, _
            ByVal networkVariable As LnsNetworkVariable)

        ' removes a network variable from the monitor-set
        Dim objException As Exception
        If networkVariable.Available Then
            ' try to remove
            Try
                nvMonitorPoints.Remove(networkVariable.NetworkVariable.ProgrammaticName)
            Catch objException
                ' do nothing
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Removal goes first so the variable is added anew under its name. The tag returned by the add
    ''' is dropped here.
    ''' </summary>
    Public Sub RefreshNvMonitorPoint( _
            ByVal nvMonitorPoints As LcaNvMonitorPoints, _
            ByVal networkVariable As LnsNetworkVariable, _
            Optional ByRef dataPoint As LcaDataPoint = Nothing)

        ' removes and adds:
        RemoveNvMonitorPoint(nvMonitorPoints, networkVariable)
        AddNvMonitorPoint(nvMonitorPoints, networkVariable, dataPoint)

    End Sub

End Module
