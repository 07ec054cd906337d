Namespace My

    ''' <summary>
    ''' Inicio del programa: Form1 es la ventana principal.
    ''' </summary>
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SelviRo.Form1
        End Sub

        ''' <summary>
        ''' Cuando Form1_Load cierra la ventana, Mono sigue mostrándola ya desechada y falla en
        ''' XplatUIX11.SetMenu; el programa termina entonces sin ese error.
        ''' </summary>
        Protected Overrides Sub OnRun()
            Try
                MyBase.OnRun()
            Catch ex As NullReferenceException When Me.MainForm Is Nothing OrElse Me.MainForm.IsDisposed
            End Try
        End Sub

    End Class

End Namespace
