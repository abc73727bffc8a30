''' <summary>
''' Checks the main form's layout and the ways its list is filled, emptied and used. The tests start
''' the application, add files by dialog, folder scan and drag and drop, remove rows, and open the
''' source, target and logo. Each test opens a fresh form through Open and drives it with the Ui
''' helpers. A new row's nine subitems hold the name, the size in column 2, the source path in
''' column 6 and the creation date in column 8; the others stay blank until a run.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub StartShowsRibbonListStatusAndLogo()
        Dim started As MainFRM = Nothing
        ' Main runs its own message loop. The answer receives the first window it shows, which
        ' proves it is a MainFRM, and closing that window lets Main return.
        Assert.True(Answering(Sub(window)
                                  started = CType(window, MainFRM)
                                  window.Close()
                              End Sub, Sub() Pdf_Compressor.My.MyApplication.Main({})))
        Assert.NotNull(started)
        Using form = Open()
            ' The ribbon docks at the top and the split container starts right below it.
            Assert.Equal(0, form.MainRibbon.Top)
            Assert.Equal(form.MainRibbon.Bottom, form.SplitContainer1.Top)
            Assert.Equal("Menu", form.RibbonTab1.Text)
            Dim captions = {form.RibbonPanel1, form.RibbonPanel4, form.RibbonPanel5, form.RibbonPanel6, form.RibbonPanel2}.Select(Function(p) p.Text)
            Assert.Equal({"Add Files", "Clear", "Options", "Compress", "Add Files in Folders"}, captions)
            ' Descendants walks controls in order, so this list is the on-screen button order,
            ' which must follow the panels' order.
            Dim order = Descendants(form.MainRibbon).OfType(Of Button)().ToList()
            Assert.Equal({form.BtnAddFiles, form.BtnClear, form.BtnOptions, form.BtnStart, form.btnAddFolders}.Select(Function(b) Shown(form, b)), order)
            Assert.Equal(9, form.ListView_Pdf.Columns.Count)
            ' The image list must hold exactly four images.
            Assert.Equal(4, form.ImageList2.Images.Count)
            Assert.True(form.StatusStrip1.Visible)
            Assert.NotNull(form.PictureBox1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub AddFilesListsEachPickedFile()
        Dim folder = NewFolder()
        Dim a = Path.Combine(folder, "a.pdf"), b = Path.Combine(folder, "b.pdf")
        ' 3072 bytes is 3 × 1024, so the size cell reads exactly "3 KB".
        File.WriteAllBytes(a, New Byte(3071) {})
        File.WriteAllBytes(b, New Byte(10) {})
        Using form = Open()
            AddFiles(form, a, b)
            Assert.Equal("pdf Files|*.pdf", form.OpenFileDialog1.Filter)
            Dim row = form.ListView_Pdf.Items(0)
            Assert.Equal({"a.pdf", "", "3 KB", "", "", "", a, "", File.GetCreationTime(a).ToShortDateString()}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
            Assert.Equal("b.pdf", form.ListView_Pdf.Items(1).Text)
            Assert.Equal("2", form.lblFilesCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddFilesInFoldersScansSubfoldersInTheBackground()
        Dim folder = NewFolder()
        ' Two PDFs sit in nested subfolders with a .txt beside one, so the scan must recurse and
        ' keep only PDFs.
        NewFiles(folder, "top.pdf", Path.Combine("sub", "one.pdf"), Path.Combine("sub", "deeper", "two.pdf"), Path.Combine("sub", "note.txt"))
        Using form = Open()
            Assert.True(Answering(PickFolder(folder), Sub() Click(form, form.btnAddFolders)))
            Dim buttons = {form.BtnAddFiles, form.BtnClear, form.BtnStart, form.btnAddFolders}
            ' Right after the dialog closes the scan is still running. The loading image shows and
            ' these four buttons are disabled, while Options is not checked.
            Assert.True(form.MainLoading.Visible)
            Assert.All(buttons, Sub(b) Assert.False(Shown(form, b).Enabled))
            WaitFor(Function() Not form.MainLoading.Visible)
            Assert.All(buttons, Sub(b) Assert.True(Shown(form, b).Enabled))
            ' The scan gives no fixed order, so names are sorted before comparing.
            Assert.Equal({"one.pdf", "top.pdf", "two.pdf"}, RowNames(form).OrderBy(Function(n) n))
            ' Cancel on the folder dialog adds nothing, and the count stays at three.
            Assert.True(Answering(Sub(window) Press(window, "Cancel"), Sub() Click(form, form.btnAddFolders)))
            WaitFor(Function() Not form.MainLoading.Visible)
            Assert.Equal(3, form.ListView_Pdf.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DroppedPdfFilesAreListed()
        Dim folder = NewFolder()
        ' The entry under folder.pdf is replaced by its folder, so a directory with a .pdf name is
        ' dropped too. big.pdf is grown past Integer.MaxValue bytes without writing data.
        Dim files = NewFiles(folder, "a.pdf", Path.Combine("folder.pdf", "x.pdf"), "b.txt", "c.PDF", "big.pdf")
        files(1) = Path.GetDirectoryName(files(1))
        Using big = File.OpenWrite(files(4))
            big.SetLength(CLng(Integer.MaxValue) + 1)
        End Using
        Using form = Open()
            Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            Raise(form.ListView_Pdf, "OnDragDrop", drop)
            ' Only files ending in .pdf, in any case, are kept, in drop order; the folder and the
            ' text file are skipped.
            Assert.Equal({"a.pdf", "c.PDF", "big.pdf"}, RowNames(form))
            Assert.Equal(files(0), form.ListView_Pdf.Items(0).SubItems(6).Text)
            ' 2,147,483,648 bytes / 1024 = 2,097,152, which reads correctly only if the length is
            ' not squeezed into an Integer.
            Assert.Equal("2097152 KB", form.ListView_Pdf.Items(2).SubItems(2).Text)
            Assert.Equal("3", form.lblFilesCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveFromListAndClearEmptyTheList()
        Dim files = NewFiles(NewFolder(), "a.pdf", "b.pdf", "c.pdf")
        Using form = Open()
            AddFiles(form, files)
            ' With no row selected, Remove leaves all three rows.
            form.RemoveFromListToolStripMenuItem.PerformClick()
            Assert.Equal(3, form.ListView_Pdf.Items.Count)
            form.ListView_Pdf.Items(1).Selected = True
            form.RemoveFromListToolStripMenuItem.PerformClick()
            Assert.Equal({"a.pdf", "c.pdf"}, RowNames(form))
            Click(form, form.BtnClear)
            Assert.Empty(form.ListView_Pdf.Items)
        End Using
    End Sub

    ''' <summary>
    ''' Makes the file an executable that leaves a mark beside itself when it runs.
    ''' </summary>
    Private Function Opener(ByVal file As String) As String
        IO.File.WriteAllText(file, "#!/bin/sh" & vbLf & "touch '" & file & ".opened'" & vbLf)
        ' Making the script executable lets the system run it when the form hands its path over to
        ' be opened; the mark file then proves it ran.
        Process.Start("chmod", "+x '" & file & "'").WaitForExit()
        Return file & ".opened"
    End Function

    <Fact>
    Public Sub OpenSourceOpenTargetAndLogoHandOverTheirPaths()
        Dim folder = NewFolder()
        Dim source = Path.Combine(folder, "source.pdf"), target = Path.Combine(folder, "target.pdf")
        Dim sourceMark = Opener(source), targetMark = Opener(target)
        Using form = Open()
            AddFiles(form, source)
            form.ListView_Pdf.Items(0).Selected = True
            ' The first click comes while the target cell is blank. The cell is then filled by
            ' hand so a later click has a path to hand over.
            form.OpenTargetToolStripMenuItem.PerformClick()
            form.ListView_Pdf.Items(0).SubItems(7).Text = target
            form.OpenSourceToolStripMenuItem.PerformClick()
            WaitFor(Function() File.Exists(sourceMark))
            form.OpenTargetToolStripMenuItem.PerformClick()
            WaitFor(Function() File.Exists(targetMark))

            Dim here = Environment.CurrentDirectory
            ' The logo's target is a relative name, so switching the current folder makes it
            ' resolve to the script made here. Finally puts the folder back for other tests.
            Environment.CurrentDirectory = folder
            Try
                Dim logoMark = Opener(Path.Combine(folder, "www.vendor-site.example"))
                ' PictureBox has no PerformClick, so OnClick is raised directly.
                Raise(form.PictureBox1, "OnClick", EventArgs.Empty)
                WaitFor(Function() File.Exists(logoMark))
            Finally
                Environment.CurrentDirectory = here
            End Try
        End Using
    End Sub
End Class
