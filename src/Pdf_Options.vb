''' <summary>
''' Edits the PDF settings kept in PublicVars: on load it copies them into the radio buttons,
''' checkboxes and destination text box, and Button1 writes them back before closing. The
''' CheckedChanged handlers keep the controls consistent as the user clicks. Choosing a separate
''' destination turns overwrite off and disables it, overwrite and suffix exclude each other, and
''' same-folder output without overwrite keeps the suffix on. Overwrite is stored as soon as its box
''' changes, not when Button1 is clicked.
''' </summary>
Public Class Pdf_Options

    Private Sub Pdf_Options_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' A value matching none of the four names leaves every compression radio button
            ' unchecked.
            Select Case PDF_CompressionSetting
                Case "screen"
                    screenRadioButton.Checked = True
                Case "ebook"
                    ebookRadioButton.Checked = True
                Case "printer"
                    printerRadioButton.Checked = True
                Case "prepress"
                    prepressRadioButton.Checked = True
                Case "defualt"
            End Select


            If PublicVars.PDF_SameSource Then
                RadioButtonSame.Checked = True

            Else
                ' Checking this fires RadioButton2_CheckedChanged, which clears overwrite and,
                ' through CheckBoxOver_CheckedChanged, sets PDF_OverWrt to False before it is read
                ' below.
                RadioButtonDetination.Checked = True
                If PDF_OutPutDirectory IsNot Nothing Then
                    TextBoxDestination.Text = PDF_OutPutDirectory
                End If

            End If
            ' Setting these boxes fires their handlers, so when overwrite is restored as True the
            ' suffix ends up unchecked even if PDF_Suffix is True.
            If PDF_OverWrt Then
                CheckBoxOver.Checked = True
            Else
                CheckBoxOver.Checked = False
            End If
            If PDF_Suffix Then
                CheckBoxSuffix.Checked = True
            Else
                CheckBoxSuffix.Checked = False
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDetination.CheckedChanged
        ' Output to another folder keeps overwrite off and disabled, and leaving that mode clears
        ' the typed path.
        If RadioButtonDetination.Checked Then
            TextBoxDestination.Enabled = True
            CheckBoxOver.Checked = False
            CheckBoxOver.Enabled = False


        Else

            CheckBoxOver.Enabled = True
            TextBoxDestination.Enabled = False
            TextBoxDestination.Clear()
        End If
    End Sub

   
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If RadioButtonSame.Checked Then
                PDF_SameSource = True
            Else
                PDF_SameSource = False
            End If

            If RadioButtonSame.Checked Then
                ' The literal "same" is stored as the directory whenever same-source output is
                ' chosen.
                PDF_OutPutDirectory = "same"
            Else
                PDF_OutPutDirectory = TextBoxDestination.Text
            End If

            ' If no compression button is checked, PDF_CompressionSetting keeps its earlier value.
            If screenRadioButton.Checked Then
                PDF_CompressionSetting = "screen"

            End If

            If ebookRadioButton.Checked Then
                PDF_CompressionSetting = "ebook"

            End If


            If printerRadioButton.Checked Then
                PDF_CompressionSetting = "printer"

            End If

            If prepressRadioButton.Checked Then
                PDF_CompressionSetting = "prepress"

            End If

            If CheckBoxSuffix.Checked Then
                PDF_Suffix = True
            Else
                PDF_Suffix = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        ' Runs after the Try, so the form closes even when saving showed an error.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub RadioButtonSame_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSame.CheckedChanged
        If RadioButtonSame.Checked = True Then

            ' Same-folder output turns the suffix on, and CheckBoxSuffix_CheckedChanged clears it
            ' again if overwrite is checked.
            CheckBoxSuffix.Checked = True
        Else

        End If


    End Sub


    Private Sub CheckBoxOver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxOver.CheckedChanged
        ' Overwrite and suffix are kept opposite, and each change also toggles CheckBoxSuffix,
        ' which fires its handler.
        If CheckBoxOver.Checked = True Then
            PDF_OverWrt = True
            CheckBoxSuffix.Checked = False
        Else
            CheckBoxSuffix.Checked = True
            PDF_OverWrt = False
        End If
    End Sub


    Private Sub CheckBoxSuffix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSuffix.CheckedChanged
        ' With same-folder output and no overwrite, the suffix cannot be cleared. Setting Checked
        ' re-enters this handler once, that pass changes nothing, and so it stops.
        If CheckBoxSuffix.Checked = False AndAlso (RadioButtonSame.Checked = True And CheckBoxOver.Checked = False) Then
            CheckBoxSuffix.Checked = True
        End If
        If CheckBoxOver.Checked Then CheckBoxSuffix.Checked = False
    End Sub

    Private Sub CheckBoxbackup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancelling the dialog leaves the existing path untouched.
        Dim dr As DialogResult = FolderBrowserDialog1.ShowDialog()
        If dr = DialogResult.OK Then
            TextBoxDestination.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

   
End Class
