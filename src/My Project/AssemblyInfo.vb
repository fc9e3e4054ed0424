Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("Infringements")>
<Assembly: AssemblyDescription("Evaluation of drivers' activities against the driving time rules")>
<Assembly: AssemblyCompany("")>
<Assembly: AssemblyProduct("Infringements")>
<Assembly: AssemblyCopyright("")>
<Assembly: ComVisible(False)>

<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>

<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Infringements.Tests")>
