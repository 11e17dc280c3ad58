Imports C1.Win.C1Command
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin
Imports Evrilor.Logger
Imports Evrilor.General.Dialogs
Imports Evrilor.General.ThanosControls

Imports Evrilor.General.Basic


Namespace CyneTra
Partial Friend Class frmMain
    Inherits Echelon.LNS.Plugin.PluginFormBase

#Region "Declarations"

    ' OjbStrings
    Private gobjStrings As Evrilor.General.Basic.StringFunctions
    ' TreeView
    ' Declare counters

    ''' <summary>
    ''' Starts as Nothing, so any member that reads it before it is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Private mobjDevice As Device

    ''' <summary>
    ''' Public, unlike the other fields here, so code outside this assembly can read and set it. It
    ''' starts as False.
    ''' </summary>
    Public LoadFileFlag As Boolean

#Region "Feed"
#End Region

    ' Panel for shadowing
    ''' <summary>
    ''' Not declared WithEvents, so its events can only be wired with AddHandler. It starts as
    ''' Nothing.
    ''' </summary>
    Private objEmbeddedAboutBox As AboutBox

    ''' <summary>
    ''' Starts as Nothing until code assigns it.
    ''' </summary>
    Private mstrDeviceName As String

#End Region

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents c1tlbSubMenue As C1.Win.C1Command.C1ToolBar
    Friend WithEvents C1CommandLink9 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandControl8 As C1.Win.C1Command.C1CommandControl
    Friend WithEvents tvwOccupancy As System.Windows.Forms.TreeView
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents outbarObjects As C1.Win.C1Command.C1OutBar
    Friend WithEvents pgeInfo As C1.Win.C1Command.C1OutPage

End Class
End Namespace
