Imports System.Reflection

' TimeMain1 reads the title, and compares the version with the newest release_info row plus ".0":
' the database that CreatetableAccess and Release_Access build is at release 3.0.12.
<Assembly: AssemblyTitle("talleNex")>
<Assembly: AssemblyProduct("talleNex")>
<Assembly: AssemblyVersion("3.0.12.0")>
<Assembly: AssemblyFileVersion("3.0.12.0")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("talleNex.Tests")>
