Imports System.Windows.Forms
Imports Echelon.Lns.Smartserver.Configserver.NodeObject


Partial Friend Class ctlThanosKey
    Inherits UserControl


#Region "Device-Read"
    ''' <summary>
    ''' Reads all fourteen input configuration values from the device node before the panel is
    ''' refreshed.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        Dim objNV As LnsNodeObject = objDevice.NodeObject
        objNV.UCPTdiConfig0.ReadValue()
        objNV.UCPTdiConfig1.ReadValue()
        objNV.UCPTdiConfig2.ReadValue()
        objNV.UCPTdiConfig3.ReadValue()
        objNV.UCPTdiConfig4.ReadValue()
        objNV.UCPTdiConfig5.ReadValue()
        objNV.UCPTdiConfig6.ReadValue()
        objNV.UCPTdiConfig7.ReadValue()
        objNV.UCPTdiConfig8.ReadValue()
        objNV.UCPTdiConfig9.ReadValue()
        objNV.UCPTdiConfig10.ReadValue()
        objNV.UCPTdiConfig11.ReadValue()
        objNV.UCPTdiConfig12.ReadValue()
        objNV.UCPTdiConfig13.ReadValue()

        ' This runs only after every read has returned, so the controls are filled from the values
        ' just read.
        Me.UpdateControls(objDevice, False)

        objNV = Nothing
    End Sub
#End Region

End Class
