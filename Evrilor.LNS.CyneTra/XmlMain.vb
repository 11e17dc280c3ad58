' Holds seven configuration values as strings in a serializable class so they can be saved and
' loaded. StoreProperties copies each value from an LnsMain as formatted text, and
' RestoreProperties hands the strings back to an LnsMain as pending formatted values. Each
' direction skips a property that is not Available on the LnsMain it is given. Call
' StoreProperties before serializing and RestoreProperties after deserializing.
Imports Echelon.LNS.Interop
Imports System.Math


''' <summary>
''' Xml serialization class
''' </summary>
<Serializable()> _
Public Class XmlMain

    ''' <summary>
    ''' Each backing field stays Nothing until StoreProperties finds the matching source property
    ''' Available.
    ''' </summary>
    Private mstrUCPTcleanTime As String = Nothing
    Private mstrUCPTdiConfig0 As String = Nothing
    Private mstrUCPTdiConfig1 As String = Nothing
    Private mstrUCPTdiConfig2 As String = Nothing
    Private mstrUCPTdiConfig3 As String = Nothing
    Private mstrUCPTdiConfig4 As String = Nothing
    Private mstrUCPTdiConfig5 As String = Nothing

    ''' <summary>
    ''' XML serialization needs this public parameterless constructor to rebuild the object.
    ''' </summary>
    Sub New()
    End Sub

    ''' <summary>
    ''' SNVT type 114
    ''' </summary>
    Public Property UCPTcleanTime As String
        Get
            Return mstrUCPTcleanTime
        End Get
        Set(value As String)
            mstrUCPTcleanTime = value
        End Set
    End Property

    ''' <summary>
    ''' SNVT type 105
    ''' </summary>
    Public Property UCPTdiConfig0 As String
        Get
            Return mstrUCPTdiConfig0
        End Get
        Set(value As String)
            mstrUCPTdiConfig0 = value
        End Set
    End Property

    ''' <summary>
    ''' SNVT type 105
    ''' </summary>
    Public Property UCPTdiConfig1 As String
        Get
            Return mstrUCPTdiConfig1
        End Get
        Set(value As String)
            mstrUCPTdiConfig1 = value
        End Set
    End Property

    ''' <summary>
    ''' SNVT type 105
    ''' </summary>
    Public Property UCPTdiConfig2 As String
        Get
            Return mstrUCPTdiConfig2
        End Get
        Set(value As String)
            mstrUCPTdiConfig2 = value
        End Set
    End Property

    ''' <summary>
    ''' SNVT type 105
    ''' </summary>
    Public Property UCPTdiConfig3 As String
        Get
            Return mstrUCPTdiConfig3
        End Get
        Set(value As String)
            mstrUCPTdiConfig3 = value
        End Set
    End Property

    ''' <summary>
    ''' SNVT type 105
    ''' </summary>
    Public Property UCPTdiConfig4 As String
        Get
            Return mstrUCPTdiConfig4
        End Get
        Set(value As String)
            mstrUCPTdiConfig4 = value
        End Set
    End Property

    ''' <summary>
    ''' SNVT type 105
    ''' </summary>
    Public Property UCPTdiConfig5 As String
        Get
            Return mstrUCPTdiConfig5
        End Get
        Set(value As String)
            mstrUCPTdiConfig5 = value
        End Set
    End Property

    ''' <summary>
    ''' Reads with FormattedValue() and copies only Available properties. A skipped property keeps
    ''' whatever this object held before, so storing from a second LnsMain can leave values from the
    ''' first in place.
    ''' </summary>
    Friend Sub StoreProperties(main As LnsMain)
        With main
            ' Each property is checked and copied on its own, so one unavailable value does not
            ' stop the others.
            If .UCPTcleanTime.Available Then _
                 UCPTcleanTime = .UCPTcleanTime.FormattedValue()
            If .UCPTdiConfig0.Available Then _
                 UCPTdiConfig0 = .UCPTdiConfig0.FormattedValue()
            If .UCPTdiConfig1.Available Then _
                 UCPTdiConfig1 = .UCPTdiConfig1.FormattedValue()
            If .UCPTdiConfig2.Available Then _
                 UCPTdiConfig2 = .UCPTdiConfig2.FormattedValue()
            If .UCPTdiConfig3.Available Then _
                 UCPTdiConfig3 = .UCPTdiConfig3.FormattedValue()
            If .UCPTdiConfig4.Available Then _
                 UCPTdiConfig4 = .UCPTdiConfig4.FormattedValue()
            If .UCPTdiConfig5.Available Then _
                 UCPTdiConfig5 = .UCPTdiConfig5.FormattedValue()
        End With
    End Sub

    ''' <summary>
    ''' Writes to FormattedValuePending, not to a current value. Availability is checked on the
    ''' target, not on the stored string, so a field that was never stored is passed on as Nothing.
    ''' </summary>
    Friend Sub RestoreProperties(main As LnsMain)
        With main
            If .UCPTcleanTime.Available Then _
                 .UCPTcleanTime.FormattedValuePending = UCPTcleanTime
            If .UCPTdiConfig0.Available Then _
                 .UCPTdiConfig0.FormattedValuePending = UCPTdiConfig0
            If .UCPTdiConfig1.Available Then _
                 .UCPTdiConfig1.FormattedValuePending = UCPTdiConfig1
            If .UCPTdiConfig2.Available Then _
                 .UCPTdiConfig2.FormattedValuePending = UCPTdiConfig2
            If .UCPTdiConfig3.Available Then _
                 .UCPTdiConfig3.FormattedValuePending = UCPTdiConfig3
            If .UCPTdiConfig4.Available Then _
                 .UCPTdiConfig4.FormattedValuePending = UCPTdiConfig4
            ' The properties are handled in the same order as in StoreProperties, so a change to
            ' one list should be matched in the other.
            If .UCPTdiConfig5.Available Then _
                 .UCPTdiConfig5.FormattedValuePending = UCPTdiConfig5
        End With
    End Sub

End Class
