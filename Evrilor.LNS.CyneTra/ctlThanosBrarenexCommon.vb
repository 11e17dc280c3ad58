''' <summary>
''' "Allgemein" page of a Thanos Brarenex device: the same node object values and monitoring as
''' the Thanos page. Its texts are read under its own name.
''' </summary>
Friend Class ctlThanosBrarenexCommon
    Inherits ctlThanosCommon

    Public Sub New(ByRef mainForm As CyneTra.frmMain)
        MyBase.New(mainForm)
    End Sub

End Class
