Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("SELVONO")>
<Assembly: AssemblyProduct("SELVONO")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("SELVONO.Tests")>
