''' <summary>
''' Barcode scan mode, where All is 0 and Individual is 1, plus UnSupport at &amp;HFA.
''' </summary>
Public Enum BarcodeOption As Integer
    UnSupport = &HFA
    All = 0
    Individual
End Enum
