''' <summary>
''' Carries a plug-in registration request and raises it from a dialog. Each click on the register
''' or unregister button reads the combo box's selected index. Index 0 becomes the COM type and 1
''' the LNS type, paired with that button's action, and the request is raised as Registration with
''' the form as sender. Any other index, including -1 when nothing is selected, raises nothing. The
''' event args are built once per click and stay settable, so one handler can change what later
''' handlers see.
''' </summary>
Public Class RegistrationEventArgs

    Inherits System.EventArgs

    ''' <summary>
    ''' Values are fixed at 0 and 1, the same as the combo box indexes the button handlers map to
    ''' them.
    ''' </summary>
    Public Enum enmLnsPlugInRegistrationType
        LnsPlugInRegistrationCOM = 0
        LnsPlugInRegistrationLNS = 1
    End Enum

    Public Enum enmLnsPlugInRegistrationAction
        LnsPlugInRegistrationActionRegister = 0
        LnsPlugInRegistrationActionUnregister = 1
    End Enum

    Private mlngRegistrationType As enmLnsPlugInRegistrationType
    Private mlngRegistrationAction As enmLnsPlugInRegistrationAction

    Public Property RegistrationType() As enmLnsPlugInRegistrationType
        Get
            Return mlngRegistrationType
        End Get
        Set(ByVal NewValue As enmLnsPlugInRegistrationType)
            mlngRegistrationType = NewValue
        End Set
    End Property

    Public Property RegistrationAction() As enmLnsPlugInRegistrationAction
        Get
            Return mlngRegistrationAction
        End Get
        Set(ByVal NewValue As enmLnsPlugInRegistrationAction)
            mlngRegistrationAction = NewValue
        End Set

    End Property

    ''' <summary>
    ''' The form sets both values only through this constructor; nothing is validated, so any
    ''' integer cast to the enums is kept as given.
    ''' </summary>
    Public Sub New(ByVal registrationType As enmLnsPlugInRegistrationType, ByVal registrationAction As enmLnsPlugInRegistrationAction)
        mlngRegistrationType = registrationType
        mlngRegistrationAction = registrationAction
    End Sub

End Class

Public Class RegistrationForm

    Public Event Registration(ByVal sender As Object, ByVal e As RegistrationEventArgs)
    Friend ReadOnly Property ToolTipControl() As System.Windows.Forms.ToolTip
        Get
            Return ToolTip1
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click

        Select Case Me.cboRegistration.SelectedIndex
            Case 0
                RaiseEvent Registration(Me, New RegistrationEventArgs(RegistrationEventArgs.enmLnsPlugInRegistrationType.LnsPlugInRegistrationCOM, RegistrationEventArgs.enmLnsPlugInRegistrationAction.LnsPlugInRegistrationActionRegister))
            Case 1
                RaiseEvent Registration(Me, New RegistrationEventArgs(RegistrationEventArgs.enmLnsPlugInRegistrationType.LnsPlugInRegistrationLNS, RegistrationEventArgs.enmLnsPlugInRegistrationAction.LnsPlugInRegistrationActionRegister))
        End Select

    End Sub

    Private Sub btnUnregister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnregister.Click

        ' Uses the same index-to-type mapping as the register button; only the action differs.
        Select Case Me.cboRegistration.SelectedIndex
            Case 0
                RaiseEvent Registration(Me, New RegistrationEventArgs(RegistrationEventArgs.enmLnsPlugInRegistrationType.LnsPlugInRegistrationCOM, RegistrationEventArgs.enmLnsPlugInRegistrationAction.LnsPlugInRegistrationActionUnregister))
            Case 1
                RaiseEvent Registration(Me, New RegistrationEventArgs(RegistrationEventArgs.enmLnsPlugInRegistrationType.LnsPlugInRegistrationLNS, RegistrationEventArgs.enmLnsPlugInRegistrationAction.LnsPlugInRegistrationActionUnregister))
        End Select

    End Sub

End Class
