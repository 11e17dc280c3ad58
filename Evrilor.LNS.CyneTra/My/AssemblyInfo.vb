Imports System.Runtime.InteropServices

' The language files are matched by this GUID (LnsDialog); it is the plug-in's COM GUID, which the
' configuration's ComGUID carries as well.
<Assembly: Guid("14875626-DA61-472A-8DE5-FF8226350BC0")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Evrilor.Tests")>
' The plug-in's version, as the configuration gives it; the about box shows it.
<Assembly: System.Reflection.AssemblyVersion("1.1.0.0")>
