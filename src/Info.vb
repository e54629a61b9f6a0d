Imports System.Reflection
Imports System.Resources
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("EXCEL必备工具箱")> 
<Assembly: AssemblyCompany("EXCEL VBA 信捷PLC上位机")> 
<Assembly: AssemblyProduct("EXCELBXGJX")> 
<Assembly: AssemblyCopyright("Copyright © 2016")> 
<Assembly: AssemblyTrademark("")> 
<Assembly: AssemblyVersion("12.80.0.0")> 
<Assembly: AssemblyFileVersion("12.80.0.0")> 
<Assembly: NeutralResourcesLanguageAttribute("zh-CN")> 
<Assembly: ComVisible(False)> 
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Tests")> 
