Public Class Form1Tests

    <Fact>
    Public Sub StartOpensForm1AsTheMainForm()
        Dim app As New My.MyApplication()
        Dim shown As Form() = Nothing
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    timer.Stop()
                    shown = Application.OpenForms.OfType(Of Form)().ToArray()
                    Array.ForEach(shown, Sub(f) f.Close())
                End Sub
            timer.Start()
            app.Run(New String() {})
        End Using
        Assert.IsType(Of Form1)(Assert.Single(shown))
    End Sub
End Class
