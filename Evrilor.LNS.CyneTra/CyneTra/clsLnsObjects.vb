' Indexes LcaAppDevice items by their Name so they can be looked up by a string key.
#Region " Imported Namespaces "

Imports Echelon.LNS.Interop
Imports System.Collections.ObjectModel

#End Region

Namespace CyneTra

    Friend Class clsLnsObjects
        Inherits KeyedCollection(Of String, LcaAppDevice)

        ''' <summary>
        ''' KeyedCollection rejects an item whose name is already used as a key.
        ''' </summary>
        Protected Overrides Function GetKeyForItem(ByVal item As LcaAppDevice) As String
            Return item.Name
        End Function

    End Class

End Namespace
