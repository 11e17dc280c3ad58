''' <summary>
''' Holds one value, identified by object, group, subgroup and variable name. All five parts are
''' plain strings and may be Nothing.
''' </summary>
Public Class Value
    ''' <summary>
    ''' Every field stays Nothing until it is set, because the empty constructor assigns none of
    ''' them.
    ''' </summary>
    Private mstrObjectName As String
    Private mstrVariableName As String
    Private mstrValue As String
    Private mstrGroupName As String
    Private mstrSubGroupName As String

    Public Property ObjectName() As String
        Get
            ObjectName = mstrObjectName
        End Get
        Set(ByVal value As String)
            mstrObjectName = value
        End Set
    End Property

    Public Property VariableName() As String
        Get
            VariableName = mstrVariableName
        End Get
        Set(ByVal value As String)
            mstrVariableName = value
        End Set
    End Property

    Public Property Value() As String
        Get
            ' Assigning to the property name sets the value this getter returns.
            Value = mstrValue
        End Get
        Set(ByVal value As String)
            mstrValue = value
        End Set
    End Property

    Public Property GroupName() As String
        Get
            GroupName = mstrGroupName
        End Get
        Set(ByVal value As String)
        'Do not trim!
            mstrGroupName = value
        End Set
    End Property

    Public Property SubGroupName() As String
        Get
            SubGroupName = mstrSubGroupName
        End Get
        Set(ByVal value As String)
        'Do not trim!
            mstrSubGroupName = value
        End Set
    End Property


    ''' <summary>Creates a new empty instance</summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

    ''' <summary>Creates a new instance and gives access to the properties</summary>
    ''' <param name="objectName">Object name of the value=String</param>
    ''' <param name="groupName">Group name of the value=String</param>
    ''' <param name="subGroupName">SubGroup name of the value=String</param>
    ''' <param name="variableName">Variable name of the value=String</param>
    ''' <param name="value">Value to be stored=String</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal objectName As String, ByVal groupName As String, ByVal subGroupName As String, ByVal variableName As String, ByVal value As String)
        ' The argument order is object, group, subgroup, variable, value, which is not the order
        ' of the fields, so callers must follow the parameter list.
        mstrObjectName = objectName
        mstrGroupName = groupName
        mstrSubGroupName = subGroupName
        mstrVariableName = variableName
        mstrValue = value
    End Sub

End Class
