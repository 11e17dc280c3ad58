Namespace CyneTra
    Public Class CheckRequiredUpdatesEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Public setter lets event handlers change this after the event is raised.
        ''' </summary>
        Public Property UpdatesRequired() As Boolean

        ''' <summary>
        ''' Ctor. with default updatesRequired value.
        ''' </summary>
        Public Sub New()
            ' UpdatesRequired keeps its default of False until the caller or a handler sets it.
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Ctor. with updates required value.
        ''' </summary>
        ''' <param name="updatesRequired">
        ''' True if updates are required, false if not.
        ''' </param>
        Public Sub New( _
          ByVal updatesRequired As Boolean)

            ' Call MyClass.New.
            MyClass.New()

            ' Set updates required value.
            Me.UpdatesRequired = updatesRequired
        End Sub

    End Class
End Namespace
