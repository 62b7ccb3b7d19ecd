' The xunit project tests the program's Friend modules
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Cameo8.Tests")>
