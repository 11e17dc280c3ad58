''' <summary>
''' Declares a class with no members, fields or behaviour of its own.
''' </summary>
Public Class frmWRF07ButtonInfo
End class
