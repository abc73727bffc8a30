''' <summary>
''' Runs the compressor end to end through the main form. Each test builds PDFs with Ghostscript or
''' by hand, adds them through the Add Files dialog, clicks Compress, and reads the outcome from the
''' list's cells. As the asserts read them, column 5 holds the status, 7 the output path, 3 the new
''' size and 4 the percentage. The settings PDF_OverWrt, PDF_Suffix, PDF_SameSource and
''' PDF_OutPutDirectory are shared module state that Open resets; each test changes them before
''' clicking. PDF_Running tells when a run has ended.
''' </summary>
Public Class CompressTests

    ''' <summary>
    ''' A one-page PDF with a large noisy image, made by Ghostscript; it shrinks under /ebook.
    ''' </summary>
    Private Function BigPdf(ByVal folder As String, ByVal name As String) As String
        Dim file = Path.Combine(folder, name)
        Dim script = Path.Combine(folder, name & ".ps")
        ' The page is 288 by 288 points, and the image data comes from rand.
        IO.File.WriteAllText(script, "<< /PageSize [288 288] >> setpagedevice 72 72 translate 144 144 scale " &
                             "600 600 8 [600 0 0 -600 0 600] { 600 string dup length 1 sub 0 1 3 -1 roll { 1 index exch rand 256 mod put } for } image showpage")
        ' Waiting for Ghostscript to exit means the PDF exists before the test uses it. The script
        ' is then deleted so the folder holds only PDFs, which the directory-listing asserts later
        ' count on.
        Process.Start("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=pdfwrite -sOutputFile=""" & file & """ """ & script & """").WaitForExit()
        IO.File.Delete(script)
        Return file
    End Function

    ''' <summary>
    ''' A PDF of a few bytes, written by hand; Ghostscript's output of it is bigger.
    ''' </summary>
    Private Function TinyPdf(ByVal folder As String, ByVal name As String) As String
        Dim file = Path.Combine(folder, name)
        ' Three objects make up the whole file: a catalog, a page tree and one 72-point page.
        ' Ghostscript's rewrite of it comes out larger, which gives the overwrite test its size
        ' case.
        IO.File.WriteAllText(file, "%PDF-1.4" & vbLf & "1 0 obj<</Type/Catalog/Pages 2 0 R>>endobj 2 0 obj<</Type/Pages/Kids[3 0 R]/Count 1>>endobj " &
                             "3 0 obj<</Type/Page/Parent 2 0 R/MediaBox[0 0 72 72]>>endobj" & vbLf & "trailer<</Root 1 0 R>>" & vbLf & "%%EOF" & vbLf)
        Return file
    End Function

    ''' <summary>
    ''' Subitem 0 is the file name, so column numbers in the tests count from it.
    ''' </summary>
    Private Function Cell(ByVal form As MainFRM, ByVal row As Integer, ByVal column As Integer) As String
        Return form.ListView_Pdf.Items(row).SubItems(column).Text
    End Function

    ''' <summary>
    ''' Clicks Compress and waits until the run has ended.
    ''' </summary>
    Private Sub Compress(ByVal form As MainFRM)
        ' Click returns as soon as the background run starts. WaitFor pumps messages so the run's
        ' completion reaches the form before the flag is read again.
        Click(form, form.BtnStart)
        WaitFor(Function() Not PDF_Running)
    End Sub

    <Fact>
    Public Sub CompressBesideTheSourceWithSuffix()
        Dim folder = NewFolder()
        ' The second name holds an unbalanced parenthesis, so output naming must carry it through
        ' unchanged.
        Dim a = BigPdf(folder, "a.pdf"), b = BigPdf(folder, "b (1.pdf")
        Dim size = New FileInfo(a).Length
        Using form = Open()
            AddFiles(form, a, b)
            Compress(form)
            For row = 0 To 1
                ' With the suffix on and same-source from Open, output lands beside the source
                ' under the prefix, e.g. "b (1.pdf" becomes "Compressed__b (1.pdf".
                Dim output = Path.Combine(folder, "Compressed__" & form.ListView_Pdf.Items(row).Text)
                Assert.Equal("Success", Cell(form, row, 5))
                Assert.Equal("1", Cell(form, row, 1))
                Assert.Equal(output, Cell(form, row, 7))
                ' The size is the output length divided by 1024 and rounded by CInt. For example,
                ' 52,736 bytes gives 51.5, and banker's rounding turns that into "52 KB".
                Assert.Equal(CInt(New FileInfo(output).Length / 1024) & " KB", Cell(form, row, 3))
                ' Only "10 %" to "99 %" pass: one digit, a leading zero or three digits fail.
                Assert.Matches("^[1-9][0-9] %$", Cell(form, row, 4))
            Next
            ' Writing to a new name leaves the source's length untouched.
            Assert.Equal(size, New FileInfo(a).Length)
            Assert.Equal("2", form.lblProcessed.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OverwriteReplacesTheSourceAndKeepsItWhenTheOutputIsBigger()
        Dim folder = NewFolder()
        Dim big = BigPdf(folder, "big.pdf"), tiny = TinyPdf(folder, "tiny.pdf"), percent = TinyPdf(folder, "c 50%.pdf")
        Dim size = New FileInfo(big).Length, tinyText = File.ReadAllText(tiny)
        Using form = Open()
            ' Overwrite without suffix makes the output path equal the source path.
            PDF_OverWrt = True
            PDF_Suffix = False
            AddFiles(form, big, tiny, percent)
            ' The first click asks for confirmation. Answering No must leave no run started, as
            ' the next line checks.
            Assert.True(Answering(Sub(box) Press(box, "No"), Sub() Click(form, form.BtnStart)))
            Assert.False(PDF_Running)
            ' Answering returns when the click handler does, while the run is still going, so the
            ' end is awaited separately.
            Assert.True(Answering(Sub(box) Press(box, "Yes"), Sub() Click(form, form.BtnStart)))
            WaitFor(Function() Not PDF_Running)
            Assert.Equal("Success", Cell(form, 0, 5))
            Assert.Equal(big, Cell(form, 0, 7))
            Assert.True(New FileInfo(big).Length < size)
            ' The tiny file's rewrite is bigger, so its source keeps its exact text.
            Assert.Equal("Failed To Compress (Size issue)", Cell(form, 1, 5))
            Assert.Equal(tinyText, File.ReadAllText(tiny))
            ' Ghostscript writes no file for this name: the source gets its name back.
            Assert.Equal("Failed", Cell(form, 2, 5))
            ' The sorted listing shows that nothing but the three sources remains in the folder.
            Assert.Equal({"big.pdf", "c 50%.pdf", "tiny.pdf"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n))
        End Using
    End Sub

    <Fact>
    Public Sub DestinationFolderWithAndWithoutSuffix()
        Dim folder = NewFolder(), destination = NewFolder()
        Dim source = BigPdf(folder, "a.pdf")
        Using form = Open()
            ' Destination mode, with the suffix still on from Open.
            PDF_SameSource = False
            PDF_OutPutDirectory = destination
            AddFiles(form, source)
            Compress(form)
            Assert.Equal(Path.Combine(destination, "Compressed__a.pdf"), Cell(form, 0, 7))
            ' Without the suffix the output takes the source's own name in the destination, so the
            ' two runs leave two files there and none beside the source.
            PDF_Suffix = False
            Compress(form)
            Assert.Equal(Path.Combine(destination, "a.pdf"), Cell(form, 0, 7))
            Assert.Equal("Success", Cell(form, 0, 5))
            Assert.Equal(2, Directory.GetFiles(destination).Length)
            Assert.Equal({source}, Directory.GetFiles(folder))
            Dim size = New FileInfo(source).Length
            ' With the destination set to the source's own folder and no suffix, output and source
            ' share one path. The run reports Failed and the source keeps its length.
            PDF_OutPutDirectory = folder
            Compress(form)
            Assert.Equal("Failed", Cell(form, 0, 5))
            Assert.Equal(size, New FileInfo(source).Length)
        End Using
    End Sub

    <Fact>
    Public Sub AFileThatIsNotAPdfFailsAndTheOthersGoOn()
        Dim folder = NewFolder()
        ' NewFiles writes plain text under a .pdf name, so it yields "Failed ,No pages". The real
        ' PDF after it shows that one failure does not end the run.
        Dim files = NewFiles(folder, "text.pdf").Concat({BigPdf(folder, "real.pdf")}).ToArray()
        Using form = Open()
            AddFiles(form, files)
            Compress(form)
            Assert.Equal("Failed ,No pages", Cell(form, 0, 5))
            Assert.Equal("Success", Cell(form, 1, 5))
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyDestinationStopsTheRunWithAMessage()
        Using form = Open()
            ' Destination mode while PDF_OutPutDirectory still holds the empty value Open gave it.
            PDF_SameSource = False
            AddFiles(form, BigPdf(NewFolder(), "a.pdf"))
            ' A message box is the only answer expected. After OK, no run has started, the worker
            ' is idle and the status cell is blank.
            Assert.True(Answering(Sub(box) Press(box, "OK"), Sub() Click(form, form.BtnStart)))
            Assert.False(PDF_Running)
            Assert.False(form.BackgroundWorker_PDF.IsBusy)
            Assert.Equal("", Cell(form, 0, 5))
        End Using
    End Sub

    <Fact>
    Public Sub StopLeavesTheRemainingRows()
        Dim folder = NewFolder()
        Using form = Open()
            AddFiles(form, BigPdf(folder, "a.pdf"), BigPdf(folder, "b.pdf"), BigPdf(folder, "c.pdf"))
            Click(form, form.BtnStart)
            ' While a run is going, the Compress button acts as stop, shown by its panel's
            ' caption.
            Assert.Equal("STOP !", form.RibbonPanel6.Text)
            ' Waiting until the first row has a status means one file finished before stop is
            ' pressed.
            WaitFor(Function() Cell(form, 0, 5) <> "")
            Click(form, form.BtnStart)
            Assert.Equal("Compress", form.RibbonPanel6.Text)
            ' The worker can still be finishing a file after the stop click, so the test waits for
            ' the worker itself to end.
            WaitFor(Function() Not form.BackgroundWorker_PDF.IsBusy)
            Assert.Equal("Success", Cell(form, 0, 5))
            ' Rows the run never reached keep their blank status.
            Assert.Equal({"", ""}, {Cell(form, 1, 5), Cell(form, 2, 5)})
        End Using
    End Sub
End Class
