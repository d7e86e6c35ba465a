''' <summary>
''' Checks start-up: one test builds the main form as the application framework does and expects
''' Form1's default instance, shown, with its title; the other runs a same-named process first and
''' expects Main.Show to raise one dialog and keep the form hidden.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub The_program_starts_with_its_main_form()
        Run(Sub()
                Dim app = My.MyProject.Application
                Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                ' OnCreateMainForm is protected, so reflection calls it to set MainForm, which is
                ' then read back from the base class that declares it.
                app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
                Dim form = CType(GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", flags).GetValue(app), Form)
                form.Show()
                Application.DoEvents()
                Assert.Same(Main, form)
                Assert.True(form.Visible)
                Assert.Equal("SFメモリ書換2 for カメレオンUSB [V1.04] ", form.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_second_copy_is_refused()
        Run(Sub()
                ' Another process under this process's name, as a second copy of the program is.
                Dim copy = IO.Path.Combine(Folder, Process.GetCurrentProcess().ProcessName)
                ' /bin/sleep idles for the 30 seconds it is given, which outlives the check.
                IO.File.Copy("/bin/sleep", copy)
                Using other = Process.Start(copy, "30")
                    Try
                        Dim seen = Answer(AddressOf Main.Show, Yes)
                        Assert.Equal({"SFメモリ書換:多重起動はできません。"}, seen)
                        Assert.False(Main.Visible)
                    Finally
                        other.Kill()
                    End Try
                End Using
            End Sub)
    End Sub

End Class
