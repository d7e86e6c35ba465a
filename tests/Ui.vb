<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as its user does: Form1's default instance (the one the helpers log to) on
''' an STA thread of its own, the stand-in reader's cassette file in a temp folder, and the modal
''' dialogs that a call opens answered in turn.
''' </summary>
Friend Module Ui

    Public Folder As String

    Public ReadOnly Property Main As Form1
        Get
            Return My.MyProject.Forms.Form1
        End Get
    End Property

    Public Sub Run(body As Action)
        Folder = IO.Path.Combine(IO.Path.GetTempPath(), "sfm-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        ' Mono's file dialog falls back to the desktop when the folder it last showed is gone, and
        ' shows a box that no test answers when the desktop is missing too.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        Environment.SetEnvironmentVariable("CHAMELEON_CASSETTE", Cassette)
        Dim err As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim t As New Threading.Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    err = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                Finally
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToArray()
                                        f.Close()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        FinalizerGate.Close()
        t.Start()
        t.Join()
        FinalizerGate.Release()
        IO.Directory.Delete(Folder, True)
        err?.Throw()
    End Sub

    ''' <summary>
    ''' Holds the finalizer thread while a test runs: libgdiplus frees fonts and regions there
    ''' unsafely while the test's thread draws (heap corruption, seen now and then). What a test
    ''' leaves is freed after it.
    ''' </summary>
    Private Class FinalizerGate
        Private Shared ReadOnly Open As New Threading.ManualResetEventSlim()
        Private Shared ReadOnly Entered As New Threading.ManualResetEventSlim()

        Public Shared Sub Close()
            Open.Reset()
            Entered.Reset()
            Do
                Hold()
                GC.Collect()
            Loop Until Entered.Wait(100)
        End Sub

        Public Shared Sub Release()
            Open.Set()
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Sub

        Private Shared Sub Hold()
            Dim gate As New FinalizerGate()
        End Sub

        Protected Overrides Sub Finalize()
            Entered.Set()
            Open.Wait()
        End Sub
    End Class

    Public ReadOnly Property Cassette As String
        Get
            Return IO.Path.Combine(Folder, "cassette.bin")
        End Get
    End Property

    ''' <summary>Opens the main window and connects the reader through its menu.</summary>
    Public Function Connect() As Form1
        Main.Show()
        Main.PIC32接続ToolStripMenuItem.PerformClick()
        Return Main
    End Function

    ''' <summary>A list's rows, each its cells joined with |, less their NUL and space padding.</summary>
    Public Function RowsOf(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(x) x.Text.TrimEnd(ChrW(0), " "c)))).ToArray()
    End Function

    Public Function Log() As String
        Return String.Join(vbLf, Main.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Function

    ''' <summary>Raises a control's event (OnClick, OnDragDrop ...) so that its Handles run.</summary>
    Public Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ''' <summary>Drops a file on a slot's text box.</summary>
    Public Sub Drop(slot As Integer, path As String)
        Dim box As TextBox = CType(GetType(Form1).GetField("_TextBox_index" & slot, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Main), TextBox)
        Raise(box, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {path}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    Public ReadOnly Yes As Action(Of Form) = Sub(f) CType(f.AcceptButton, Button).PerformClick()
    Public ReadOnly No As Action(Of Form) = Sub(f) CType(f.CancelButton, Button).PerformClick()

    ''' <summary>A file dialog: the name typed into its file-name box, then its accept button.</summary>
    Public Function FileName(path As String) As Action(Of Form)
        Return Sub(f)
                   Dim box As ComboBox = AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   box.Text = path
                   Yes(f)
               End Sub
    End Function

    Public Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>
    ''' Answers the modal dialogs that appear while Call runs, in order; Seen keeps each one's
    ''' caption and message.
    ''' </summary>
    Public Function Answer(action As Action, ParamArray replies() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim queue As New Queue(Of Action(Of Form))(replies)
        Dim handled As New HashSet(Of Form)
        Using timer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                           If f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f) AndAlso queue.Count > 0 Then
                                               handled.Add(f)
                                               Dim shown As Form = f
                                               AddHandler f.VisibleChanged, Sub() If Not shown.Visible Then handled.Remove(shown)
                                               Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                               seen.Add(f.Text & ":" & If(text Is Nothing, "", CStr(text.GetValue(f))))
                                               Dim reply = queue.Dequeue()
                                               f.BeginInvoke(Sub() reply(shown))
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Assert.Empty(queue)
        Return seen
    End Function

End Module
