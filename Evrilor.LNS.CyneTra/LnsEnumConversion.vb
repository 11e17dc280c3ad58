Option Strict On
Option Explicit On

Imports Evrilor.LNS.Interop

''' <summary>
''' Turns the values the LNS host reports into the project's own enums.
''' </summary>
Public Class LnsEnumConversion

    ''' <summary>
    ''' LcaSystem.MgmtMode and OnSystemMgmtModeChange report the mode as a number: 0 on-net, 1
    ''' off-net.
    ''' </summary>
    Public Shared Function ConvertMgmtMode(ByVal mgmtMode As Integer) As LnsConstMgmtModes
        Return CType(mgmtMode, LnsConstMgmtModes)
    End Function

End Class
