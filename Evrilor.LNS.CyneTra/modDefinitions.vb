Option Strict Off
Option Explicit On

Imports System
Imports Echelon.LNS.Plugin.Framework
' Echelon.LNS.Interop.Device
Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.General.Basic
Imports Evrilor.General.Messaging
#If DEBUG Then
Imports Evrilor.Logging
#End If

''' <summary>
''' Shared language objects and helpers for text lookup and device message prefixes. gclsLanguage
''' must be assigned before GetStringResource can return any real text.
''' </summary>
Module modDefinitions

    ' constants:
    Public Const PollInterval As Integer = 500
    ''' <summary>
    ''' A literal rather than a language resource, so it can be shown even when loading the language
    ''' data has failed.
    ''' </summary>
    Public Const gconstrLanguageLoadError As String = "During language data load for this software a fatal error has occured. Please re-install the software " & _
        "to fix this problem. If this problem persists please contact the technical support. The software will be terminated."
    ' general language resource:
    Public gclsLanguage As Language
    Public gclsLanguages As Languages
    ' general string functions:
    Public gobjStrings As Evrilor.General.Basic.StringFunctions
    ''' <summary>
    ''' Looks the key up under the "DorveLio." prefix, so "frmMain.Text" becomes
    ''' "DorveLio.frmMain.Text". The control flag only matters when formatted is True.
    ''' </summary>
    Public Function GetStringResource(ByVal key As String, Optional ByVal formatted As Boolean = False, Optional ByVal control As Boolean = False) As String
        ' retrieves a string from the language resources
        Dim fullKey As String = Nothing
        Dim returnValue As String = Nothing
        fullKey = "DorveLio." & key
        Try
            If formatted Then
                If control Then
                    returnValue = gclsLanguage.Strings.Item(fullKey).FormattedControlText()
                Else
                    returnValue = gclsLanguage.Strings.Item(fullKey).FormattedText()
                End If
            Else
                returnValue = gclsLanguage.Strings.Item(fullKey).Text()
            End If
        Catch objException As System.Exception
            ' Any exception, including the NullReferenceException when gclsLanguage is Nothing,
            ' yields this fixed text instead of reaching the caller.
            returnValue = "Language resource error"
        End Try
        Return returnValue
    End Function
    ''' <summary>
    ''' For a device whose AppDevice handle is 12 this gives "handle: 12 | ". A failing read, such
    ''' as on a Nothing device, gives "handle: unknown | ".
    ''' </summary>
    Public Function GetPrefix(ByVal device As Device) As String
        ' constructs a prefix for device messages
        Dim returnValue As String = Nothing
        Try
            returnValue = "handle: " & device.AppDevice.Handle & " | "
        Catch objException As System.Exception
            returnValue = "handle: unknown" & " | "
        End Try
        Return returnValue
    End Function

End Module
