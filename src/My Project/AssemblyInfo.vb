Imports System.Reflection
Imports System.Runtime.CompilerServices

<Assembly: AssemblyTitle("Easy BlindScan")>
<Assembly: AssemblyCompany("Obvitro-Software")>
<Assembly: AssemblyProduct("Easy BlindScan")>
<Assembly: AssemblyCopyright("Obvitro-Software")>
<Assembly: AssemblyTrademark("EBS")>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: InternalsVisibleTo("EasyBlindScan.Tests")>
