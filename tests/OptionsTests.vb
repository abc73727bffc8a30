''' <summary>
''' Drives the Options dialog opened from the ribbon and checks how it maps to the shared settings.
''' The dialog shows PDF_CompressionSetting, PDF_SameSource, PDF_OutPutDirectory and PDF_Suffix when
''' it opens, and Button1 stores them on accept. The overwrite, suffix and destination controls
''' constrain one another while the dialog is open, and the overwrite box writes PDF_OverWrt at
''' once.
''' </summary>
Public Class OptionsTests

    Private Function Preset(ByVal options As Pdf_Options, ByVal name As String) As RadioButton
        ' Each preset button is named after its setting followed by RadioButton. Find searches
        ' nested containers, and Single fails if the name is missing or repeated.
        Return CType(options.Controls.Find(name & "RadioButton", True).Single(), RadioButton)
    End Function

    ''' <summary>
    ''' Opens the Options dialog from the ribbon and hands it to the steps, which end it.
    ''' </summary>
    Private Sub WithOptions(ByVal form As MainFRM, ByVal steps As Action(Of Pdf_Options))
        ' The steps must close the dialog, because Answering returns only once the modal call
        ' ends.
        Assert.True(Answering(Sub(dialog) steps(CType(dialog, Pdf_Options)), Sub() Click(form, form.BtnOptions)))
    End Sub

    <Fact>
    Public Sub OptionsShowsTheSettingsAndAcceptStoresThem()
        Dim folder = NewFolder()
        Using form = Open()
            ' Set before opening, to prove the dialog loads them.
            PDF_CompressionSetting = "printer"
            PDF_SameSource = False
            PDF_OutPutDirectory = "typed"
            PDF_Suffix = False
            WithOptions(form, Sub(options)
                                  Assert.True(Preset(options, "printer").Checked)
                                  Assert.True(options.RadioButtonDetination.Checked)
                                  Assert.Equal("typed", options.TextBoxDestination.Text)
                                  Assert.False(options.CheckBoxSuffix.Checked)
                                  Preset(options, "screen").Checked = True
                                  ' Button2 opens a folder picker whose choice replaces the typed
                                  ' destination.
                                  Answering(PickFolder(folder), Sub() options.Button2.PerformClick())
                                  Assert.Equal(folder, options.TextBoxDestination.Text)
                                  options.CheckBoxSuffix.Checked = True
                                  options.Button1.PerformClick()
                              End Sub)
            Assert.Equal("screen", PDF_CompressionSetting)
            Assert.False(PDF_SameSource)
            Assert.Equal(folder, PDF_OutPutDirectory)
            Assert.True(PDF_Suffix)

            WithOptions(form, Sub(options)
                                  Preset(options, "prepress").Checked = True
                                  options.RadioButtonSame.Checked = True
                                  options.Button1.PerformClick()
                              End Sub)
            Assert.Equal("prepress", PDF_CompressionSetting)
            Assert.True(PDF_SameSource)
            ' Choosing same source stores the word "same" as the destination.
            Assert.Equal("same", PDF_OutPutDirectory)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsKeepOverwriteSuffixAndDestinationRules()
        Using form = Open()
            WithOptions(form, Sub(options)
                                  ' With the same-source default and overwrite off, clearing the
                                  ' suffix is refused.
                                  options.CheckBoxSuffix.Checked = False
                                  Assert.True(options.CheckBoxSuffix.Checked)
                                  ' Overwrite reaches PDF_OverWrt before accept and turns the
                                  ' suffix off.
                                  options.CheckBoxOver.Checked = True
                                  Assert.True(PDF_OverWrt)
                                  Assert.False(options.CheckBoxSuffix.Checked)
                                  ' Destination mode clears and disables overwrite, resets
                                  ' PDF_OverWrt and turns the suffix back on. Only after that can
                                  ' the suffix be cleared.
                                  options.RadioButtonDetination.Checked = True
                                  Assert.False(options.CheckBoxOver.Checked)
                                  Assert.False(options.CheckBoxOver.Enabled)
                                  Assert.False(PDF_OverWrt)
                                  Assert.True(options.CheckBoxSuffix.Checked)
                                  options.CheckBoxSuffix.Checked = False
                                  Assert.False(options.CheckBoxSuffix.Checked)
                                  options.Button1.PerformClick()
                              End Sub)
            ' Accept stores the cleared suffix and destination mode.
            Assert.False(PDF_Suffix)
            Assert.False(PDF_SameSource)
        End Using
    End Sub
End Class
