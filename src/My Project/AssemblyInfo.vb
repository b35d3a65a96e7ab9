Imports System.Reflection

<Assembly: AssemblyTitle("Dalnovel HO")>
<Assembly: AssemblyDescription("Head office: master data, journals, purchasing and payables, stock, reports, data exchange with the outlets")>
<Assembly: AssemblyCompany("Dalnovel")>
<Assembly: AssemblyProduct("Dalnovel HO")>
<Assembly: AssemblyCopyright("Copyright © Dalnovel 2026")>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Dalnovel.Tests")>
