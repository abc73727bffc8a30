''' <summary>
''' Batch-compresses PDF files by running Ghostscript (gswin32c.exe beside the executable) on each
''' row of ListView_Pdf and reporting progress in that row's columns. Rows come from the file
''' dialog, from drag and drop, or from a folder scan on BackgroundWorkerAddFolders. Each row keeps
''' the full source path in column 6, the output path in column 7 and the creation date in column 8.
''' BtnStart starts BackgroundWorker_PDF, which takes a snapshot of the rows and calls PDF_Compress
''' for each one while PublicVars.PDF_Running stays True. PDF_Compress counts the pages, writes the
''' output, and rejects any result that is larger or has fewer pages. Worker-thread updates reach
''' the form through ListView_Alter and AddNode, which block on Invoke, and the shared counter num
''' tracks finished rows for lblProcessed.
''' </summary>
Public Class MainFRM
    ' Notes :
    ' ListView Column 0 = FileName
    ' ListView Column 1 = Pages
    ' ListView Column 2 = File size
    ' ListView Column 3 = NEW file Size
    ' ListView Column 4 = Ratio 
    ' ListView Column 5 = "Fail, In Progress ,Success"

    Public TotalFiles As Integer = 0
    ''' <summary>
    ''' Count of rows finished in the current run, whatever their outcome. PDF_Compress adds one per
    ''' outcome and AlterItem shows it in lblProcessed. BtnStart_Click and the worker's completion
    ''' reset it to 0. It is written on the worker thread and read on the UI thread.
    ''' </summary>
    Private num As Integer = 0

    ''' <summary>
    ''' Runs on the UI thread, through ListView_Alter. The image index follows the status: 0 when
    ''' added, 1 while working, 2 on success, 3 on failure. lblProcessed is refreshed on every call,
    ''' so it tracks num after each status change.
    ''' </summary>
    Private Sub AlterItem(ByVal item As ListViewItem, _
                                  ByVal subItemIndex As Integer, ByVal value As String, ByVal imageIndex As Integer)
        item.SubItems(subItemIndex).Text = value
        item.ImageIndex = imageIndex
        lblProcessed.Text = num.ToString
    End Sub


    ''' <summary>
    ''' Invoke blocks the compression worker until AlterItem has run. Each status change therefore
    ''' shows before the next step starts, and the item's sub-items are only touched on the UI
    ''' thread.
    ''' </summary>
    Private Sub ListView_Alter(ByVal item As ListViewItem, _
                                  ByVal subItemIndex As Integer, ByVal value As String, ByVal imageIndex As Integer)
        Dim update As New UpdateDelegate( _
        Sub() AlterItem(item, subItemIndex, _
                                       value, imageIndex))
        Invoke(update)
    End Sub


    ''' <summary>
    ''' Returns 0 instead of throwing on any failure, such as a missing gswin32c.exe or output that
    ''' is not a number, so callers treat 0 as "no pages".
    ''' </summary>
    Private Function GetPageCount(ByVal PdfFile As String) As Integer
        Try

            Dim startInfo As New System.Diagnostics.ProcessStartInfo With { _
                                      .CreateNoWindow = True, _
                                      .ErrorDialog = False, _
                                      .UseShellExecute = False, _
                                      .WindowStyle = ProcessWindowStyle.Hidden, _
                                      .RedirectStandardOutput = True, _
                                      .RedirectStandardInput = False, _
                                      .RedirectStandardError = False, _
                                      .FileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) + "\gswin32c.exe" _
                                               }

            ' The path goes inside a PostScript string, so backslashes are doubled and parentheses
            ' escaped; for example, C:\a(1).pdf becomes (C:\\a\(1\).pdf). The command prints the
            ' page count and quits, and -q keeps startup messages off standard output so the first
            ' line read is the number.
            startInfo.Arguments = "-q -dNODISPLAY -dNOPAUSE -c " & """" & "(" & PdfFile.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") (r) file runpdfbegin pdfpagecount = quit" & """"
            Using proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(startInfo)
                Dim output As System.IO.StreamReader = proc.StandardOutput
                If output IsNot Nothing Then
                    Dim s = output.ReadLine()
                    ' CInt throws on an empty or non-numeric line, and the Catch below turns that
                    ' into 0.
                    GetPageCount = CInt(s)
                Else
                    GetPageCount = 0
                End If

            End Using
        Catch ex As Exception
            GetPageCount = 0

        End Try

    End Function

    ''' <summary>
    ''' TargetFile arrives as the output directory but is replaced below by the full output path in
    ''' every branch. Each outcome sets the status in column 5 and adds one to num, so a row counts
    ''' once toward lblProcessed.
    ''' </summary>
    Private Sub PDF_Compress(ByVal SourceFile As String, ByVal TargetFile As String, ByVal LvItem As ListViewItem)
        Try

            Dim fif As New IO.FileInfo(SourceFile)
            Dim SourceFileSize As Integer = fif.Length

            Dim FileName As String = fif.FullName ' test.pdf
            Dim name As String = System.IO.Path.GetFileNameWithoutExtension(FileName)  ' test
            Dim path As String = System.IO.Path.GetDirectoryName(FileName) 'c:\usr\tset

            '  Step 1 : get page counts 
            ListView_Alter(LvItem, 5, "Getting Pages ...", 1)
            ' A source whose pages cannot be counted is rejected before any file is renamed or
            ' written.
            Dim OldPagesCount As Integer = GetPageCount(FileName)
            If (OldPagesCount < 1) Then
                ListView_Alter(LvItem, 5, "Failed ,No pages", 3)
                num = num + 1
                Return
            Else
                ListView_Alter(LvItem, 1, OldPagesCount.ToString, 1)
            End If
            ListView_Alter(LvItem, 5, "Compressing ... ", 1)
            Dim startInfo As New System.Diagnostics.ProcessStartInfo With { _
                                      .CreateNoWindow = True, _
                                      .ErrorDialog = False, _
                                      .UseShellExecute = False, _
                                      .WindowStyle = ProcessWindowStyle.Hidden, _
                                      .RedirectStandardOutput = False, _
                                      .RedirectStandardInput = False, _
                                      .RedirectStandardError = False, _
                                      .FileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) + "\gswin32c.exe" _
                                        }

            'If we are working with overwrite , so , target must be
            '    the same folder as the source BUT ! with diffrent filename
            If PublicVars.PDF_SameSource = True Then
                ' In this mode the shared output folder is overwritten on every call, so the value
                ' left in PublicVars is the folder of the last file processed.
                PublicVars.PDF_OutPutDirectory = path
                If PublicVars.PDF_OverWrt = True Then
                    ' 1. Rename the source , so , not applicable to overwrite it
                    Dim ModifiedSourceFile As String = name & "__OLD.pdf"
                    ' RenameFile takes only the new name, so the renamed file stays in the same
                    ' folder; C:\docs\test.pdf becomes C:\docs\test__OLD.pdf, Ghostscript reads
                    ' from it, and test.pdf is free to be written.
                    My.Computer.FileSystem.RenameFile(FileName, ModifiedSourceFile)
                    SourceFile = System.IO.Path.Combine(path, ModifiedSourceFile)

                    ' 2.target  will be in same source with same name
                    TargetFile = System.IO.Path.Combine(PublicVars.PDF_OutPutDirectory, LvItem.Text)
                End If

                'if adding suffix , then , consider it 
                If PublicVars.PDF_Suffix Then
                    ' The suffix choice sets the final name in this mode too, replacing the target
                    ' chosen in the overwrite step; with the suffix, test.pdf is written as
                    ' Compressed__test.pdf beside the source.
                    TargetFile = System.IO.Path.Combine(PublicVars.PDF_OutPutDirectory, "Compressed__" & LvItem.Text)
                Else
                    TargetFile = System.IO.Path.Combine(PublicVars.PDF_OutPutDirectory, LvItem.Text)
                End If
            Else
                ' With another output folder, LvItem.Text (the source's file name with extension)
                ' is kept, optionally with the Compressed__ prefix.
                If PublicVars.PDF_Suffix Then
                    TargetFile = System.IO.Path.Combine(PublicVars.PDF_OutPutDirectory, "Compressed__" & LvItem.Text)
                Else
                    TargetFile = System.IO.Path.Combine(PublicVars.PDF_OutPutDirectory, LvItem.Text)
                End If
            End If

            ' Ghostscript empties its output file before it reads the source, so an output that is the
            ' source itself (another folder set to the source's own, without the prefix) fails here.
            If String.Equals(System.IO.Path.GetFullPath(TargetFile), System.IO.Path.GetFullPath(SourceFile), StringComparison.OrdinalIgnoreCase) Then Throw New System.IO.IOException("Output is the source file")

            ' gswin32c.exe -sDEVICE=pdfwrite  -dCompatibilityLevel=1.3 -dPDFSETTINGS=/screen 
            ' -dNOPAUSE -dQUIET -dBATCH  -sOutputFile=out.pdf in.pdf
            startInfo.Arguments = String.Format("-sDEVICE=pdfwrite -dCompatibilityLevel=1.4  " & _
                                                " -dPDFSETTINGS=/" & PublicVars.PDF_CompressionSetting & _
                                                " -dNOPAUSE  -dQUIET -dBATCH -sOutputFile=""{0}"" ""{1}""", TargetFile, SourceFile)

            ' The result is judged from the output file checked below, not from the process exit
            ' code.
            Dim proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(startInfo)
            ' Waiting is needed so the checks below see the finished file rather than one still
            ' being written.
            proc.WaitForExit()
            proc.Dispose()

            ListView_Alter(LvItem, 5, "Verifing ...", 1)
            If System.IO.File.Exists(TargetFile) Then
                ' Column 7 keeps the output path that OpenTargetToolStripMenuItem opens.
                ListView_Alter(LvItem, 7, TargetFile, 1)
            Else
                ListView_Alter(LvItem, 5, "Failed", 3)
                num = num + 1
                ' Column 6 still holds the original path, and if that file is gone the source was
                ' renamed to __OLD, so it gets its name back. When the source was never renamed
                ' the file exists and nothing is renamed.
                If PublicVars.PDF_OverWrt AndAlso Not System.IO.File.Exists(LvItem.SubItems(6).Text) Then My.Computer.FileSystem.RenameFile(SourceFile, LvItem.Text)
                Return
            End If

            'Verify pages 
            Dim fif2 As New IO.FileInfo(TargetFile)
            Dim FileName2 As String = fif2.FullName
            ' Counted before the size check but used only after it; a count that fails gives 0 and
            ' so fails the page test.
            Dim NewPagesCount As Integer = GetPageCount(FileName2)
            ' Verify Size
            Dim newFileSize As Integer = fif2.Length
            ' Equal size passes; only a strictly larger output is rejected and deleted.
            If (newFileSize > SourceFileSize) Then
                ' If the new file size is bigger than original , cancelled 
                ListView_Alter(LvItem, 5, "Failed To Compress (Size issue)", 3)
                num = num + 1

                ' The output is deleted first because, without the suffix, it occupies the
                ' source's original path that the rename back from __OLD needs.
                If PublicVars.PDF_OverWrt = True Then
                    Try
                        ' delete the bigger one 
                        System.IO.File.Delete(TargetFile)
                        ' rename the source .. if there is no source 
                        If System.IO.File.Exists(LvItem.SubItems(6).Text) Then
                            ' No need , source file is ok , and target(bigger) is deleted 
                        Else
                            My.Computer.FileSystem.RenameFile(SourceFile, LvItem.Text)
                        End If

                    Catch ex As Exception
                        ' A failed delete or rename only changes the status text, since num was
                        ' already counted above.
                        ListView_Alter(LvItem, 5, "Failed", 3)
                    End Try
                Else
                    ' delete the new bigger one 
                    Try
                        System.IO.File.Delete(TargetFile)
                    Catch ex As Exception
                        ListView_Alter(LvItem, 5, "Failed", 3)
                    End Try
                End If
                Return
            Else
                ' pass , then , Tell the FileSize ! 
                ListView_Alter(LvItem, 3, CInt(newFileSize / 1024).ToString & " KB", 1)
            End If

            ' test new pages
            If NewPagesCount < OldPagesCount Then
                ' Failed !
                ListView_Alter(LvItem, 5, "Failed To Compress (pages issue)", 3)
                ' Only fewer pages fails; an equal or higher count is accepted.
                num = num + 1
                ' Same cleanup as the size failure: delete the output, then restore an __OLD
                ' source when its original path is free.
                If PublicVars.PDF_OverWrt = True Then
                    Try
                        ' delete the new one 
                        System.IO.File.Delete(TargetFile)
                        ' rename the source .. if there is no source 
                        If System.IO.File.Exists(LvItem.SubItems(6).Text) Then
                            ' No need , source file is ok , and target is deleted 
                        Else
                            My.Computer.FileSystem.RenameFile(SourceFile, LvItem.Text)
                        End If
                    Catch ex As Exception
                        ListView_Alter(LvItem, 5, "Failed", 3)
                    End Try
                Else
                    ' delete the new one 
                    Try
                        System.IO.File.Delete(TargetFile)
                    Catch ex As Exception
                        ListView_Alter(LvItem, 5, "Failed", 3)
                    End Try
                End If
                Return
            End If

            ' SUCCESS
            If PublicVars.PDF_OverWrt = True And PublicVars.PDF_SameSource = True Then
                ' Only when overwriting in the source's folder is the renamed __OLD file removed;
                ' in other modes the source stays where it was.
                System.IO.File.Delete(SourceFile)
            End If
            num = num + 1
            ListView_Alter(LvItem, 5, "Success", 2)
            ' calculate ratio , 
            Try
                ' The difference is never negative here, because a larger output was rejected
                ' above; equal sizes give 0 %.
                Dim difference As Long = (SourceFileSize - newFileSize)
                ' For example, 1,000,000 bytes shrunk to 400,000 gives 600,000 * 100 / 1,000,000 =
                ' 60 %. The Catch shows "- %" if this throws.
                Dim ratio As Integer = CInt((difference * 100) / SourceFileSize)
                ListView_Alter(LvItem, 4, ratio & " %", 2)
            Catch
                ListView_Alter(LvItem, 4, "- %", 2)
            End Try

        Catch ex As Exception
            ' Catches anything thrown above, including the same-path IOException and failed
            ' renames.
            num = num + 1
            ListView_Alter(LvItem, 5, "Failed", 3)
            ' An overwrite source that was renamed to __OLD gets its original name back.
            If PublicVars.PDF_OverWrt AndAlso Not System.IO.File.Exists(LvItem.SubItems(6).Text) Then My.Computer.FileSystem.RenameFile(SourceFile, LvItem.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Runs the folder scan in Back_AddFilesWithSubFolders off the UI thread, and its completion
    ''' handler restores the buttons.
    ''' </summary>
    Private WithEvents BackgroundWorkerAddFolders As New ComponentModel.BackgroundWorker
    Private Sub BtnAddFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddFiles.Click
        AddFiles("pdf")
        ' TotalFiles is recounted from the list instead of being added to, so files that failed to
        ' load are not counted.
        TotalFiles = ListView_Pdf.Items.Count
        lblFilesCount.Text = TotalFiles.ToString
    End Sub

    Private Sub AddFiles(ByVal Ext As String)
        ' For example, Ext "pdf" gives the filter "pdf Files|*.pdf". A selected file that AddNode
        ' cannot read is skipped without a message.
        OpenFileDialog1.Filter = Ext & " Files|*." & Ext & ""
        Dim dialog As DialogResult = OpenFileDialog1.ShowDialog()
        If dialog = DialogResult.OK Then
            For Each fil In OpenFileDialog1.FileNames
                Try
                    AddNode(fil)
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub


#Region "Add Files with sub folders"


    ''' <summary>
    ''' Empty until a folder is picked, and again when the dialog is cancelled. btnAddFolders_Click
    ''' scans nothing while it is empty.
    ''' </summary>
    Dim folderPath As String = String.Empty

    ''' <summary>
    ''' Only records the choice; the scan itself runs on the worker.
    ''' </summary>
    Private Sub _AddFilesWithSubFolders()
        Dim fd As New FolderBrowserDialog
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            folderPath = fd.SelectedPath
        Else
            folderPath = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first with an explicit stack instead of recursion, starting at
    ''' folderPath, and subfolders are taken in reverse of the order GetDirectories returns. A
    ''' folder whose files cannot be listed is skipped along with every folder below it, since its
    ''' subfolders are pushed only after its files.
    ''' </summary>
    Private Sub Back_AddFilesWithSubFolders()
        Dim folders As Stack(Of String) = New Stack(Of String)()
        folders.Push(folderPath)
        While folders.Count > 0

            Dim current As String = folders.Pop()

            Try

                Dim dir As IO.DirectoryInfo = New IO.DirectoryInfo(current)

                For Each file As IO.FileInfo In dir.GetFiles("*.pdf")
                    Try
                        AddNode(file.FullName)
                        ' TotalFiles grows from its current value rather than being recounted, and
                        ' only when AddNode did not throw; RunWorkerCompleted shows the result.
                        TotalFiles = TotalFiles + 1
                    Catch ex As Exception
                    End Try


                Next

                For Each dirPath In System.IO.Directory.GetDirectories(current)
                    folders.Push(dirPath)
                Next

            Catch

            End Try

        End While
    End Sub

#Region "BackWorker Add Folders ..."
    Private Sub BackgroundWorkerAddFolders_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerAddFolders.DoWork
        ' Runs on a thread-pool thread, so every row it adds goes through AddNode's Invoke.
        Back_AddFilesWithSubFolders()
    End Sub

    ''' <summary>
    ''' Re-enables the buttons disabled in btnAddFolders_Click and shows the new file count.
    ''' </summary>
    Private Sub BackgroundWorkerAddFolders_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerAddFolders.RunWorkerCompleted
        ' Runs on the UI thread after the scan, so the controls can be set directly.
        MainLoading.Visible = False
        btnAddFolders.Enabled = True
        BtnAddFiles.Enabled = True
        BtnStart.Enabled = True
        BtnClear.Enabled = True
        lblFilesCount.Text = TotalFiles.ToString
    End Sub

    Private Sub btnAddFolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolders.Click
        _AddFilesWithSubFolders()
        ' Cancelling the dialog leaves folderPath empty, so nothing is scanned and no button is
        ' disabled.
        If Not folderPath = String.Empty Then

            ' RunWorkerAsync throws on a busy worker, hence the check. Disabling Start and Clear
            ' keeps the list from being compressed or cleared while rows are still arriving.
            If BackgroundWorkerAddFolders.IsBusy <> True Then
                ' start the background worker  
                btnAddFolders.Enabled = False
                BtnAddFiles.Enabled = False
                BtnStart.Enabled = False
                BtnClear.Enabled = False
                MainLoading.Visible = True
                BackgroundWorkerAddFolders.RunWorkerAsync()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Adds one file's row. From the scan thread it re-enters itself on the UI thread, and Invoke
    ''' holds the scan until the row is added. AddFiles and the drop call it on the UI thread.
    ''' </summary>
    Private Sub AddNode(ByVal file As String)
        ' Invoke rather than BeginInvoke, so the scan waits for each row to be added.
        If Me.InvokeRequired Then
            Me.Invoke(Sub() AddNode(file))
        Else
            ' Throws for a path that cannot be read; every caller wraps AddNode in a Try and skips
            ' that file.
            Dim d As DateTime = My.Computer.FileSystem.GetFileInfo(file).CreationTime
            Dim List_Item As New ListViewItem
            ' The file name with extension, which PDF_Compress also uses as the output file name.
            List_Item.Text = System.IO.Path.GetFileName(file)
            Dim fif As New IO.FileInfo(file)
            List_Item.SubItems.Add("") 'pages
            ' The size in KB is rounded by CInt, which rounds halves to even. For example, 1536
            ' bytes gives 1.5, shown as 2 KB, and 2560 bytes gives 2.5, shown as 2 KB.
            List_Item.SubItems.Add(CInt(fif.Length / 1024).ToString & " KB")
            List_Item.SubItems.Add("") 'new size size
            List_Item.SubItems.Add("") 'ratio 
            List_Item.SubItems.Add("") 'status
            ' Column 6: full source path, used as the compression input and to detect a renamed
            ' source.
            List_Item.SubItems.Add(file)
            ' Column 7: output path, filled once the output has been written.
            List_Item.SubItems.Add("")
            List_Item.SubItems.Add(d.ToShortDateString)
            List_Item.ImageIndex = 0
            ListView_Pdf.Items.Add(List_Item)
        End If
    End Sub

#End Region

#End Region


#Region "Listview pdf"
#Region "Back worker PDF "
    ''' <summary>
    ''' Copies the rows into a new list on the UI thread, so the worker loops over a snapshot and
    ''' never enumerates the ListView itself; rows added later are not part of that run.
    ''' </summary>
    Private Function GetListviewitems(ByVal ls As ListView) As List(Of ListViewItem)
        If ls.InvokeRequired Then
            Return CType(ls.Invoke(New Func(Of ListView, List(Of ListViewItem))(AddressOf GetListviewitems), New Object() {ls}), List(Of ListViewItem))
        Else
            Return ls.Items.Cast(Of ListViewItem)().ToList()
        End If

    End Function
    Private Sub BackgroundWorker_PDF_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_PDF.DoWork

        Dim itm As ListViewItem
        For Each itm In GetListviewitems(ListView_Pdf)

            ' Checked for each row, so Stop takes effect after the current file and the remaining
            ' rows are skipped. Every row is compressed again on each run, whatever its status
            ' column shows.
            If PublicVars.PDF_Running Then
                Try
                    ' Column 6 supplies the source path; the output directory passed here is
                    ' replaced inside PDF_Compress.
                    PDF_Compress(itm.SubItems(6).Text, PublicVars.PDF_OutPutDirectory, itm)
                Catch ex As Exception
                    ' just skip 
                End Try
            End If
        Next
    End Sub
#End Region
#End Region

    Private Sub BackgroundWorker_PDF_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_PDF.RunWorkerCompleted
        ' Runs on the UI thread when the loop ends, whether it finished or was stopped, and puts
        ' the button back to its start state.
        RibbonPanel6.Text = "Compress"
        BtnStart.Image = My.Resources.Resources.Forward_32x32
        PublicVars.PDF_Running = False
        num = 0
    End Sub


    Private Sub BtnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStart.Click
        ' The same button starts and stops, with PublicVars.PDF_Running as the switch.
        If PublicVars.PDF_Running = False Then
            ' if not runing , start 
            If PublicVars.PDF_OverWrt Then
                If MessageBox.Show("Overwrite files ? are you sure ?", "Overwrite Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                    Return

                End If
            End If
            ' An empty output folder is allowed only when writing beside each source, as
            ' PDF_Compress then sets the folder itself.
            If PublicVars.PDF_OutPutDirectory = String.Empty Then
                If PublicVars.PDF_SameSource = False Then
                    MsgBox("Select Destination path")
                    Return
                End If
            End If

            PublicVars.PDF_Running = True
            ' If a stopped run is still finishing its current file the worker is busy, and the
            ' flag set above lets that run carry on through the remaining rows instead of starting
            ' a new one.
            If BackgroundWorker_PDF.IsBusy <> True Then
                num = 0
                ' start the background worker  
                BackgroundWorker_PDF.RunWorkerAsync()
                RibbonPanel6.Text = "STOP !"
                BtnStart.Image = My.Resources.Resources.Stop_32x32
            End If

        Else
            ' Only clears the flag; the file in progress is finished, and the completion handler
            ' runs when the loop ends.
            PublicVars.PDF_Running = False
            RibbonPanel6.Text = "Compress"
            BtnStart.Image = My.Resources.Resources.Forward_32x32
        End If
    End Sub

    Private Sub BtnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOptions.Click
        Dim frm As New Pdf_Options
        frm.ShowDialog()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ListView_Pdf.Items.Clear()
    End Sub

    Private Sub RemoveFromListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveFromListToolStripMenuItem.Click
        Try
            ' With no selection SelectedItems(0) throws, and the Catch ignores it.
            ListView_Pdf.SelectedItems(0).Remove()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OpenSourceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenSourceToolStripMenuItem.Click
        Try
            ' Opens the source with the program associated with its type; errors such as a missing
            ' file are ignored.
            System.Diagnostics.Process.Start(ListView_Pdf.SelectedItems(0).SubItems(6).Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OpenTargetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenTargetToolStripMenuItem.Click
        Try
            ' Column 7 is empty until a row's output has been written, so before that the call
            ' fails and nothing happens.
            System.Diagnostics.Process.Start(ListView_Pdf.SelectedItems(0).SubItems(7).Text)
        Catch

        End Try
    End Sub

    Private Sub ListView_Pdf_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView_Pdf.DragDrop
        ' adding files from dragging 

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim strFiles As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
            For Each strFile As String In strFiles
                ' A folder, or a file that cannot be read, is skipped without any message.
                Try
                    ' The extension is compared in lower case, so ".PDF" is added too.
                    If My.Computer.FileSystem.GetFileInfo(strFile).Extension.ToLower = ".pdf" Then
                        AddNode(strFile)
                    End If
                Catch ex As Exception

                End Try

            Next
        End If
        ' Recounted after the drop so the label matches the list.
        TotalFiles = ListView_Pdf.Items.Count
        lblFilesCount.Text = TotalFiles.ToString
    End Sub

    Private Sub ListView_Pdf_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView_Pdf.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Copy lets the DragDrop event fire for file drops; any other data is refused.
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start("www.vendor-site.example")
    End Sub

    ' ListView_Alter hands each row update to the UI thread through this delegate.
    Private Delegate Sub UpdateDelegate()


    Private Sub MainFRM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
