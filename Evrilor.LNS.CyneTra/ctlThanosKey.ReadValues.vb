' ReadValues calls ReadValue on the device's node object for UCPTdiConfig0 through UCPTdiConfig13,
' in that order, and then passes the device and False to UpdateControls.
Imports System.Windows.Forms
Imports Echelon.Lns.Smartserver.Configserver.NodeObject


Partial Friend Class ctlThanosKey
    Inherits UserControl


#Region "Device-Read"
    Public Sub ReadValues(ByRef objDevice As Device)
        Dim objNodeObject As LnsNodeObject = objDevice.NodeObject
        ' Each of the fourteen properties is read once, one line per property, so any further
        ' property needs its own line here.
        objNodeObject.UCPTdiConfig0.ReadValue()
        objNodeObject.UCPTdiConfig1.ReadValue()
        objNodeObject.UCPTdiConfig2.ReadValue()
        objNodeObject.UCPTdiConfig3.ReadValue()
        objNodeObject.UCPTdiConfig4.ReadValue()
        objNodeObject.UCPTdiConfig5.ReadValue()
        objNodeObject.UCPTdiConfig6.ReadValue()
        objNodeObject.UCPTdiConfig7.ReadValue()
        objNodeObject.UCPTdiConfig8.ReadValue()
        objNodeObject.UCPTdiConfig9.ReadValue()
        objNodeObject.UCPTdiConfig10.ReadValue()
        objNodeObject.UCPTdiConfig11.ReadValue()
        objNodeObject.UCPTdiConfig12.ReadValue()
        objNodeObject.UCPTdiConfig13.ReadValue()

        ' This call runs only after every ReadValue call above has returned.
        Me.UpdateControls(objDevice, False)

        objNodeObject = Nothing
    End Sub
#End Region

End Class
