''' <summary>
''' Marks the device data (LnsController, LnsConfigProperty) that a parameter copy entry carries
''' as its tag.
''' </summary>
Public Interface ILNSData
End Interface
