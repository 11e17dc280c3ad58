' Holds one command's descriptive and numeric settings as a serializable value bag. Every property
' reads and writes its own private field with no checks, and the constructors only fill those
' fields through the property setters. Nothing ties the fields to one another, so any combination
' of values is accepted.
Option Strict On
<Serializable()> Public Class Command
        Private mstrName As String = Nothing
        Private mstrDescription As String = Nothing
        Private mintCommandId As Integer = 50
        Private mshtComponentClassId As Short = 0
        Private mblnDefaultAppFlag As Boolean = False
        Private mintScope As Integer = 1
        Private mstrProgramId As String = Nothing
        Private mstrDeviceTemplateName As String = Nothing

        ''' <summary>
        ''' Setters store the value as given: Nothing, empty text and negative numbers are all
        ''' accepted without complaint.
        ''' </summary>
        Public Property Name() As String
            Get
                Return mstrName
            End Get
            Set(ByVal value As String)

                mstrName = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return mstrDescription
            End Get
            Set(ByVal strValue As String)

                mstrDescription = strValue
            End Set
        End Property

        Public Property CommandId() As Integer
            Get
                Return mintCommandId
            End Get
            Set(ByVal intValue As Integer)

                mintCommandId = intValue
            End Set
        End Property

        Public Property ComponentClassId() As Short
            Get
                Return mshtComponentClassId
            End Get
            Set(ByVal shtValue As Short)

                mshtComponentClassId = shtValue
            End Set
        End Property

        Public Property DefaultAppFlag() As Boolean
            Get
                Return mblnDefaultAppFlag
            End Get
            Set(ByVal blnValue As Boolean)

                mblnDefaultAppFlag = blnValue
            End Set
        End Property

        Public Property Scope() As Integer
            Get
                Return mintScope
            End Get
            Set(ByVal intValue As Integer)

                mintScope = intValue
            End Set
        End Property

        Public Property ProgramId() As String
            Get
                Return mstrProgramId
            End Get
            Set(ByVal strValue As String)

                mstrProgramId = strValue
            End Set
        End Property

        Public Property DeviceTemplateName() As String
            Get
                Return mstrDeviceTemplateName
            End Get
            Set(ByVal strValue As String)

                mstrDeviceTemplateName = strValue
            End Set
        End Property

        ''' <summary>
        ''' Leaves every field at its declared default, so New Command() reports CommandId 50 and
        ''' Scope 1, with all strings Nothing until a caller sets them.
        ''' </summary>
        Public Sub New()

        End Sub

    ''' <summary>
    ''' Parameter names match the property names, so the Me qualifier is what routes each value to
    ''' the property; an unqualified Name = Name would just reassign the parameter and leave the
    ''' field at its default.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal Description As String, ByVal CommandId As Integer, ByVal ComponentClassId As Short, ByVal DefaultAppFlag As Boolean, ByVal Scope As Integer, ByVal ProgramId As String, ByVal DeviceTemplateName As String)

            Me.Name = Name
            Me.Description = Description
            Me.CommandId = CommandId
            Me.ComponentClassId = ComponentClassId
            Me.DefaultAppFlag = DefaultAppFlag
            Me.Scope = Scope
            Me.ProgramId = ProgramId
            Me.DeviceTemplateName = DeviceTemplateName

        End Sub

        ''' <summary>
        ''' Same as the eight-argument form without the last two values, so ProgramId and
        ''' DeviceTemplateName keep their default Nothing; callers who need them must set the
        ''' properties afterwards.
        ''' </summary>
        Public Sub New(ByVal Name As String, ByVal Description As String, ByVal CommandId As Integer, ByVal ComponentClassId As Short, ByVal DefaultAppFlag As Boolean, ByVal Scope As Integer)

            Me.Name = Name
            Me.Description = Description
            Me.CommandId = CommandId
            Me.ComponentClassId = ComponentClassId
            Me.DefaultAppFlag = DefaultAppFlag
            Me.Scope = Scope

    End Sub

End Class
