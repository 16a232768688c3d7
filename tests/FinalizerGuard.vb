<Assembly: HoldFinalizersDuringEachTest>

''' <summary>
''' Under Mono, libgdiplus frees the fonts and images that the collector finalizes on its own
''' thread, and that races the drawing a test does on its thread (now and then a heap corruption
''' ends the run). So while a test runs, the finalizer thread waits in the finalizer of a gate object
''' of this class's own, and the finalizers run between tests, while the test thread waits for them.
''' </summary>
Public Class HoldFinalizersDuringEachTestAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Private Shared ReadOnly evtHeld As New Threading.ManualResetEvent(False)
    Private Shared ReadOnly evtRelease As New Threading.ManualResetEvent(True)

    Private Class Gate
        Protected Overrides Sub Finalize()
            evtHeld.Set()
            evtRelease.WaitOne()
        End Sub
    End Class

    Public Overrides Sub Before(ByVal methodUnderTest As Reflection.MethodInfo)
        evtHeld.Reset()
        evtRelease.Reset()
        DropGate()
        GC.Collect()
        evtHeld.WaitOne(5000)
    End Sub

    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Shared Sub DropGate()
        Dim objGate As New Gate()
    End Sub

    Public Overrides Sub After(ByVal methodUnderTest As Reflection.MethodInfo)
        evtRelease.Set()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
