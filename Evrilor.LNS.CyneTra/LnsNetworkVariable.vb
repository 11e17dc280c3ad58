Imports Echelon.LNS.Interop


''' <summary>
''' Manages LNS network variable
''' </summary>
Public Class LnsNetworkVariable

    'Private members
    Private mlmo As LnsLonMarkObject = Nothing
    Private mblnChecked As Boolean = False
    Private mnva As LcaNetworkVariable = Nothing
    Private mdtp As LcaDataPoint = Nothing
    ''' <summary>
    ''' Starts at 0, so until a pending id is set, UpdateRequired is True for any variable whose
    ''' SNVT id is not 0.
    ''' </summary>
    Private mshtSnvtIdPending As Short = 0

    Sub New(ByRef lonMarkObject As LnsLonMarkObject)
        mlmo = lonMarkObject
    End Sub

    ''' <summary>
    ''' Parent LNS LonMark object
    ''' </summary>
    Public Property LonMarkObject As LnsLonMarkObject
        Get
            ' This getter never returns Nothing. WriteSnvtId reads mlmo directly, so it does not
            ' get this fallback object.
            If mlmo Is Nothing Then
                mlmo = New LnsLonMarkObject
            End If
            Return mlmo
        End Get
        Set(value As LnsLonMarkObject)
            mlmo = value
        End Set
    End Property

    ''' <summary>
    ''' Network variable is available
    ''' </summary>
    Public ReadOnly Property Available As Boolean
        Get
            'Ok
            Return (Not mnva Is Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Network variable is bound to another network variable(s)
    ''' </summary>
    Public ReadOnly Property Bound As Boolean
        Get
            Dim nvas As LcaNetworkVariables = Nothing

            'Checks
            If mnva Is Nothing Then Return False

            'Ok
            Try
                ' Hubs are checked before targets, and either one being non-empty counts as bound.
                ' A failure reading either collection is also reported as bound, so an unreadable
                ' binding state is treated like a real binding.
                nvas = mnva.NVHubs
                If nvas.Count > 0 Then Return True
            Catch ex As Exception
                Return True
            End Try
            Try
                nvas = mnva.NVTargets
                If nvas.Count > 0 Then Return True
            Catch ex As Exception
                Return True
            End Try
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Set device coosen network variable
    ''' </summary>
    Public Property Checked As Boolean
        Get
            Return mblnChecked
        End Get
        Set(value As Boolean)
            mblnChecked = value
        End Set
    End Property

    ''' <summary>
    ''' LNS network variable object
    ''' </summary>
    Public Property NetworkVariable As LcaNetworkVariable
        Get
            Return mnva
        End Get
        Set(value As LcaNetworkVariable)
            mnva = value
        End Set
    End Property

    ''' <summary>
    ''' LNS data point object
    ''' </summary>
    Public Property DataPoint As LcaDataPoint
        Get
            'Checks
            If Not mdtp Is Nothing Then Return mdtp
            ' Returning Nothing here caches nothing, so a later read tries again. Once a data
            ' point is cached, setting NetworkVariable does not clear it, and the old data point
            ' stays until DataPoint is set.
            If mnva Is Nothing Then Return Nothing

            'Ok
            mdtp = mnva.GetDataPoint(0)
            Return mdtp
        End Get
        Set(value As LcaDataPoint)
            mdtp = value
        End Set
    End Property

    ''' <summary>
    ''' Get network parameter object
    ''' </summary>
    ''' <param name="AppDevice">Parent LNS application device object</param>
    ''' <param name="NetworkVariable">Parent LNS network variable object</param>
    ''' <returns>Boolean, True when successfull</returns>
    Public Function GetObject(ByRef AppDevice As LcaAppDevice, ByRef NetworkVariable As NetworkVariable) As Boolean
        Dim interfc As LcaInterface = Nothing
        Dim lmo As LcaLonMarkObject = Nothing
        Dim lmos As LcaLonMarkObjects = Nothing
        Dim nvas As LcaNetworkVariables = Nothing

        'Checks
        lmo = Nothing
        nvas = Nothing
        ' Every False return leaves mnva as it was, because its assignment is the last step in
        ' each Try block.
        If (AppDevice Is Nothing) Or (NetworkVariable Is Nothing) Then Return False
        If Not NetworkVariable.Available Then Return False

        'Ok
        Select Case NetworkVariable.DataPointScope
            Case enmDataPointScope.AppDevice
                Try
                    interfc = AppDevice.Interface
                    nvas = interfc.NetworkVariables
                    mnva = nvas.ItemByIndex(NetworkVariable.NetworkVariableIndex)
                Catch ex As Exception
                    Return False
                End Try
            Case enmDataPointScope.LonMarkObject
                Try
                    interfc = AppDevice.Interface
                    lmos = interfc.LonMarkObjects
                    lmo = lmos.ItemByIndex(NetworkVariable.LonMarkObjectIndex)
                    nvas = lmo.NetworkVariables
                    ' Inside a LonMark object the index is shifted by one: NetworkVariableIndex 0
                    ' selects item 1 of the object's collection. Application scope uses the index
                    ' unchanged.
                    mnva = nvas.ItemByIndex(NetworkVariable.NetworkVariableIndex + 1)
                Catch ex As Exception
                    Return False
                End Try
        End Select
        ' A scope matching neither case still returns True without setting mnva.
        Return True
    End Function

    ''' <summary>
    ''' UpdateRequired
    ''' </summary>
    ''' <value>Boolean, set new SNVT id</value>
    Public ReadOnly Property UpdateRequired As Boolean
        Get
            Return (Not (SnvtId = mshtSnvtIdPending))
        End Get
    End Property

    ''' <summary>
    ''' Network variable SNVT id
    ''' </summary>
    Public ReadOnly Property SnvtId As Short
        Get
            If Not Me.NetworkVariable Is Nothing Then
                Return Me.NetworkVariable.SnvtId
            Else
                ' -1 marks a missing variable, and UpdateRequired then compares -1 with the
                ' pending id.
                Return -1
            End If
        End Get
    End Property

    ''' <summary>
    ''' Network variable SNVT id, pending
    ''' </summary>
    Public Property SnvtIdPending As Short
        Get
            Return mshtSnvtIdPending
        End Get
        Set(value As Short)
            mshtSnvtIdPending = value
        End Set
    End Property

    ''' <summary>
    ''' Write SnvtId, set new SNVT id
    ''' </summary>
    ''' <param name="WhenChangedOnly">Only when changed</param>
    ''' <param name="WhenCheckedOnly">Only when checked</param>
    Public Sub WriteSnvtId(WhenChangedOnly As Boolean, WhenCheckedOnly As Boolean)
        Dim doit As Boolean = False

        'Select
        If Not Available Then Return
        ' With both flags False the write always happens. Each True flag adds its own condition,
        ' and both together require a changed and checked variable.
        If (Not WhenChangedOnly) And (Not WhenCheckedOnly) Then
            doit = True
        ElseIf (Not WhenChangedOnly) And WhenCheckedOnly Then
            doit = Checked
        ElseIf WhenChangedOnly And (Not WhenCheckedOnly) Then
            doit = UpdateRequired
        ElseIf WhenChangedOnly And WhenCheckedOnly Then
            doit = UpdateRequired And Checked
        End If
        ' The attempt is logged before the write, so a failed write leaves two entries: the
        ' attempt and the error.
        If doit Then
            'Do it
            mlmo.Device.Log(String.Format(mlmo.Device.NetworkVariableWriteString, _
                            Me.NetworkVariable.Name, CStr(SnvtIdPending)), True, False)
            Try
                Me.NetworkVariable.SnvtId = SnvtIdPending
                ' Reading back what the variable now holds makes the pending id equal the current
                ' one, so UpdateRequired turns False after a successful write.
                SnvtIdPending = Me.NetworkVariable.SnvtId
            Catch ex As Exception
                ' The pending id is left unchanged on failure, so a later changed-only write tries
                ' again.
                mlmo.Device.Log(String.Format(mlmo.Device.NetworkVariableWriteErrorString, _
                                Me.NetworkVariable.Name), True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies network variable checked flag from the original UI object to the new working object
    ''' </summary>
    ''' <param name="orgObject">Original UI object</param>
    Public Sub CopyNetworkVariableCheckedFlag(ByRef orgObject As LnsNetworkVariable)

        'Checks
        If Not (Me.Available And orgObject.Available) Then Return

        'Copy
        Me.Checked = orgObject.Checked
    End Sub

End Class
