''' <summary>
''' Picture of the button layout, opened from ctlThanosBrarenexKey, ctlThanosBrarenexTempSettings and
''' ctlThanosBrarenexRoomSettings: frmWRF07ButtonInfo's window with the picture from this form's own resources.
''' </summary>
Public Class frmThanosBrarenexButtonInfo
    Inherits frmWRF07ButtonInfo

    Public Sub New()
        pbButtonInfo.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(frmThanosBrarenexButtonInfo)).GetObject("pbButtonInfo.Image"), System.Drawing.Image)
    End Sub
End Class
