Partial Public NotInheritable Class SplashScreen
    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Falls back to the assembly file name without extension when the assembly title is empty.
        Me.ApplicationTitle.Text = If(My.Application.Info.Title <> "", My.Application.Info.Title, System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
        Me.Copyright.Text = My.Application.Info.Copyright
    End Sub
End Class
