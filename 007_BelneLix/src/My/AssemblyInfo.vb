<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Cameo8.Tests")>
