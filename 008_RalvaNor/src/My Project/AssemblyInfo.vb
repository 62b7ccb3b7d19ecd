Imports System.Reflection
Imports System.Runtime.CompilerServices

<Assembly: AssemblyTitle("Cameo v8 Line for Line")>
<Assembly: AssemblyProduct("Cameo v8")>
<Assembly: AssemblyVersion("8.0.0.0")>
<Assembly: AssemblyFileVersion("8.0.0.0")>
<Assembly: InternalsVisibleTo("Cameo8.Tests")>
