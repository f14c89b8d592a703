Imports WindowsApplication1

''' <summary>
''' Each test shows a new Form1 inside Ui.Run and clicks one menu item through PerformClick.
''' </summary>
Public Class MenuTests

    <Fact>
    Sub HelpOpensTheHelpFileBesideTheProgram()
        Ui.Run(Sub()
                   Dim f As New Form1()
                   f.Show()
                   f.ToolStripMenuItem2.PerformClick()
                   ' The help path must be the executable's folder joined with rf_help.html, the
                   ' value Form3 navigates to.
                   Dim expected = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "rf_help.html")
                   Assert.Equal(expected, Module1.str2E)
                   Assert.True(File.Exists(expected))
                   ' No dialog answer is queued, so a modal help window would block here until
                   ' Run's time limit.
                   Assert.Single(Application.OpenForms.OfType(Of Form3)())
               End Sub)
    End Sub

    <Fact>
    Sub VersionWindowShowsTheAssemblyVersion()
        Ui.Run(Sub()
                   Dim f As New Form1()
                   f.Show()
                   f.リネームファルコンのバージョン情報ToolStripMenuItem.PerformClick()
                   Dim version = Application.OpenForms.OfType(Of Form2)().Single()
                   ' The check uses Contains, because the label puts text before the version.
                   Assert.Contains(GetType(Form1).Assembly.GetName().Version.ToString(), version.Label2.Text)
               End Sub)
    End Sub

    <Fact>
    Sub ExitClosesTheWindow()
        Ui.Run(Sub()
                   Dim f As New Form1()
                   f.Show()
                   f.終了ToolStripMenuItem.PerformClick()
                   Assert.True(f.IsDisposed)
               End Sub)
    End Sub

End Class
