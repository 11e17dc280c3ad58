''' <summary>
''' Holds a device's four identifying strings and three Values collections for inputs, outputs and
''' parameters. The string properties simply store and return their fields. Each collection property
''' creates an empty Values on its first read, so callers can add to Inputs, Outputs or Parameters
''' without checking for Nothing.
''' </summary>
Public Class DeviceInformation

#Region "Fields"

  Private mstrName As String
  Private mstrNeuronId As String
  Private mstrProgramId As String
  Private mstrSubsystemPath As String
  Private mobjInputs As Values
  Private mobjOutputs As Values
  Private mobjParameters As Values

#End Region

#Region "Properties"

  Public Property Name() As String
    Get
      Return Me.mstrName
    End Get
    Set(ByVal value As String)
      Me.mstrName = value
    End Set
  End Property

  Public Property NeuronId() As String
    Get
      Return Me.mstrNeuronId
    End Get
    Set(ByVal value As String)
      Me.mstrNeuronId = value
    End Set
  End Property

  Public Property ProgramId() As String
    Get
      Return Me.mstrProgramId
    End Get
    Set(ByVal value As String)
      Me.mstrProgramId = value
    End Set
  End Property

  Public Property SubsystemPath() As String
    Get
      Return Me.mstrSubsystemPath
    End Get
    Set(ByVal value As String)
      Me.mstrSubsystemPath = value
    End Set
  End Property

  Public Property Inputs() As Values
    Get
      ' The collection is created here, on first read, so a device whose collection is never read
      ' keeps Nothing in this field.
      If (Me.mobjInputs Is Nothing) Then
        Me.mobjInputs = New Values
      End If
      Return Me.mobjInputs
    End Get
    Set(ByVal value As Values)
      ' Assigning Nothing is accepted, and the next read of Inputs then returns a new empty
      ' Values.
      Me.mobjInputs = value
    End Set
  End Property

  Public Property Outputs() As Values
    Get
      If (Me.mobjOutputs Is Nothing) Then
        Me.mobjOutputs = New Values
      End If
      Return Me.mobjOutputs
    End Get
    Set(ByVal value As Values)
      Me.mobjOutputs = value
    End Set
  End Property

  Public Property Parameters() As Values
    Get
      If (Me.mobjParameters Is Nothing) Then
        Me.mobjParameters = New Values
      End If
      Return Me.mobjParameters
    End Get
    Set(ByVal value As Values)
      Me.mobjParameters = value
    End Set
  End Property

#End Region

#Region "Constructor"

  ''' <summary>
  ''' All fields stay Nothing, so the string properties return Nothing until they are set.
  ''' </summary>
  Public Sub New()
  End Sub

  ''' <summary>
  ''' Only the four strings are set here; the three collections are still created on their first
  ''' read.
  ''' </summary>
  Public Sub New(name As String, neuronId As String, programId As String, subsystemPath As String)
    Me.mstrName = name
    Me.mstrNeuronId = neuronId
    Me.mstrProgramId = programId
    Me.mstrSubsystemPath = subsystemPath
  End Sub

#End Region

End Class
