''' <summary>
''' The program's shared objects: set up in PlugInFrameworkServer.Main and read by the plug-in
''' object it starts.
''' </summary>
Module modPlugInFrameworkDefinitions
    Public gobjPlugInConfiguration As PlugInConfiguration
    Public gclsLogger As Evrilor.General.Logger
    Public gclsStringFunctions As Evrilor.General.Basic.StringFunctions
    Public gclsLanguage As Evrilor.General.Language
End Module
