' Helps plugins register themselves with an LNS object server. It finds the component application
' collection that a plugin command targets, and imports a missing device template from an XIF
' file. It also adds, updates or removes the component application entry for the command.
' GetComponentApps picks the collection from the command's scope and calls AddDeviceTemplate when
' the template for the command's program id is not in the library. AddDeviceTemplate searches
' directories for a matching XIF, runs the LonWorks xif32bin converter and imports the file. All
' user interaction goes out through events: a Dialog handler fills in the LnsMessageBoxEventArgs
' it receives, and the Added/Removed events report each outcome. New names are made unique with
' CreateObjectName, which relies on ObjectExists.
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin
Imports Evrilor.General.Basic
Imports Microsoft.Win32

Public Class LnsFunctions


    '########################################################################################################

    Private mStringFunctions As New StringFunctions
    ''' <summary>
    ''' Shared file helpers; GetFSOFileInfo supplies the directory and pure name of the chosen XIF
    ''' file.
    ''' </summary>
    Private mFileFunctions As New FileFunctions


    '########################################################################################################
    'common Functions

    Public Function CreateObjectName(strName As String, ByRef objLnsCollection As Object, _
                                     Optional strOpenBracket As String = Nothing, Optional strCloseBracket As String = Nothing, _
                                     Optional ByRef objCurrentObject As Object = Nothing) As String

        Dim intNumber As Integer
        Dim strNumber As String
        Dim strTempName As String
        Dim boExists As Boolean

        ' Keeps the base name so each retry appends a fresh counter to it rather than to the
        ' previous attempt. For example, with brackets "(" and ")" and "Pump" already taken, the
        ' tries are "Pump(1)", then "Pump(2)", and so on. Without brackets they are "Pump1",
        ' "Pump2".
        strTempName = strName
        ' Only this first check passes objCurrentObject, so an object being renamed may keep its
        ' own name. Because the parameter is ByRef, a caller's Nothing variable can come back
        ' holding the found object.
        boExists = ObjectExists(objLnsCollection:=objLnsCollection, strName:=strName, objCurrentObject:=objCurrentObject)
        Do While boExists
            intNumber = intNumber + 1
            ' Str puts a leading space before positive numbers, and LTrim removes it so the
            ' counter joins the name directly.
            strNumber = strOpenBracket & LTrim(Str(intNumber)) & strCloseBracket
            strName = strTempName & strNumber
            ' Later checks omit objCurrentObject, so any item with the counted name counts as a
            ' clash.
            boExists = ObjectExists(objLnsCollection:=objLnsCollection, strName:=strName)
        Loop
        CreateObjectName = strName

    End Function


    '####################################################################

    Public Function ObjectExists(ByRef objLnsCollection As Object, ByRef intIndex As Integer, _
                                 Optional ByRef objCurrentObject As Object = Nothing) As Boolean

        Dim objNewObject As Object = Nothing
        Dim e As Exception

        Try
            ' A lookup that throws, such as an index out of range, is treated as "does not exist".
            objNewObject = objLnsCollection.Item(intIndex)
        Catch e
            Return False
        End Try

        If objNewObject Is Nothing Then
            Return False
        Else
            ' With no reference object, the found item is written back into the caller's ByRef
            ' variable and counted as existing.
            If objCurrentObject Is Nothing Then
                objCurrentObject = objNewObject
            Else
                ' If the found item equals the reference object, the collection holds only the
                ' object itself, so it is reported as not existing.
                If objNewObject = objCurrentObject Then Return False
            End If
        End If

        Return True

    End Function


    '####################################################################

    Public Function ObjectExists(ByRef objLnsCollection As Object, ByRef strName As String, _
                                 Optional ByRef objCurrentObject As Object = Nothing) As Boolean

        Dim objNewObject As Object = Nothing
        Dim e As Exception

        Try
            ' Same rules as the index overload, but the lookup is by name; a missing name throws
            ' and yields False.
            objNewObject = objLnsCollection.Item(strName)
        Catch e
            Return False
        End Try

        If objNewObject Is Nothing Then
            Return False
        Else
            If objCurrentObject Is Nothing Then
                objCurrentObject = objNewObject
            Else
                If objNewObject = objCurrentObject Then Return False
            End If
        End If

        Return True

    End Function


    '#####################################################################################################
    'Functions to use in plugins
    '#####################################################################################################

    Public Function GetComponentApps(ByRef objectServer As LcaClass, ByRef system As LcaSystem, _
                                     plugInCommand As PluginCommand, Optional searchDirectory As String = Nothing) As LcaComponentApps

        Dim lnsDeviceTemplates As LcaDeviceTemplates = Nothing
        Dim lnsDeviceTemplate As LcaDeviceTemplate = Nothing
        Dim intLonMarkObjectIndex As Integer
        Dim caps As LcaComponentApps = Nothing

        ' Scope values not listed here leave caps as Nothing, and the caller gets Nothing.
        Select Case plugInCommand.Scope
            Case ComponentAppScope.AllAppsInObjectserver
                caps = objectServer.ComponentApps
            Case ComponentAppScope.AllAppsInSystem
                caps = system.ComponentApps
            Case ComponentAppScope.AppsInTemplate, ComponentAppScope.AppsInTm2000Map
                lnsDeviceTemplates = system.TemplateLibrary.DeviceTemplates
                lnsDeviceTemplate = Nothing
                ' A failed lookup is swallowed so that a missing template falls through to the
                ' import path below.
                Try
                    lnsDeviceTemplate = lnsDeviceTemplates.ItemByProgramId(plugInCommand.ProgramId)
                Catch ex As Exception
                End Try

                ' Tries to import the template when the library lacks it; if that also fails, caps
                ' stays Nothing.
                If lnsDeviceTemplate Is Nothing Then lnsDeviceTemplate = AddDeviceTemplate(system:=system, plugInCommand:=plugInCommand, searchDirectory:=searchDirectory)
                If lnsDeviceTemplate IsNot Nothing Then
                    If plugInCommand.Scope = ComponentAppScope.AppsInTemplate Then
                        caps = lnsDeviceTemplate.ComponentApps
                    Else
                        ' The LonMark object index comes from DeviceTemplateName through
                        ' GetStringFromBack with "." as the separator. The result is converted to
                        ' Integer on assignment.
                        intLonMarkObjectIndex = mStringFunctions.GetStringFromBack(plugInCommand.DeviceTemplateName, 1, ".")
                        caps = lnsDeviceTemplate.Interface.LonMarkObjects.Item(intLonMarkObjectIndex).ComponentApps
                    End If
                End If
        End Select

        Return caps

    End Function


    '####################################################################

    Private Function AddDeviceTemplate(ByRef system As LcaSystem, plugInCommand As PluginCommand, Optional searchDirectory As String = Nothing) As LcaDeviceTemplate

        Dim goon As Boolean
        Dim blnImportFailed As Boolean
        Dim strObjectName As String
        Dim lnsDeviceTemplates As LcaDeviceTemplates = Nothing
        Dim lnsDeviceTemplate As LcaDeviceTemplate = Nothing
        Dim strMessage() As String = Nothing
        Dim msgArgs As LnsMessageBoxEventArgs = Nothing
        Dim ex As Exception

        goon = False
        blnImportFailed = False

        lnsDeviceTemplates = system.TemplateLibrary.DeviceTemplates
        lnsDeviceTemplate = Nothing

        With plugInCommand
            ' Without a template name, nothing is searched or imported, and no event is raised.
            If Len(.DeviceTemplateName) = 0 Then Return Nothing

            'check If DeviceTemplate's name already exists
            strObjectName = CreateObjectName(strName:=.DeviceTemplateName, objLnsCollection:=lnsDeviceTemplates)

            'check If DeviceTemplate is already known In the database
            Try
                ' A template already registered under the program id is reused instead of
                ' importing the XIF again.
                lnsDeviceTemplate = lnsDeviceTemplates.ItemByProgramId(Trim(.ProgramId))
            Catch ex
            End Try

            If lnsDeviceTemplate IsNot Nothing Then
                'device template has been found
                If lnsDeviceTemplate.Name <> .DeviceTemplateName Then
                    'rename the device template still having the program id
                    lnsDeviceTemplate.Name = strObjectName
                End If
                goon = True
            Else
                'device template has not been found, search for the xif file
                Dim searchDirectoryXifFiles() As String = Nothing
                Try
                    ' The caller's directory is searched only at its top level, and errors such as
                    ' a missing directory leave the list as Nothing.
                    If searchDirectory <> vbNullString Then searchDirectoryXifFiles = Directory.GetFiles(searchDirectory, "*.xif", SearchOption.TopDirectoryOnly)
                Catch ex
                End Try
                Dim importDirectoryXifFiles() As String = Nothing
                Try
                    ' The system import directory is searched recursively. It is consulted only
                    ' when no file in the caller's directory matches.
                    If system.ImportDirectory <> vbNullString Then importDirectoryXifFiles = Directory.GetFiles(system.ImportDirectory, "*.xif", SearchOption.AllDirectories)
                Catch ex
                End Try

                Dim path As String = Nothing
                Dim foundfile As Boolean = False
                If searchDirectoryXifFiles IsNot Nothing Then
                    ' The first file whose program id matches wins, so the order returned by
                    ' GetFiles decides between duplicates.
                    For Each path In searchDirectoryXifFiles
                        If XifFileHasProgramId(filePath:=path, programId:=plugInCommand.ProgramId) = True Then 'file found
                            foundfile = True
                            Exit For
                        End If
                    Next
                End If

                If foundfile = False Then
                    If importDirectoryXifFiles IsNot Nothing Then
                        For Each path In importDirectoryXifFiles
                            If XifFileHasProgramId(filePath:=path, programId:=plugInCommand.ProgramId) = True Then 'file found
                                foundfile = True
                                Exit For
                            End If
                        Next
                    End If

                End If

                ' Keeps prompting until a matching file is chosen or the Dialog handler answers
                ' anything but Yes. If the file dialog is cancelled, the question is asked again.
                Do While foundfile = False

                    strMessage = New String() {.DeviceTemplateName, .ProgramId}
                    msgArgs = New LnsMessageBoxEventArgs(DialogResult.None, strMessage, LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxSearchXIF)
                    ' Dialog passes its args ByRef, so the handler's choice and strings are read
                    ' from msgArgs after the event returns.
                    RaiseEvent Dialog(sender:=Me, e:=msgArgs)

                    If msgArgs.MessageBoxDialogResult <> DialogResult.Yes Then Exit Do

                    Dim openFileDialog1 As New OpenFileDialog
                    ' The handler must fill StringArguments 0 to 2 with the filter, initial
                    ' directory and title; otherwise indexing fails here.
                    openFileDialog1.Filter = msgArgs.StringArguments(0)
                    openFileDialog1.InitialDirectory = msgArgs.StringArguments(1)
                    openFileDialog1.Title = msgArgs.StringArguments(2)
                    If openFileDialog1.ShowDialog() = DialogResult.OK Then
                        path = openFileDialog1.FileName
                        If XifFileHasProgramId(filePath:=path, programId:=plugInCommand.ProgramId) = True Then
                            foundfile = True
                        Else
                            strMessage = New String() {.DeviceTemplateName, .ProgramId, path}
                            ' A file with the wrong program id triggers an error dialog, and the
                            ' loop then asks again.
                            msgArgs = New LnsMessageBoxEventArgs(DialogResult.None, strMessage, LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrWrongXifFile)
                            RaiseEvent Dialog(sender:=Me, e:=msgArgs)
                        End If

                    End If

                Loop

                If foundfile = False Then
                    ' Reports failure with a Nothing template. This path returns before any cursor
                    ' change is raised.
                    RaiseEvent DeviceTemplateAdded(sender:=Me, e:=New LnsDeviceTemplateAddedEventArgs(lnsDeviceTemplate, plugInCommand, False))
                    Return Nothing
                End If

                ' The busy cursor set here is reset to idle after the DeviceTemplateAdded event at
                ' the end of the method.
                RaiseEvent CursorChange(sender:=Me, e:=New Evrilor.General.Basic.CursorEventArgs(CursorEventArgs.enmCursorStatus.CursorStatusBusy))

                'create xfb-file
                Dim xifPath As String = mStringFunctions.NormPath(mFileFunctions.GetFSOFileInfo(path).Directory)
                Dim xifPureName As String = mFileFunctions.GetFSOFileInfo(path).PureName
                Dim lonworksFolder As String = GetLonWorksPath()
                ' The converter path is built from the LonWorks folder that GetLonWorksPath reads
                ' from the registry.
                Dim xifProgramm As String = mStringFunctions.NormPath(lonworksFolder) & "bin\xif32bin.exe"

                ' When the converter is absent, no .xfb is generated, but the import below is
                ' still attempted.
                If File.Exists(xifProgramm) Then
                    Try
                        ' Stale .xfo and .xfb files next to the XIF are deleted first. A missing
                        ' file makes Kill throw, which is ignored. Mid from 1 for the full length
                        ' returns the whole name.
                        Kill(xifPath & Mid(xifPureName, 1, Len(xifPureName)) & ".xfo")
                    Catch ex
                    End Try
                    Try
                        Kill(xifPath & Mid(xifPureName, 1, Len(xifPureName)) & ".xfb")
                    Catch ex
                    End Try
                    ' Each of the three parts is wrapped in quotes so paths with spaces survive:
                    ' converter, source XIF, target .xfb with the same base name.
                    xifProgramm = """" & xifProgramm & """" & " " & """" & path & """" & " " & """" & xifPath & xifPureName & ".xfb" & """"
                    ' Runs hidden and waits for the converter to exit, for at most 20000
                    ' milliseconds.
                    Shell(xifProgramm, AppWinStyle.Hide, True, 20000)
                End If

                Try
                    ' The template is created under the unique name in the user device group; an
                    ' Add failure is ignored.
                    lnsDeviceTemplate = lnsDeviceTemplates.Add(strObjectName, LcaDeviceGroupCode.LcaDeviceGroupCodeUser)
                Catch ex
                End Try

                Try
                    ' Import reads the XIF at path; COM failures are mapped below to specific
                    ' message box types.
                    lnsDeviceTemplate.Import(path)

                Catch comEx As COMException
                    blnImportFailed = True
                    strMessage = New String() {.DeviceTemplateName, .ProgramId, path}
                    msgArgs = New LnsMessageBoxEventArgs(DialogResult.None, strMessage, LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxNone)

                    ' Each known LNS error code selects its own message type. Unknown codes get a
                    ' general error message that also carries the code and COM message text.
                    Select Case comEx.ErrorCode
                        Case ObjectErrorEnum.LcaObjectErrorCodeImportXifFileInvalid
                            msgArgs.LnsMessageBoxType = LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrBadOrMissingXif
                            RaiseEvent Dialog(sender:=Me, e:=msgArgs)
                        Case ObjectErrorEnum.LcaObjectErrorCodeImportXfbFileInvalid
                            msgArgs.LnsMessageBoxType = LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrBadOrMissingXfb
                            RaiseEvent Dialog(sender:=Me, e:=msgArgs)
                        Case ObjectErrorEnum.LcaObjectErrorCodeDeviceTemplateWithSameProgramIdExists
                            msgArgs.LnsMessageBoxType = LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrDevTemplateWithThisProgramExists
                            RaiseEvent Dialog(sender:=Me, e:=msgArgs)
                        Case ObjectErrorEnum.LcaNsInvalidSidataException
                            msgArgs.LnsMessageBoxType = LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrNsInvalidSidata
                            RaiseEvent Dialog(sender:=Me, e:=msgArgs)
                        Case ObjectErrorEnum.LcaNsSizeOutOfLimitsException
                            msgArgs.LnsMessageBoxType = LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrNsCapacityLimit
                            RaiseEvent Dialog(sender:=Me, e:=msgArgs)
                        Case ObjectErrorEnum.LcaObjectErrorCodeObjectNotFound
                            msgArgs.LnsMessageBoxType = LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrObjectNotFound
                            RaiseEvent Dialog(sender:=Me, e:=msgArgs)
                        Case Else
                            strMessage = New String() {.DeviceTemplateName, .ProgramId, path, CStr(comEx.ErrorCode), comEx.Message}
                            msgArgs = New LnsMessageBoxEventArgs(DialogResult.None, strMessage, LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrGeneral)
                            msgArgs.LnsMessageBoxType = LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrGeneral
                            RaiseEvent Dialog(sender:=Me, e:=msgArgs)
                    End Select

                End Try

                ' After the specific error dialog, a final dialog is shown using the same msgArgs.
                ' The half-created template is then removed by its unique name so the library
                ' keeps no empty entry.
                If blnImportFailed = True Then
                    strMessage = New String() {.DeviceTemplateName, .ProgramId, path}
                    msgArgs.LnsMessageBoxType = LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrFinal
                    RaiseEvent Dialog(sender:=Me, e:=msgArgs)
                    lnsDeviceTemplates.Remove(strObjectName)
                    goon = False
                Else
                    goon = True
                End If

            End If

        End With

        ' Reached by the rename path and by both import outcomes, so listeners always learn the
        ' result here, with goon as the success flag.
        RaiseEvent DeviceTemplateAdded(sender:=Me, e:=New LnsDeviceTemplateAddedEventArgs(lnsDeviceTemplate, plugInCommand, goon))
        RaiseEvent CursorChange(sender:=Me, e:=New Evrilor.General.Basic.CursorEventArgs(CursorEventArgs.enmCursorStatus.CursorStatusIdle))

        ' Only a renamed or successfully imported template is returned; any failure yields
        ' Nothing.
        If goon = True Then
            Return lnsDeviceTemplate
        Else
            Return Nothing
        End If


    End Function


    '####################################################################

    Public Function XifFileHasProgramId(filePath As String, programId As String) As Boolean

        Dim strm As StreamReader = Nothing
        Dim line As String = Nothing
        Dim e As Exception

        ' A missing file, a read error or a file with fewer than five lines all count as "no
        ' match".
        If File.Exists(filePath) Then

            Try
                strm = File.OpenText(filePath)
                ' Five reads leave the fifth line of the file in line, which is where the program
                ' id is expected.
                line = strm.ReadLine()
                line = strm.ReadLine()
                line = strm.ReadLine()
                line = strm.ReadLine()
                line = strm.ReadLine()
            Catch e
                Return False
            Finally
                If strm IsNot Nothing Then strm.Close()
            End Try

        Else
            Return False
        End If

        ' In Visual Basic, an empty string equals Nothing, so an empty fifth line is also
        ' rejected.
        If line <> Nothing Then

            'L100036:107:0CAC0007:F223BEFEA65CFF96D6F3
            line = Left(line, 23)
            line = Replace(line, ":", Nothing)
            If line <> programId Then
                Return False
            End If

        Else
            Return False
        End If

        Return True

    End Function


    '####################################################################

    Public Function GetLonWorksPath() As String

        Dim reg As RegistryKey = Nothing
        Dim strLonWorksPath As String = Nothing
        Dim e As Exception

        Try
            ' Reads the "LonWorks Path" value under HKLM\SOFTWARE\LonWorks. A missing key or value
            ' makes the lookup throw, which is ignored, and Nothing is returned.
            reg = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\LonWorks")
            strLonWorksPath = reg.GetValue("LonWorks Path")
        Catch e
        Finally
            ' The key is closed on every path, including after an exception.
            If reg IsNot Nothing Then reg.Close()
        End Try

        Return strLonWorksPath

    End Function


    '####################################################################

    Public Function CreateComponentApp(ByRef caps As LcaComponentApps, plugInCommand As PluginCommand, windowsRegistry As WindowsRegistry) As LcaComponentApp

        Dim boFound As Boolean = False
        Dim lnsComponentApp As LcaComponentApp
        Dim lnsDefaultComponentApp As LcaComponentApp
        Dim intnn As Integer = 0
        Dim intM As Integer = 0
        Dim e As Exception
        Dim intCapsCount As Integer = 0
        Dim goon As Boolean = True

        Dim strObjectName As String = Nothing
        lnsComponentApp = Nothing
        lnsDefaultComponentApp = Nothing

        If caps IsNot Nothing Then

            intCapsCount = caps.Count
            ' The LNS collection is indexed from 1. An entry matches when its registered server,
            ' command id and component class id all equal those of the plugin.
            For intnn = 1 To intCapsCount
                lnsComponentApp = caps(intnn)
                With lnsComponentApp
                    If .RegisteredServer = windowsRegistry.ComServer And .CommandId = plugInCommand.CommandId And .ComponentClassId = plugInCommand.ComponentClassId Then
                        boFound = True
                        Exit For
                    End If
                End With
            Next

            If boFound = False Then
                ' Clears the last item the loop visited so that it is not mistaken for a match.
                lnsComponentApp = Nothing
                ' A new entry needs a name; without one, nothing is added and the event reports
                ' failure.
                If Len(plugInCommand.Name) = 0 Then
                    goon = False
                Else
                    'check If Application Name already exists
                    strObjectName = CreateObjectName(strName:=plugInCommand.Name, objLnsCollection:=caps)

                    'create COMPONENT APP
                    Try
                        ' The COM server comes from the registry data, and the component class id
                        ' from the plugin command.
                        lnsComponentApp = caps.Add(strObjectName, windowsRegistry.ComServer, plugInCommand.ComponentClassId)
                        'COM Class ID will be the same as the plugin command's component class id value  
                    Catch e
                        goon = False
                    End Try
                End If
            End If

            ' Properties are refreshed both for an entry that was found and for one just added, so
            ' rerunning registration updates stale data.
            If goon = True Then
                'update component application´s properties
                If lnsComponentApp Is Nothing Then
                    goon = False
                Else
                    With lnsComponentApp
                        .CommandId = plugInCommand.CommandId
                        .Description = plugInCommand.Description
                        .VersionNumber = windowsRegistry.Version
                        ' ManufacturerId is characters 2 to 6 of the program id;
                        ' "123456789ABCDEF0" gives "23456".
                        .ManufacturerId = Mid(plugInCommand.ProgramId, 2, 5)

                        If plugInCommand.DefaultAppFlag = True Then
                            .DefaultAppFlag = True
                            intCapsCount = caps.Count
                            ' Clears the default flag on every other entry with the same command
                            ' id. Entries differ if either the server or the class id differs,
                            ' which leaves this entry as the only default for the command.
                            For intM = 1 To intCapsCount 'set all other component applications FALSE
                                lnsDefaultComponentApp = caps(intM)
                                With lnsDefaultComponentApp
                                    If .RegisteredServer <> lnsComponentApp.RegisteredServer Or .ComponentClassId <> lnsComponentApp.ComponentClassId Then
                                        If .CommandId = lnsComponentApp.CommandId Then .DefaultAppFlag = False
                                    End If
                                End With
                            Next
                        Else 'set default OFF
                            .DefaultAppFlag = False
                        End If
                    End With
                End If
            End If
        End If


        ' Raised on every path. The success flag and the entry, or Nothing, tell listeners what
        ' happened.
        RaiseEvent ComponentAppAdded(sender:=Me, e:=New LnsComponentAppAddedEventArgs(lnsComponentApp, plugInCommand, goon))
        Return lnsComponentApp

    End Function


    '####################################################################

    Public Sub RemoveComponentApp(ByRef caps As LcaComponentApps, plugInCommand As PluginCommand, windowsRegistry As WindowsRegistry)

        Dim boFound As Boolean = False
        Dim lnsComponentApp As LcaComponentApp
        Dim lnsDefaultComponentApp As LcaComponentApp
        Dim intnn As Integer = 0
        Dim e As Exception
        Dim intCapsCount As Integer = 0
        Dim goon As Boolean = True

        Dim strObjectName As String = Nothing
        lnsComponentApp = Nothing
        lnsDefaultComponentApp = Nothing

        If caps IsNot Nothing Then
            intCapsCount = caps.Count
            ' Uses the same three-part match as CreateComponentApp, so only the entry for this
            ' plugin's command is removed.
            For intnn = 1 To intCapsCount
                lnsComponentApp = caps(intnn)
                If lnsComponentApp.RegisteredServer = windowsRegistry.ComServer And lnsComponentApp.CommandId = plugInCommand.CommandId And lnsComponentApp.ComponentClassId = plugInCommand.ComponentClassId Then
                    boFound = True
                    Exit For
                End If
            Next

            If boFound = False Then
                goon = False
            Else
                If lnsComponentApp IsNot Nothing Then
                    strObjectName = lnsComponentApp.Name
                    Try
                        ' Removal is by the entry's name; a failure is reported through the event
                        ' rather than thrown.
                        caps.Remove(strObjectName)
                    Catch e
                        goon = False
                    End Try
                End If
            End If
        End If

        ' Raised on every path. The name stays Nothing when no matching entry was found.
        RaiseEvent ComponentAppRemoved(sender:=Me, e:=New LnsComponentAppRemovedEventArgs(strObjectName, plugInCommand, goon))

    End Sub


    '#####################################################################################################
    '#####################################################################################################


    Public Function GetLnsParentObjectByClassId(ByRef LnsObject As Object, ClassId As Integer, ByRef LnsParentObject As Object) As Boolean

        Dim intClassId As Integer
        Dim objObject As Object

        ' The function result defaults to False, so each Exit Function before a match reports "not
        ' found".
        If LnsObject Is Nothing Then Exit Function

        On Error Resume Next
        intClassId = LnsObject.ClassId
        If Err.Number <> 0 Then Exit Function

        ' The object server and the networks collection are not walked up from; the result is
        ' False for them.
        If intClassId = Interop.LnsConstClassIds.lnsClassIdObjectServer Then Exit Function
        If intClassId = Interop.LnsConstClassIds.lnsClassIdNetworks Then Exit Function

        objObject = LnsObject
        ' Climbs Parent links one level at a time. The loop ends only when a parent with the
        ' requested ClassId is found or reading Parent raises an error.
        Do

            On Error Resume Next
            objObject = objObject.Parent
            If Err.Number <> 0 Then Exit Function

            If objObject.ClassId = ClassId Then
                ' The matching ancestor is handed back through the ByRef LnsParentObject argument.
                LnsParentObject = objObject
                GetLnsParentObjectByClassId = True
                Exit Function
            End If

        Loop

    End Function


    '#####################################################################################################
    '#####################################################################################################


    Public Event CursorChange(sender As Object, e As Evrilor.General.Basic.CursorEventArgs)
    ''' <summary>
    ''' The argument is ByRef so handlers can set MessageBoxDialogResult and StringArguments.
    ''' AddDeviceTemplate reads both back after raising the event.
    ''' </summary>
    Public Event Dialog(sender As Object, ByRef e As LnsMessageBoxEventArgs)
    ''' <summary>
    ''' These three events carry a success flag along with the template, app or name involved, so
    ''' hosts can log or refresh after each operation.
    ''' </summary>
    Public Event DeviceTemplateAdded(sender As Object, e As LnsDeviceTemplateAddedEventArgs)
    Public Event ComponentAppAdded(sender As Object, e As LnsComponentAppAddedEventArgs)
    Public Event ComponentAppRemoved(sender As Object, e As LnsComponentAppRemovedEventArgs)


End Class
