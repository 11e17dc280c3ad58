' Declares five container kinds as Integer values, numbered zero through four.
Imports Echelon.LNS.Interop

Public Enum ContainerType As Integer
    Device
    LonMarkObjects
    LonMarkObject
    NetworkVariables
    NetworkVariable
End Enum
