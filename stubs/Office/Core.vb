' Stand-in for Microsoft Office's shared type library (office.dll, namespace Microsoft.Office.Core),
' which can't be had here: only the enum that the program reads, with Office's own numbers.
Namespace Microsoft.Office.Core
    Public Enum MsoAutomationSecurity
        msoAutomationSecurityLow = 1
        msoAutomationSecurityByUI = 2
        msoAutomationSecurityForceDisable = 3
    End Enum
End Namespace
