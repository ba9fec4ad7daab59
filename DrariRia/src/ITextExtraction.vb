''' <summary>
''' Loads a PDF by filename and password, reports its page count, and extracts the text inside a
''' rectangle on one page as an ArrayList, optionally without blank lines.
''' </summary>
Public Interface ITextExtraction

    ReadOnly Property PdfLoaded As Boolean
    Property Filename() As String
    Property Password() As String
    ReadOnly Property PageCount() As Integer
    Sub ClearAllObjects(clearSvg As Boolean)
    Function ExtractData(extractionRect As TextExtractionRect, pageNumber As Integer, removeBlankLines As Boolean) As ArrayList
    Sub LoadPdfFile(filename As String, password As String, reloadSvg As Boolean)
    Sub Dispose()
End Interface
