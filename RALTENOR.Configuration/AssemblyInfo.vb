Imports System.Reflection

'
' General Information about an assembly is controlled through the following
' set of attributes. Change these attribute values to modify the information
' associated with an assembly.
'
<Assembly: AssemblyTitle("RALTENOR Configuration Framework Handler")> 
<Assembly: AssemblyDescription("Provides programmatic access to configuration settings. This framework handler ships with a sample (db xml) provider.")> 
<Assembly: AssemblyProduct("RALTENOR Configuration Framework")> 
<Assembly: AssemblyCopyright("Example Software, Inc. 2004 - 2007")> 

<Assembly: CLSCompliant(True)> 

<Assembly: AssemblyVersion("4.0.0.0")> 
<Assembly: AssemblyFileVersion("4.0.0.0")> 
