Imports System.Windows.Forms
Imports Echelon.LNS.Interop

''' <summary>
''' Wraps frmParameterCopy: shows the caller's Container tree of parameters and the system's devices
''' of the same program id, and on Start asks the caller to check each parameter and to copy to each
''' checked device.
''' </summary>
Public Class LnsParameterCopyDialog

    Private WithEvents mfrmParameterCopy As frmParameterCopy
    ''' <summary>
    ''' Only the system is read (for its devices); the object server and network are taken as the
    ''' caller's dialog holds them.
    ''' </summary>
    Private mlnsSystem As LcaSystem
    Private mobjContainer As Container = Nothing
    Private mstrProgramId As String = Nothing
    Private mintDeviceHandle As Integer = 0
    Private mstrMessage01 As String = Nothing
    Private mstrMessage02 As String = Nothing
    Private mstrMessage03 As String = Nothing
    Private mstrMessage04 As String = Nothing

    Public Event DeviceCopyRequest(ByVal sender As Object, ByVal e As DeviceCopyRequestEventArgs)
    Public Event ParameterCheckRequest(ByVal sender As Object, ByVal e As ParameterCheckRequestEventArgs)
    Public Event ParameterCopyProcessStart(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event ParameterCopyProcessEnd(ByVal sender As Object, ByVal e As System.EventArgs)

    Public ReadOnly Property Form() As System.Windows.Forms.Form
        Get
            Return mfrmParameterCopy
        End Get
    End Property

    ''' <summary>Shown when Start finds no checked parameter.</summary>
    Public Property Message01() As String
        Get
            Return mstrMessage01
        End Get
        Set(ByVal value As String)
            mstrMessage01 = value
        End Set
    End Property

    ''' <summary>Shown when Start finds no checked device.</summary>
    Public Property Message02() As String
        Get
            Return mstrMessage02
        End Get
        Set(ByVal value As String)
            mstrMessage02 = value
        End Set
    End Property

    ''' <summary>Asked (yes/no) before the copy starts.</summary>
    Public Property Message03() As String
        Get
            Return mstrMessage03
        End Get
        Set(ByVal value As String)
            mstrMessage03 = value
        End Set
    End Property

    ''' <summary>Shown when the copy has ended.</summary>
    Public Property Message04() As String
        Get
            Return mstrMessage04
        End Get
        Set(ByVal value As String)
            mstrMessage04 = value
        End Set
    End Property

    ''' <summary>Only devices with this program id are offered as copy targets.</summary>
    Public Property ProgramId() As String
        Get
            Return mstrProgramId
        End Get
        Set(ByVal value As String)
            mstrProgramId = value
        End Set
    End Property

    ''' <summary>The source device, which is left out of the copy targets.</summary>
    Public Property DeviceHandle() As Integer
        Get
            Return mintDeviceHandle
        End Get
        Set(ByVal value As Integer)
            mintDeviceHandle = value
        End Set
    End Property

    Public Property Container() As Container
        Get
            Return mobjContainer
        End Get
        Set(ByVal value As Container)
            mobjContainer = value
        End Set
    End Property

    Public Sub New(ByVal lnsObjectServer As LcaObjectServer, ByVal lnsNetwork As LcaNetwork, ByVal lnsSystem As LcaSystem)
        mlnsSystem = lnsSystem
        mfrmParameterCopy = New frmParameterCopy()
    End Sub

    ''' <summary>
    ''' Fills both trees (parameters from Container, devices from the system) and shows the window.
    ''' </summary>
    Public Function ShowDialog() As DialogResult
        Dim lnsSubsystem As LcaSubsystem

        With mfrmParameterCopy
            .tvwParameter.Nodes.Clear()
            If mobjContainer IsNot Nothing Then
                .tvwParameter.Nodes.Add(CreateParameterNode(mobjContainer))
                .tvwParameter.Nodes.Item(0).Expand()
            End If
            .tvwDevice.Nodes.Clear()
            For Each lnsSubsystem In mlnsSystem.Subsystems
                AddSubsystemNode(.tvwDevice.Nodes, lnsSubsystem)
            Next
            .tvwDevice.ExpandAll()
            .lblProgress.Text = ""
            Return .ShowDialog()
        End With
    End Function

    ''' <summary>
    ''' Writes one line to the window's log.
    ''' </summary>
    Public Sub Log(ByVal text As String, ByVal warning As Boolean)
        mfrmParameterCopy.Log(text + vbCrLf, warning)
    End Sub

    ''' <summary>
    ''' One node per container and parameter, each tagged with its Container or Parameter and
    ''' checked as that entry is.
    ''' </summary>
    Private Function CreateParameterNode(ByVal objContainer As Container) As TreeNode
        Dim tvnNode As New TreeNode(objContainer.Text)
        Dim tvnParameter As TreeNode
        Dim objChild As Container
        Dim objParameter As Parameter

        Select Case objContainer.Type
            Case ContainerType.Device
                tvnNode.ImageKey = "Device"
            Case ContainerType.LonMarkObject
                tvnNode.ImageKey = "LonMarkObject"
            Case Else
                tvnNode.ImageKey = "Folder"
        End Select
        tvnNode.SelectedImageKey = tvnNode.ImageKey
        tvnNode.Tag = objContainer
        tvnNode.Checked = objContainer.Checked

        For Each objChild In objContainer.Containers
            tvnNode.Nodes.Add(CreateParameterNode(objChild))
        Next
        For Each objParameter In objContainer.Parameters
            tvnParameter = tvnNode.Nodes.Add(objParameter.Name, objParameter.Text, "Parameter", "Parameter")
            tvnParameter.Tag = objParameter
            tvnParameter.Checked = objParameter.Checked
        Next

        Return tvnNode
    End Function

    ''' <summary>
    ''' Adds a folder for the subsystem holding its subsystems and its devices of ProgramId, the
    ''' source device left out. Folders without such a device are not added.
    ''' </summary>
    Private Sub AddSubsystemNode(ByVal nodes As TreeNodeCollection, ByVal lnsSubsystem As LcaSubsystem)
        Dim tvnNode As New TreeNode(lnsSubsystem.Name)
        Dim lnsChild As LcaSubsystem
        Dim lnsAppDevice As LcaAppDevice

        tvnNode.ImageKey = "Folder"
        tvnNode.SelectedImageKey = "Folder"
        For Each lnsChild In lnsSubsystem.Subsystems
            AddSubsystemNode(tvnNode.Nodes, lnsChild)
        Next
        For Each lnsAppDevice In lnsSubsystem.AppDevices
            If lnsAppDevice.ProgramId = mstrProgramId AndAlso lnsAppDevice.Handle <> mintDeviceHandle Then
                tvnNode.Nodes.Add(CStr(lnsAppDevice.Handle), lnsAppDevice.Name, "Device", "Device").Tag = lnsAppDevice
            End If
        Next
        If tvnNode.Nodes.Count > 0 Then nodes.Add(tvnNode)
    End Sub

    ''' <summary>
    ''' Hands the node's check state to its entry and asks the caller to apply it to the entry's
    ''' object, for the node and all below it. Returns how many the caller took as valid.
    ''' </summary>
    Private Function RequestParameterChecks(ByVal tvnNode As TreeNode) As Integer
        Dim objParameter As Parameter = CType(tvnNode.Tag, Parameter)
        Dim objTag As Object = objParameter.Tag
        Dim blnChecked As Boolean = tvnNode.Checked
        Dim e As New ParameterCheckRequestEventArgs(objTag, blnChecked)
        Dim tvnChild As TreeNode
        Dim intValid As Integer = 0

        objParameter.Checked = blnChecked
        RaiseEvent ParameterCheckRequest(tvnNode, e)
        If e.Valid Then intValid = 1
        For Each tvnChild In tvnNode.Nodes
            intValid += RequestParameterChecks(tvnChild)
        Next
        Return intValid
    End Function

    Private Sub AddCheckedDevices(ByVal nodes As TreeNodeCollection, ByVal devices As List(Of LcaAppDevice))
        Dim tvnNode As TreeNode

        For Each tvnNode In nodes
            If tvnNode.Checked AndAlso TypeOf tvnNode.Tag Is LcaAppDevice Then devices.Add(CType(tvnNode.Tag, LcaAppDevice))
            AddCheckedDevices(tvnNode.Nodes, devices)
        Next
    End Sub

    ''' <summary>
    ''' Applies the parameter checks, then asks for one copy per checked device, with the progress
    ''' shown in the window.
    ''' </summary>
    Private Sub mfrmParameterCopy_StartProcess(ByVal sender As Object, ByVal e As StartProcessEventArgs) Handles mfrmParameterCopy.StartProcess
        Dim tvnNode As TreeNode
        Dim intParameters As Integer = 0
        Dim lstDevices As New List(Of LcaAppDevice)
        Dim lnsAppDevice As LcaAppDevice

        For Each tvnNode In e.TreeViewParameter.Nodes
            intParameters += RequestParameterChecks(tvnNode)
        Next
        AddCheckedDevices(e.TreeViewDevice.Nodes, lstDevices)

        With mfrmParameterCopy
            If intParameters = 0 Then
                MessageBox.Show(mstrMessage01, .Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If lstDevices.Count = 0 Then
                MessageBox.Show(mstrMessage02, .Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If MessageBox.Show(mstrMessage03, .Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

            .Cursor = Cursors.WaitCursor
            .pgb.Maximum = lstDevices.Count
            .pgb.Value = 0
            RaiseEvent ParameterCopyProcessStart(Me, System.EventArgs.Empty)
            For Each lnsAppDevice In lstDevices
                .lblProgress.Text = lnsAppDevice.Name
                .lblProgress.Refresh()
                RaiseEvent DeviceCopyRequest(Me, New DeviceCopyRequestEventArgs(lnsAppDevice))
                .pgb.Value += 1
            Next
            RaiseEvent ParameterCopyProcessEnd(Me, System.EventArgs.Empty)
            .Cursor = Cursors.Default
            MessageBox.Show(mstrMessage04, .Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End With
    End Sub

End Class
