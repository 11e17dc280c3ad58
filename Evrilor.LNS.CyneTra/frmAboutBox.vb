Namespace Global.Evrilor.General.Dialogs

    ''' <summary>
    ''' The window behind AboutBox. pnlTop holds everything but the close button.
    ''' </summary>
    Public Class frmAboutBox

        Public Property Url() As String

        ''' <summary>
        ''' Opens Url with the system's handler; a missing or unknown address is shown as a message.
        ''' </summary>
        Private Sub lnkUrl_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkUrl.LinkClicked
            Try
                Process.Start(Url)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End Sub

    End Class

End Namespace
