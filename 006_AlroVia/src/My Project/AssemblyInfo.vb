' The part's modules are Friend; the test project reaches them through this.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("AlroVia.Tests")>
