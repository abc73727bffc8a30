''' <summary>
''' Drives the program's windows as a user does: opens the main form, clicks its ribbon buttons and
''' menu items, and answers the modal dialogs that a click opens.
''' </summary>
Module Ui

    ''' <summary>
    ''' A fresh main form with the settings at their start values, shown on this thread.
    ''' </summary>
    Function Open() As MainFRM
        PDF_CompressionSetting = "ebook"
        PDF_OutPutDirectory = String.Empty
        PDF_SameSource = True
        PDF_OverWrt = False
        PDF_Running = False
        PDF_Suffix = True
        Dim form As New MainFRM
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Pumps messages until the condition holds; fails the test after a minute.
    ''' </summary>
    Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim watch = Stopwatch.StartNew()
        While Not condition()
            If watch.Elapsed.TotalSeconds > 60 Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    ''' <summary>
    ''' The on-screen button that shows a ribbon button (each carries its own image).
    ''' </summary>
    Function Shown(ByVal form As MainFRM, ByVal button As RibbonButton) As Button
        Return Descendants(form).OfType(Of Button)().Single(Function(b) b.Image Is button.Image)
    End Function

    Sub Click(ByVal form As MainFRM, ByVal button As RibbonButton)
        Shown(form, button).PerformClick()
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as Windows Forms does.
    ''' </summary>
    Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>
    ''' Runs the action; the first modal window that it opens is handed to the answer, which must
    ''' close it. Returns whether a window opened.
    ''' </summary>
    Function Answering(ByVal answer As Action(Of Form), ByVal action As Action) As Boolean
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim answered = False
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso Not before.Contains(f))
                                   If dialog IsNot Nothing AndAlso Not answered Then
                                       answered = True
                                       timer.Stop()
                                       answer(dialog)
                                   End If
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return answered
    End Function

    ''' <summary>
    ''' Presses the button of a message box or dialog by its caption.
    ''' </summary>
    Sub Press(ByVal dialog As Form, ByVal caption As String)
        Descendants(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
    End Sub

    Private Function Field(ByVal dialog As FileDialog, ByVal name As String) As Object
        Return GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
    End Function

    ''' <summary>
    ''' Answers Mono's file dialog with the given files, as if typed in its file name box.
    ''' </summary>
    Function PickFiles(ByVal dialog As OpenFileDialog, ByVal ParamArray files As String()) As Action(Of Form)
        Return Sub(window)
                   CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = String.Join(" ", files.Select(Function(f) """" & f & """"))
                   CType(Field(dialog, "openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Answers Mono's folder dialog with the given folder.
    ''' </summary>
    Function PickFolder(ByVal folder As String) As Action(Of Form)
        Return Sub(window)
                   Dim tree = Descendants(window).OfType(Of TreeView)().Single()
                   Dim dialog = CType(tree.GetType().GetField("parentDialog", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(tree), FolderBrowserDialog)
                   dialog.SelectedPath = folder
                   Press(window, "OK")
               End Sub
    End Function

    ''' <summary>
    ''' Adds the files to the list through the Add Files button and its dialog.
    ''' </summary>
    Sub AddFiles(ByVal form As MainFRM, ByVal ParamArray files As String())
        Assert.True(Answering(PickFiles(form.OpenFileDialog1, files), Sub() Click(form, form.BtnAddFiles)))
    End Sub

    Function RowNames(ByVal form As MainFRM) As IEnumerable(Of String)
        Return form.ListView_Pdf.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text)
    End Function

    ''' <summary>
    ''' Writes a small text file under each name in the folder and returns their paths.
    ''' </summary>
    Function NewFiles(ByVal folder As String, ByVal ParamArray names As String()) As String()
        Dim files = names.Select(Function(n) Path.Combine(folder, n)).ToArray()
        For Each f In files
            Directory.CreateDirectory(Path.GetDirectoryName(f))
            File.WriteAllText(f, "x")
        Next
        Return files
    End Function

    ''' <summary>
    ''' A new empty folder for one test.
    ''' </summary>
    Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "pdfc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
