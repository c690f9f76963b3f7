''' <summary>
''' The 1099-NEC entry for years after 2025. Its boxes are those of the 2021 form, so it is that
''' screen (PR_1099_NEC_21) under the name the 1099 printing opens for these years.
''' </summary>
Friend Class PR_1099_NEC_26
    Inherits PR_1099_NEC_21
End Class
