Imports System.Reflection
Imports Xunit.Sdk

<Assembly: ZALLALIA.Tests.SettleGdiFinalizers>

''' <summary>
''' Before each test, finalizes the GDI+ objects (the fonts of every designer control, pages, bitmaps, graphics) that
''' the tests before it left behind. Mono frees them on its finalizer thread, and libgdiplus (pango, cairo, fontconfig)
''' is not thread-safe: freed there while the test's thread draws, they corrupt the native heap ("double free or
''' corruption", "corrupted size vs. prev_size") and the test host dies. Here they are freed while nothing draws.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class SettleGdiFinalizers
    Inherits BeforeAfterTestAttribute

    Public Overrides Sub Before(methodUnderTest As MethodInfo)
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
