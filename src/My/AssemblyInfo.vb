Imports System.Reflection

<Assembly: AssemblyTitle("Ebay Ad Maker")>
<Assembly: AssemblyProduct("Ebay Ad Maker")>
<Assembly: AssemblyCopyright("Copyright © 2026")>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("EbayAdMaker.Tests")>
