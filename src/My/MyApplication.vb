Namespace My

    Partial Friend Class MyApplication

        ' Mono finalizes a dialog that was closed but never disposed on its finalizer thread, where
        ' GDI+ ends the program: every form shown stays referenced, so none is finalized.
        Private ReadOnly shownForms As New HashSet(Of Global.System.Windows.Forms.Form)

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler Global.System.Windows.Forms.Application.Idle, Sub() shownForms.UnionWith(Global.System.Windows.Forms.Application.OpenForms.Cast(Of Global.System.Windows.Forms.Form))
        End Sub
    End Class
End Namespace
