' The test project (tests/Cameo8.Tests) reaches the program's Friend modules and forms.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Cameo8.Tests")>
