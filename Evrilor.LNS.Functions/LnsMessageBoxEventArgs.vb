Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports Evrilor
Imports Evrilor.General

Public Class LnsMessageBoxEventArgs
	Inherits General.Basic.MessageBoxEventArgs

	''' <summary>
	''' Members without a value count up from the one before: ErrBadOrMissingXif is 2 through
	''' ErrObjectNotFound at 7, XmlNotReadable is 8, ErrFinal is 10 and ErrWrongXifFile 11.
	''' Inserting a member renumbers every implicit one after it.
	''' </summary>
	Enum enmLnsMessageBoxType
		LnsMessageBoxNone = 0
           LnsMessageBoxSearchXIF = 1
           LnsMessageBoxErrBadOrMissingXif
           LnsMessageBoxErrBadOrMissingXfb
           LnsMessageBoxErrDevTemplateWithThisProgramExists
		LnsMessageBoxErrNsInvalidSidata
		LnsMessageBoxErrNsCapacityLimit
		LnsMessageBoxErrObjectNotFound
		LnsMessageBoxXmlNotReadable
		LnsMessageBoxErrGeneral = 9
		LnsMessageBoxErrFinal
           LnsMessageBoxErrWrongXifFile
       End Enum

       Private mlngLnsMessageBoxType As enmLnsMessageBoxType
       Public Property LnsMessageBoxType() As enmLnsMessageBoxType
           Get
               Return mlngLnsMessageBoxType
           End Get
           Set(ByVal value As enmLnsMessageBoxType)
               mlngLnsMessageBoxType = value
           End Set
       End Property

       ''' <summary>
       ''' The type goes straight into the field, not through the LnsMessageBoxType setter.
       ''' </summary>
       Public Sub New(ByVal messageBoxDialogResult As DialogResult, ByVal stringArguments As String(), ByVal LnsMessageBoxType As enmLnsMessageBoxType)
           MyBase.MessageBoxDialogResult = messageBoxDialogResult
           MyBase.StringArguments = stringArguments
           mlngLnsMessageBoxType = LnsMessageBoxType
       End Sub
   End Class
