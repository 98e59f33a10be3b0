' The part's modules are Friend; the test project reaches them through this.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("AlroVia.Tests")>

' The program's version: Application.ProductVersion, shown by About, written into saved files and
' compared by Online update with the update server's newest version.
<Assembly: System.Reflection.AssemblyVersion("1.0.0.0")>
