Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Joker_SpadesII.Table
        End Sub

        ' Mono's GDI text rendering measures the table's bordered AutoSize labels too small and
        ' leaves their text unpainted, so Main, which reads this, keeps the compatible (GDI+) text rendering.
        Protected Shared Shadows ReadOnly Property UseCompatibleTextRendering() As Boolean
            Get
                Return True
            End Get
        End Property
    End Class
End Namespace
