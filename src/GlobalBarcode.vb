''' <summary>
''' Shared state linking the box scan form to the main workspace form.
''' </summary>
Module GlobalBarcode
    Public mainFrm As mainBarcodeWorkspace
    Public boxScanCode As String = ""
End Module
