''' <summary>
''' Picture of the button layout, opened from ctlThanosKey: frmWRF07ButtonInfo's window with the picture
''' from this form's own resources.
''' </summary>
Public Class frmButtonInfo
    Inherits frmWRF07ButtonInfo

    Public Sub New()
        pbButtonInfo.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(frmButtonInfo)).GetObject("pbButtonInfo.Image"), System.Drawing.Image)
    End Sub
End Class
