<Assembly: LeftFormsDisposed>

''' <summary>
''' After each test, disposes the forms it left open: Answer looks at every open form, so a form
''' left over from one test would take the answers meant for the next.
''' </summary>
Public Class LeftFormsDisposedAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute
    Public Overrides Sub After(ByVal methodUnderTest As Reflection.MethodInfo)
        For Each Left As Form In Application.OpenForms.Cast(Of Form).ToList
            Left.Dispose()
        Next
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
