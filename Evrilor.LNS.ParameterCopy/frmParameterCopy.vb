' Provides a window where the user ticks entries in a parameter tree and a device tree, then
' raises StartProcess carrying both trees so an outside handler can do the work. Meanwhile it
' reports progress through Log. User checks cascade down to child nodes through
' CheckAllChildNodes, and the All and Reset buttons use the same recursion. Window size, location,
' state and splitter position are saved to My.Settings on closing and restored on load, clamped to
' the current screen's working area.
Imports System.Windows.Forms
Public Class frmParameterCopy

#Region " Inits "

    ''' <summary>
    ''' The handler receives the live TreeView controls, so it reads the current check states itself
    ''' after the button is pressed.
    ''' </summary>
    Public Event StartProcess(ByVal sender As Object, ByVal e As StartProcessEventArgs)

#End Region

#Region "Subs"
    ''' <summary>
    ''' Sets the selection colour before appending so that only the new text takes it. No line break
    ''' is added, so callers must include their own. Refresh repaints at once, so messages show
    ''' while a long task keeps the UI thread busy.
    ''' </summary>
    Public Sub Log(ByVal text As String, ByVal warning As Boolean)
        If warning Then
            Me.rtbLog.SelectionColor = Color.DarkRed
        Else
            Me.rtbLog.SelectionColor = SystemColors.WindowText
        End If
        Me.rtbLog.AppendText(text)
        Me.rtbLog.ScrollToCaret()
        Me.rtbLog.Refresh()
    End Sub
#End Region

#Region " Events "
    Private Sub tvwDevice_AfterCheck(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvwDevice.AfterCheck
        ' Programmatic changes to Checked arrive with Action Unknown, so the recursive updates
        ' made by CheckAllChildNodes don't re-enter this handler and cascade again.
        If e.Action <> TreeViewAction.Unknown Then
            If e.Node.Nodes.Count > 0 Then
                Me.CheckAllChildNodes(e.Node, e.Node.Checked)
            End If
        End If
    End Sub
    Private Sub tvwParameter_AfterCheck(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvwParameter.AfterCheck
        If e.Action <> TreeViewAction.Unknown Then
            If e.Node.Nodes.Count > 0 Then
                Me.CheckAllChildNodes(e.Node, e.Node.Checked)
            End If
        End If
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Depth-first recursion that sets every descendant of parentNode, not parentNode itself, to
    ''' the given state. Callers set the parent first.
    ''' </summary>
    Private Sub CheckAllChildNodes(ByVal parentNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim nodo As TreeNode
        For Each nodo In parentNode.Nodes
            nodo.Checked = nodeChecked
            If nodo.Nodes.Count > 0 Then
                CheckAllChildNodes(nodo, nodeChecked)
            End If
        Next nodo
    End Sub
#End Region


#Region " Buttons "
    ''' <summary>
    ''' Works from the first root node of the parameter tree, marking it and all its descendants.
    ''' </summary>
    Private Sub btnParameterAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParameterAll.Click
        Dim Checked As Boolean = True
        With Me.tvwParameter.Nodes
            If .Count > 0 Then
                .Item(0).Checked = Checked
                If .Item(0).Nodes.Count > 0 Then
                    Me.CheckAllChildNodes(.Item(0), Checked)
                End If
            End If
        End With
    End Sub
    Private Sub btnParameterReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParameterReset.Click
        Dim Checked As Boolean = False
        With Me.tvwParameter.Nodes
            If .Count > 0 Then
                .Item(0).Checked = Checked
                If .Item(0).Nodes.Count > 0 Then
                    Me.CheckAllChildNodes(.Item(0), Checked)
                End If
            End If
        End With
    End Sub
    Private Sub btnDeviceAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeviceAll.Click
        Dim Checked As Boolean = True
        Dim nodo As TreeNode = Nothing
        ' Unlike the parameter buttons, these walk every root node. They start at the first root
        ' and follow NextNode until it returns Nothing. With roots A, B and C, the order is A and
        ' its subtree, then B, then C, then the loop ends.
        With Me.tvwDevice.Nodes
            If .Count > 0 Then
                nodo = .Item(0)
                nodo.Checked = Checked
                If nodo.Nodes.Count > 0 Then
                    Me.CheckAllChildNodes(nodo, Checked)
                End If
                While Not nodo Is Nothing
                    nodo = nodo.NextNode
                    If Not nodo Is Nothing Then
                        nodo.Checked = Checked
                        If nodo.Nodes.Count > 0 Then
                            Me.CheckAllChildNodes(nodo, Checked)
                        End If
                    End If
                End While
            End If
        End With
    End Sub
    Private Sub btnDeviceReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeviceReset.Click
        Dim Checked As Boolean = False
        Dim nodo As TreeNode = Nothing
        With Me.tvwDevice.Nodes
            If .Count > 0 Then
                nodo = .Item(0)
                nodo.Checked = Checked
                If nodo.Nodes.Count > 0 Then
                    Me.CheckAllChildNodes(nodo, Checked)
                End If
                While Not nodo Is Nothing
                    nodo = nodo.NextNode
                    If Not nodo Is Nothing Then
                        nodo.Checked = Checked
                        If nodo.Nodes.Count > 0 Then
                            Me.CheckAllChildNodes(nodo, Checked)
                        End If
                    End If
                End While
            End If
        End With
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnStartProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartProcess.Click
        ' Reached each time the button is clicked, so the event can fire repeatedly while the form
        ' stays open.
        RaiseEvent StartProcess(Me, New StartProcessEventArgs(Me.tvwParameter, Me.tvwDevice))
    End Sub

#End Region

#Region " Form Event "
    Private Sub frmParameterCopy_FormClosing(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.FormClosingEventArgs) _
            Handles Me.FormClosing

        ' save the size and location of the window
        Select Case Me.WindowState

            ' Size and location are stored only in the normal state, because maximized or
            ' minimized bounds are not the ones to restore.
            Case FormWindowState.Normal
                ' save the size and location only if the window is in the normal state
                My.Settings.frmParameterCopy_Size = Me.Size
                My.Settings.frmParameterCopy_Location = Me.Location
                My.Settings.frmParameterCopy_WindowState = Me.WindowState

            Case FormWindowState.Maximized
                ' save the Maximized state
                My.Settings.frmParameterCopy_WindowState = Me.WindowState

            ' A minimized state is stored as Normal, so the next load never opens the window
            ' minimized.
            Case FormWindowState.Minimized
                ' save the normal state
                My.Settings.frmParameterCopy_WindowState = FormWindowState.Normal

        End Select
        ' The splitter position is saved whatever the window state.
        My.Settings.frmParameterCopy_SplitterDistance = spc.SplitterDistance
        My.Settings.Save()

    End Sub


    Private Sub frmParameterCopy_Load(ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmSize As New Size
        Dim frmLocation As Point
        Dim currentScreen As Screen

        currentScreen = My.Computer.Screen
        frmSize = My.Settings.frmParameterCopy_Size

        'the following if is required for the case there was a change of screen resolution
        If frmSize.Width > currentScreen.WorkingArea.Size.Width Then
            frmSize.Width = currentScreen.WorkingArea.Size.Width
        End If

        If frmSize.Height > currentScreen.WorkingArea.Size.Height Then
            frmSize.Height = currentScreen.WorkingArea.Size.Height
        End If
        frmLocation = My.Settings.frmParameterCopy_Location


        If frmLocation.X < 0 Then
            frmLocation.X = 0
        End If

        If frmLocation.Y < 0 Then
            frmLocation.Y = 0
        End If


        ' A window that would run past the right or bottom edge is moved back. Continuing the
        ' example, a saved X of 200 gives 200+1280 > 1280, so X becomes 0.
        If frmLocation.X + frmSize.Width > currentScreen.WorkingArea.Size.Width Then
            frmLocation.X = currentScreen.WorkingArea.Size.Width - frmSize.Width
        End If

        If frmLocation.Y + frmSize.Height > currentScreen.WorkingArea.Size.Height Then
            frmLocation.Y = currentScreen.WorkingArea.Size.Height - frmSize.Height
        End If

        'set the size and location
        Me.Size = frmSize
        Me.Location = frmLocation

        If My.Settings.frmParameterCopy_WindowState <> FormWindowState.Minimized Then
            ' set the window state only if not minimized
            Me.WindowState = My.Settings.frmParameterCopy_WindowState
        Else
            ' normal state at least
            Me.WindowState = FormWindowState.Normal
        End If
        Try
            ' Assigning a distance that doesn't fit the splitter's current size throws. The
            ' exception is caught, so loading continues with the splitter where it already was.
            spc.SplitterDistance = My.Settings.frmParameterCopy_SplitterDistance
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
