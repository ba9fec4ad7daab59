Imports System.IO

''' <summary>
''' The addresses of a mailing, read from and written to the program's CSV address files, whose columns
''' are those of Address.GetCSVHeader (GUID, Index, names, company, six address lines, three others,
''' three stream page counts).
''' </summary>
Public Class Addresses
    Inherits List(Of Address)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Reads sFilename when it exists (skipping the first line when bHasHeader). A quoted field may run
    ''' over several lines. With bValidOnly only the records that pass Address.Validate are kept.
    ''' </summary>
    Public Sub New(ByVal sFilename As String, ByVal bValidOnly As Boolean, ByVal bHasHeader As Boolean)
        If Not File.Exists(sFilename) Then Exit Sub

        Using oReader As New StreamReader(sFilename)
            If bHasHeader Then oReader.ReadLine()
            Do While oReader.Peek >= 0
                Dim sLine As String = oReader.ReadLine
                ' An odd number of quotes means a quoted field goes on in the next line.
                Do While sLine.Count(Function(c) c = """"c) Mod 2 = 1 AndAlso oReader.Peek >= 0
                    sLine &= vbCrLf & oReader.ReadLine
                Loop
                If sLine.Trim = "" Then Continue Do

                Dim f(18) As String
                For i As Integer = 0 To 18
                    f(i) = DP.ParseFld.CSV(sLine)
                Next
                ' The file has the page counts last; Address.New wants them after the record number.
                Dim oAddress As New Address(CInt(f(1)), {f(0), f(1), f(16), f(17), f(18), f(2), f(3), f(4), f(5), f(6), f(7), f(8), f(9), f(10), f(11), f(12), f(13), f(14), f(15)})
                If Not bValidOnly OrElse oAddress.Validate Then Add(oAddress)
            Loop
        End Using
    End Sub

    ''' <summary>
    ''' Writes every address, one CRLF-ended line each (with the header line first when bWriteHeader),
    ''' replacing the file.
    ''' </summary>
    Public Sub WriteFile(ByVal sFilename As String, ByVal bWriteHeader As Boolean, ByVal bReformatAddress As Boolean)
        Using oWriter As New StreamWriter(sFilename, False)
            If bWriteHeader AndAlso Count > 0 Then oWriter.Write(Me(0).GetCSVHeader & vbCrLf)
            For Each oAddress As Address In Me
                oWriter.Write(oAddress.GetCSVString(bReformatAddress) & vbCrLf)
            Next
        End Using
    End Sub

End Class
