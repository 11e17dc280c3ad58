Namespace CyneTra

    ' Signatures of the events frmMain raises for LnsDialog to carry out.
    Public Delegate Sub AboutEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub SaveEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub OpenEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub ParameterCopyEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub CommandParameterReadEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub CommandParameterWriteEventHandler(ByVal sender As Object, ByVal e As CommandParameterWriteEventArgs)
    Public Delegate Sub CommandParameterWriteAllEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub CommandPrintEventHandler(ByVal sender As Object, ByVal e As CommandPrintEventArgs)
    Public Delegate Sub CheckRequiredUpdatesEventHandler(ByVal sender As Object, ByVal e As CheckRequiredUpdatesEventArgs)
    ''' <summary>
    ''' ByRef, so a handler may set e.Cancel and frmMain's closing sees it.
    ''' </summary>
    Public Delegate Sub CommandFormClosingEventHandler(ByVal sender As Object, ByRef e As FormClosingEventArgs)

End Namespace
