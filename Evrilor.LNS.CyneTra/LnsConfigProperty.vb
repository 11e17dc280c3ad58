''' <summary>
''' Wraps one configuration property of a device and the data point used to read and write it.
''' GetObject finds the property through the device interface, keeps the data point, and sets both
''' the current and the pending formatted value from it. Callers then edit FormattedValuePending,
''' and UpdateRequired compares it with the last value read. WriteValue sends the pending text when
''' the change and check filters allow it, logs through the owning object's Device, and reads the
''' value back. Until GetObject has set both LNS objects, Available is False and ReadValue,
''' WriteValue and CopyParameterCheckedFlag do nothing.
''' </summary>
<Serializable()> _
Public Class LnsConfigProperty
    Implements ILNSData

#Region "Declarations"
    ''' <summary>
    ''' The owner, set by the constructor, whose Device does the logging in WriteValue.
    ''' </summary>
    Private mlmo As LnsLonMarkObject = Nothing
    ''' <summary>
    ''' Selection flag that WriteValue checks when WhenCheckedOnly is True; CopyParameterCheckedFlag
    ''' copies it between instances.
    ''' </summary>
    Private mblnChecked As Boolean = False

    'Property Values
    Private mstrFormattedValue As String = Nothing
    ''' <summary>
    ''' Value waiting to be written; after each successful read or write it equals
    ''' mstrFormattedValue, so UpdateRequired is False.
    ''' </summary>
    Private mstrFormattedValuePending As String = Nothing

    'LNS Objects
    Private mcpr As Echelon.LNS.Interop.LcaConfigProperty = Nothing
    ''' <summary>
    ''' Set together with mcpr by GetObject; Available needs both of them.
    ''' </summary>
    Private mdtp As Echelon.LNS.Interop.LcaDataPoint = Nothing

#End Region

#Region "Properties"
    Public Property LonMarkObject() As LnsLonMarkObject
        Get
            ' Creates an object on first access when none is set, so the getter never returns
            ' Nothing.
            If mlmo Is Nothing Then mlmo = New LnsLonMarkObject
            Return mlmo
        End Get
        Set(ByVal value As LnsLonMarkObject)
            mlmo = value
        End Set
    End Property


    Public ReadOnly Property Available() As Boolean
        Get
            Return Not (mcpr Is Nothing Or mdtp Is Nothing)
        End Get
    End Property


    Public Property Checked() As Boolean
        Get
            Return mblnChecked
        End Get
        Set(ByVal value As Boolean)
            mblnChecked = value
        End Set
    End Property


    Public ReadOnly Property UpdateRequired() As Boolean
        Get
            ' Compares the last value read with the pending edit; any difference means WriteValue
            ' has something to send when WhenChangedOnly is True.
            Return Not (mstrFormattedValue = mstrFormattedValuePending)
        End Get
    End Property


    Public Property FormattedValue() As String
        Get
            Return mstrFormattedValue
        End Get
        Set(ByVal value As String)
            mstrFormattedValue = value
        End Set
    End Property


    Public Property FormattedValuePending() As String
        Get
            Return mstrFormattedValuePending
        End Get
        Set(ByVal value As String)
            mstrFormattedValuePending = value
        End Set
    End Property


    Public Property ConfigProperty() As Echelon.LNS.Interop.LcaConfigProperty
        Get
            Return mcpr
        End Get
        Set(ByVal value As Echelon.LNS.Interop.LcaConfigProperty)
            mcpr = value
        End Set
    End Property
    Public Property DataPoint() As Echelon.LNS.Interop.LcaDataPoint
        Get
            Return mdtp
        End Get
        Set(ByVal value As Echelon.LNS.Interop.LcaDataPoint)
            mdtp = value
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' Returns True only after mcpr, mdtp and both strings are set; any failed lookup or Nothing
    ''' collection returns False, and mcpr may already hold a new value when GetDataPoint fails.
    ''' </summary>
    Public Function GetObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, _
                              ByRef ConfigurationProperty As ConfigurationProperty) As Boolean

        Dim interfc As Echelon.LNS.Interop.LcaInterface = Nothing
        Dim lmo As Echelon.LNS.Interop.LcaLonMarkObject = Nothing
        Dim lmos As Echelon.LNS.Interop.LcaLonMarkObjects = Nothing
        Dim nv As Echelon.LNS.Interop.LcaNetworkVariable = Nothing
        Dim nvs As Echelon.LNS.Interop.LcaNetworkVariables = Nothing


        Dim cps As Echelon.LNS.Interop.LcaConfigProperties = Nothing

        If Not AppDevice Is Nothing And Not ConfigurationProperty Is Nothing Then
            If ConfigurationProperty.Available Then
                ' The scope picks which ConfigProperties collection to search; for a scope with no
                ' Case here, cps stays Nothing and the check below returns False.
                Select Case ConfigurationProperty.DataPointScope
                    Case enmDataPointScope.AppDevice
                        Try
                            interfc = AppDevice.Interface
                            cps = interfc.ConfigProperties
                        Catch ex As Exception
                            Return False
                        End Try
                    Case enmDataPointScope.LonMarkObject
                        Try
                            interfc = AppDevice.Interface
                            lmos = interfc.LonMarkObjects
                            lmo = lmos.ItemByIndex(ConfigurationProperty.LonMarkObjectIndex)
                            cps = lmo.ConfigProperties
                        Catch ex As Exception
                            Return False
                        End Try
                    Case enmDataPointScope.NetworkVariable
                        Try
                            interfc = AppDevice.Interface

                            ' A negative object index means the variable belongs directly to the
                            ' interface; inside an object the index is shifted, e.g. 2 becomes
                            ' item 3, while the interface lookup uses it unchanged.
                            If ConfigurationProperty.LonMarkObjectIndex >= 0 Then
                                lmos = interfc.LonMarkObjects
                                lmo = lmos.ItemByIndex(ConfigurationProperty.LonMarkObjectIndex)
                                nvs = lmo.NetworkVariables
                                nv = nvs.ItemByIndex(ConfigurationProperty.NetworkVariableIndex + 1)
                            Else
                                nvs = interfc.NetworkVariables
                                nv = nvs.ItemByIndex(ConfigurationProperty.NetworkVariableIndex)
                            End If

                            cps = nv.ConfigProperties
                        Catch ex As Exception
                            Return False
                        End Try
                End Select

                If Not cps Is Nothing Then
                    Try
                        ' The stored index is shifted by one before lookup, e.g. 0 fetches
                        ' Item(1).
                        mcpr = cps.Item(ConfigurationProperty.ConfigurationPropertyIndex + 1)
                    Catch ex As Exception
                        Return False
                    End Try
                    If Not mcpr Is Nothing Then
                        Try
                            ' The element index chooses the element of the property; the second
                            ' argument is always passed as 0.
                            mdtp = mcpr.GetDataPoint(ConfigurationProperty.ConfigurationPropertyElementIndex, 0)
                            mstrFormattedValue = mdtp.FormattedValue
                            ' Matching the pending value to the value just read makes
                            ' UpdateRequired False until a caller edits it.
                            mstrFormattedValuePending = mstrFormattedValue
                        Catch ex As Exception
                            Return False
                        End Try
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If

        Return True

    End Function

    Public Sub ReadValue()
        If Available Then
            Try
                ' If the read throws, the error is ignored and both strings keep their earlier
                ' values.
                mstrFormattedValue = mdtp.FormattedValue
                mstrFormattedValuePending = mstrFormattedValue
            Catch ex As Exception

            End Try
        End If
    End Sub

    Public Sub WriteValue(ByVal WhenChangedOnly As Boolean,
                          ByVal WhenCheckedOnly As Boolean)

        Dim boolWriteRequired As Boolean = False

        If Available Then
            ' Neither flag set writes every time; WhenCheckedOnly alone needs Checked;
            ' WhenChangedOnly alone needs UpdateRequired; both flags need both conditions.
            If Not WhenChangedOnly And Not WhenCheckedOnly Then
                boolWriteRequired = True
            ElseIf Not WhenChangedOnly And WhenCheckedOnly Then
                boolWriteRequired = Checked
            ElseIf WhenChangedOnly And Not WhenCheckedOnly Then
                boolWriteRequired = UpdateRequired
            ElseIf WhenChangedOnly And WhenCheckedOnly Then
                boolWriteRequired = (UpdateRequired And Checked)
            End If

            If boolWriteRequired = True Then
                'Write Value to Device
                mlmo.Device.Log(String.Format(mlmo.Device.ParameterWriteString, ConfigProperty.Name, FormattedValuePending), True, False)
                Try
                    ' A failed write is only logged; the readback below still runs, so the cached
                    ' value shows what the data point now holds.
                    mdtp.FormattedValue = FormattedValuePending
                Catch ex As Exception
                    mlmo.Device.Log(String.Format(mlmo.Device.ParameterWriteErrorString, ConfigProperty.Name), True, True)
                End Try

                Try
                    mstrFormattedValue = mdtp.FormattedValue
                Catch ex As Exception
                    mlmo.Device.Log(String.Format(mlmo.Device.ParameterWriteErrorString, ConfigProperty.Name), True, True)
                End Try

                Try
                    ' Resetting the pending value to the value read back drops any edit the device
                    ' did not keep.
                    mstrFormattedValuePending = mstrFormattedValue
                Catch ex As Exception
                    mlmo.Device.Log(String.Format(mlmo.Device.ParameterWriteErrorString, ConfigProperty.Name), True, True)
                End Try
            End If
        End If
    End Sub

    Public Sub CopyParameterCheckedFlag(ByRef orgObject As LnsConfigProperty)
        ' Copies the flag only when both instances are bound, e.g. to carry a selection over to a
        ' newly loaded copy of the same property.
        If Available And orgObject.Available Then
            Checked = orgObject.Checked
        End If
    End Sub

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Only stores the reference; the caller's variable is not changed even though it is passed
    ''' ByRef.
    ''' </summary>
    Public Sub New(ByRef lonMarkObject As LnsLonMarkObject)
        mlmo = lonMarkObject
    End Sub

#End Region

End Class
