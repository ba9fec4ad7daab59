' Stand-in for LumenWorks.Framework.IO.Csv.CsvReader (the LumenWorks CSV reader library), which no
' package registry serves. Only the members DrariRia's ClosedFaceEnvelopes calls are here: reading
' records from a TextReader, with an optional header row looked up by name (case-insensitive),
' fields separated by commas, quoted fields with doubled quotes and line breaks inside them,
' unquoted fields trimmed and empty lines skipped.

Namespace Global.LumenWorks.Framework.IO.Csv

    Public Class CsvReader
        Implements IDisposable

        Private oReader As System.IO.TextReader
        Private ReadOnly oHeaders As New Dictionary(Of String, Integer)(StringComparer.CurrentCultureIgnoreCase)
        Private asFields As List(Of String)
        Private iFieldCount As Integer = -1
        Private lCurrentRecordIndex As Long = -1

        Public Sub New(reader As System.IO.TextReader, hasHeaders As Boolean)
            oReader = reader
            If hasHeaders Then
                Dim asHeader As List(Of String) = ReadRecord()
                If asHeader IsNot Nothing Then
                    iFieldCount = asHeader.Count
                    For i As Integer = 0 To asHeader.Count - 1
                        If Not oHeaders.ContainsKey(asHeader(i)) Then oHeaders.Add(asHeader(i), i)
                    Next
                End If
            End If
        End Sub

        ''' <summary>
        ''' Fields per record: from the header row, or else from the first record.
        ''' </summary>
        Public ReadOnly Property FieldCount As Integer
            Get
                Return Math.Max(iFieldCount, 0)
            End Get
        End Property

        ''' <summary>
        ''' Index of the named header column, or -1 when there is no such column.
        ''' </summary>
        Public Function GetFieldIndex(header As String) As Integer
            Dim iIndex As Integer
            If oHeaders.TryGetValue(header, iIndex) Then Return iIndex
            Return -1
        End Function

        ''' <summary>
        ''' Moves to the next record. False at the end of the data. A record whose field count
        ''' differs from FieldCount throws.
        ''' </summary>
        Public Function ReadNextRecord() As Boolean
            Dim asRecord As List(Of String) = ReadRecord()
            If asRecord Is Nothing Then Return False
            If iFieldCount < 0 Then iFieldCount = asRecord.Count
            If asRecord.Count <> iFieldCount Then
                Throw New System.IO.InvalidDataException(String.Format("Record {0} has {1} fields, expected {2}.", lCurrentRecordIndex + 1, asRecord.Count, iFieldCount))
            End If
            asFields = asRecord
            lCurrentRecordIndex += 1
            Return True
        End Function

        ''' <summary>
        ''' Field of the given record (0 is the first record after the header). Reads forward to a
        ''' later record; an earlier one cannot be reached again.
        ''' </summary>
        Default Public ReadOnly Property Item(record As Integer, field As Integer) As String
            Get
                If record < lCurrentRecordIndex Then Throw New InvalidOperationException("Cannot move to a previous record.")
                While lCurrentRecordIndex < record
                    If Not ReadNextRecord() Then Throw New ArgumentOutOfRangeException(NameOf(record))
                End While
                If field < 0 OrElse field >= asFields.Count Then Throw New ArgumentOutOfRangeException(NameOf(field))
                Return asFields(field)
            End Get
        End Property

        ''' <summary>
        ''' Reads one record, or Nothing at the end. A quoted field runs to its closing quote, across
        ''' line breaks; a doubled quote inside it is one quote.
        ''' </summary>
        Private Function ReadRecord() As List(Of String)
            Dim asRecord As New List(Of String)
            Dim sbField As New Text.StringBuilder
            Dim bQuoted As Boolean = False
            Dim bInQuotes As Boolean = False
            Dim iChar As Integer

            Do
                iChar = oReader.Read()

                If bInQuotes Then
                    If iChar = -1 Then
                        bInQuotes = False
                    ElseIf iChar = AscW(""""c) Then
                        If oReader.Peek() = AscW(""""c) Then
                            sbField.Append(""""c)
                            oReader.Read()
                        Else
                            bInQuotes = False
                        End If
                    Else
                        sbField.Append(ChrW(iChar))
                    End If
                    Continue Do
                End If

                If iChar = -1 OrElse iChar = 10 OrElse iChar = 13 Then
                    If iChar = 13 AndAlso oReader.Peek() = 10 Then oReader.Read()
                    ' An empty line is skipped; at the end of the data it means no more records.
                    If asRecord.Count = 0 AndAlso sbField.Length = 0 AndAlso Not bQuoted Then
                        If iChar = -1 Then Return Nothing
                        Continue Do
                    End If
                    asRecord.Add(If(bQuoted, sbField.ToString, sbField.ToString.Trim))
                    Return asRecord
                ElseIf iChar = AscW(","c) Then
                    asRecord.Add(If(bQuoted, sbField.ToString, sbField.ToString.Trim))
                    sbField.Clear()
                    bQuoted = False
                ElseIf iChar = AscW(""""c) AndAlso sbField.ToString.Trim.Length = 0 AndAlso Not bQuoted Then
                    sbField.Clear()
                    bQuoted = True
                    bInQuotes = True
                ElseIf Not (bQuoted AndAlso Char.IsWhiteSpace(ChrW(iChar))) Then
                    sbField.Append(ChrW(iChar))
                End If
            Loop

        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If oReader IsNot Nothing Then oReader.Dispose()
            oReader = Nothing
        End Sub

    End Class

End Namespace
