' The tests (tests/Cameo8.Tests) reach the program's Friend modules and forms
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Cameo8.Tests")>
