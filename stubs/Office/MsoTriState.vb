' Stand-in for Microsoft.Office.Core (Office interop, not served here): the tri-state enum the
' program passes to the PowerPoint stand-in.
Namespace Microsoft.Office.Core
    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
    End Enum
End Namespace
