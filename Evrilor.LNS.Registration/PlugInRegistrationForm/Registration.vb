' Wraps a RegistrationForm dialog. It creates one form per instance, shows it modally, and exposes
' the form and its tooltip. It also forwards the form's Registration event to its own subscribers
' unchanged, so callers never handle the form's events directly.
Imports System.Windows.Forms

Namespace PlugInRegistrationForm

    Public Class Registration

        Private WithEvents mfrmRegistration As RegistrationForm
        Public Event Registration(ByVal sender As Object, ByVal e As Evrilor.LNS.RegistrationEventArgs)

        Public Function Display() As Integer
            ' Preselects index 0, which the form's buttons map to COM registration; setting it
            ' fails if the list holds no items.
            Me.mfrmRegistration.cboRegistration.SelectedIndex = 0
            Me.mfrmRegistration.ShowDialog()
            Return 0
        End Function

        Public ReadOnly Property RegistrationForm() As System.Windows.Forms.Form
            Get
                Return Me.mfrmRegistration
            End Get
        End Property

        Public ReadOnly Property ToolTipControl() As System.Windows.Forms.ToolTip
            Get
                Return mfrmRegistration.ToolTip1
            End Get
        End Property

        Public Sub New()
            Me.mfrmRegistration = New RegistrationForm()
        End Sub

        Private Sub mfrmRegistration_Registration(ByVal sender As Object, ByVal e As Evrilor.LNS.RegistrationEventArgs) Handles mfrmRegistration.Registration
            RaiseEvent Registration(sender, e)
        End Sub

    End Class

End Namespace
