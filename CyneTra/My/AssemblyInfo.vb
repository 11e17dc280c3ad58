' The tests reach the program's shared definitions.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Evrilor.Tests")>
