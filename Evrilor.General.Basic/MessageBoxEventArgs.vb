' Event data that carries a dialog result and an optional array of strings, read and written
' through two properties; the result stays DialogResult.None unless the two-argument constructor
' or the setter changes it.
Option Explicit On
Imports System.Windows.Forms
Imports Evrilor.General.Basic.My.Resources

''' <summary>
''' this class provides the MessageBox EventArgs for the MessageBoxManagenent
''' </summary>
''' <remarks></remarks>
Public Class MessageBoxEventArgs
    Inherits EventArgs

#Region "Class Properties"

    Private mlngMessageBoxDialogResult As DialogResult = DialogResult.None

    ''' <summary>
    ''' Holds the caller's array by reference, not a copy, so later changes to that array show
    ''' through StringArguments.
    ''' </summary>
    Private strStringArguments() As String

    Public Property MessageBoxDialogResult() As DialogResult
        Get
            Return mlngMessageBoxDialogResult
        End Get
        Set(ByVal value As DialogResult)
            mlngMessageBoxDialogResult = value
        End Set
    End Property

    Public Property StringArguments() As String()
        Get
            Return strStringArguments
        End Get
        Set(ByVal value As String())
            strStringArguments = value
        End Set
    End Property

#End Region

#Region "Class constructors"
    Public Sub New()
        MyBase.New()
        ' With this constructor StringArguments stays Nothing until it is set.
        mlngMessageBoxDialogResult = DialogResult.None
    End Sub

    Public Sub New(ByVal messageBoxDialogResult As DialogResult, ByVal stringArguments As String())
        MyBase.New()
        mlngMessageBoxDialogResult = messageBoxDialogResult
        strStringArguments = stringArguments
    End Sub
#End Region

End Class
