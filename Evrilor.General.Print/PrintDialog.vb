''' <summary>Displays a preview of a print for a C1Report</summary>
Public Class PrintDialog
	Private mobjDeviceInformation As DeviceInformation

	''' <summary>Gets or sets DeviceInformation</summary>
	''' <value>DeviceInformation object</value>
	Public Property DeviceInformation() As DeviceInformation
		Get
            ' The object is created on first read, so the getter never returns Nothing, even after
            ' Nothing was assigned.
            If mobjDeviceInformation Is Nothing Then mobjDeviceInformation = New DeviceInformation
            Return mobjDeviceInformation
        End Get
		Set(ByVal Value As DeviceInformation)
            mobjDeviceInformation = Value
        End Set
	End Property

	''' <summary>Shows the print preview of a C1Report</summary>
	''' <remarks><PA>mainForm=Form to get an icon;Form
	'''<br>language=Language object;Language</remarks>
    Public Sub Preview(ByRef mainForm As System.Windows.Forms.Form, ByRef language As Language)
		'-- local variables
		Dim frmPreview As frmPreview = Nothing
		'-- initialize
        If Not mobjDeviceInformation Is Nothing And Not language Is Nothing Then
            ' This checks the field rather than the property, so no preview opens unless
            ' DeviceInformation was assigned or read earlier.
            frmPreview = New frmPreview(mobjDeviceInformation)
            frmPreview.ShowPreview(mainForm, language)
        End If
	End Sub

End Class
