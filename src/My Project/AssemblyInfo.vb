<Assembly: System.Reflection.AssemblyTitle("Long Short Signal")>
<Assembly: System.Reflection.AssemblyDescription("")>
<Assembly: System.Reflection.AssemblyCompany("")>
<Assembly: System.Reflection.AssemblyProduct("Long Short Signal")>
<Assembly: System.Reflection.AssemblyCopyright("Copyright © E. Soldario 2007")>
<Assembly: System.Runtime.InteropServices.ComVisible(False)>

<Assembly: System.Reflection.AssemblyVersion("1.5.0.0")>
<Assembly: System.Reflection.AssemblyFileVersion("1.5.0.0")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("LongShortSignal.Tests")>
