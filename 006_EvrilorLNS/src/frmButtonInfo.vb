''' <summary>
''' Picture of the button layout, opened from ctlThanosKey. Like frmWRF07ButtonInfo, the code-behind holds
''' no logic; the designer half loads the picture from the form's resources.
''' </summary>
Public Class frmButtonInfo
End Class
