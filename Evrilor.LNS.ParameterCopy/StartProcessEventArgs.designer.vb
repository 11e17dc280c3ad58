Imports Echelon.LNS.ILnsDialog


Public Class StartProcessEventArgs
    Inherits EventArgs

    Private mtvwParameter As System.Windows.Forms.TreeView
    Private mtvwDevice As System.Windows.Forms.TreeView

    Public Property TreeViewParameter() As System.Windows.Forms.TreeView
        Get
            Return mtvwParameter
        End Get
        Set(ByVal Value As System.Windows.Forms.TreeView)
            mtvwParameter = Value
        End Set
    End Property

    Public Property TreeViewDevice() As System.Windows.Forms.TreeView
        Get
            Return mtvwDevice
        End Get
        Set(ByVal Value As System.Windows.Forms.TreeView)
            mtvwDevice = Value
        End Set
    End Property

    Public Sub New(ByRef treeviewParameter As System.Windows.Forms.TreeView, _
                   ByRef treeviewDevice As System.Windows.Forms.TreeView)
        Me.mtvwParameter = treeviewParameter
        Me.mtvwDevice = treeviewDevice
    End Sub

End Class
