Namespace CyneTra
    Public Class CommandParameterWriteEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Settable after construction, so the value a handler reads may differ from the
        ''' constructor argument.
        ''' </summary>
        Public Property UserQuery() As Boolean

        ''' <summary>
        ''' Ctor. with default userQuery value.
        ''' </summary>
        Public Sub New()
            ' UserQuery keeps its default of False here.
            MyBase.New()
        End Sub

        ' User query.
        Public Sub New( _
          ByVal userQuery As Boolean)

            ' Call MyClass.New.
            MyClass.New()

            ' Set user query value.
            Me.UserQuery = userQuery
        End Sub

    End Class
End Namespace
