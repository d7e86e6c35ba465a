Public Class StartTests

    <Fact>
    Public Sub The_program_starts_with_its_main_form()
        Run(Sub()
                Dim app = My.MyProject.Application
                Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
                Dim form = CType(GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", flags).GetValue(app), Form)
                form.Show()
                Application.DoEvents()
                Assert.Same(Main, form)
                Assert.True(form.Visible)
                Assert.Equal("SFメモリ書換2 for カメレオンUSB [V1.04] ", form.Text)
            End Sub)
    End Sub

End Class
