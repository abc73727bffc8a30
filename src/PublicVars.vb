''' <summary>
''' Shared PDF settings that Pdf_Options loads into its controls on open and writes back on confirm.
''' </summary>
Module PublicVars
    Public PDF_CompressionSetting As String = "ebook"
    Public PDF_OutPutDirectory As String = String.Empty
    Public PDF_SameSource As Boolean = True
    Public PDF_OverWrt As Boolean
    Public PDF_Running As Boolean = False
    Public PDF_Suffix As Boolean = True

End Module
