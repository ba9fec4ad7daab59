' Fetches the closed-face envelope list from the web service and keeps it as settings objects that
' can be looked up by name. Refresh parses the service's CSV text, which has a header row, into
' Envelopes. On any failure the list is left empty and ErrorMessage holds the reason. The name
' lookups search only what the last Refresh loaded. Maintenance-mode notices from the service
' wrapper are passed on to this class's own listeners.
Imports LumenWorks.Framework.IO.Csv
Public Class ClosedFaceEnvelopes

    Private ReadOnly apiCache As WebserviceCache
    Private WithEvents oWS As WebService

    Public Sub New(apiCache As WebserviceCache)
        Me.apiCache = apiCache
        oWS = New WebService(apiCache)
    End Sub

    Public Property Envelopes As New List(Of clsProfile.OuterEnvelopeSettings)

    Public Property ErrorMessage As String = ""

    Public Event SetMaintenanceMode(ByVal requestName As String)

    ''' <summary>
    ''' Returns True only when the service reports no error and every row parses. The list is
    ''' cleared first, so a failed call leaves it empty rather than holding older entries.
    ''' </summary>
    Public Function Refresh() As Boolean

        Dim sCsvString As String = ""
        Dim oResp As WebServiceZip.WebService.ReturnFormat = Nothing

        ' Counts data rows starting from -1, so the first row after the header is record 0, which
        ' is the record index passed to Item along with the field index.
        Dim i As Integer = -1

        Try

            Envelopes.Clear()
            oResp = oWS.ListClosedFaceEnvelopes()

            If oResp.HasError = False Then

                Using m As New IO.MemoryStream(Text.Encoding.UTF8.GetBytes(oResp.ListData.Trim))
                    Using sr As New IO.StreamReader(m)

                        Using csvReader As New CsvReader(sr, True)

                            While csvReader.ReadNextRecord
                                i += 1

                                ' A row with fewer than five fields throws, and the Catch below
                                ' then empties the list and returns False.
                                If csvReader.FieldCount >= 5 = False Then Throw New Exception("Invalid number of fields returned from ListClosedFaceEnvelopes call.")

                                Dim oEnvelope As New clsProfile.OuterEnvelopeSettings

                                oEnvelope.EnvelopeGUID = New Guid(csvReader.Item(i, csvReader.GetFieldIndex("GUID")))
                                oEnvelope.EnvelopeName = csvReader.Item(i, csvReader.GetFieldIndex("Closed face envelope name"))
                                oEnvelope.SmallImageGuid = New Guid(csvReader.Item(i, csvReader.GetFieldIndex("Small image GUID")))
                                oEnvelope.LargeImageGuid = New Guid(csvReader.Item(i, csvReader.GetFieldIndex("Large image GUID")))
                                ' Line feeds in the address are replaced by vbNewLine (CR LF) so
                                ' that the address breaks into separate lines in Windows text
                                ' controls.
                                oEnvelope.ReturnAddress = csvReader.Item(i, csvReader.GetFieldIndex("Return address")).Replace(ControlChars.Lf, vbNewLine)
                                Envelopes.Add(oEnvelope)

                            End While

                        End Using

                    End Using

                End Using

                Return True

            Else

                Envelopes.Clear()
                Me.ErrorMessage = oResp.ErrorMessage
                Return False

            End If

        Catch ex As Exception
            Envelopes.Clear()
            Me.ErrorMessage = ex.Message
            Return False
        End Try

    End Function

    Public Function GetEnvelopeFromName(EnvelopeName As String) As clsProfile.OuterEnvelopeSettings

        For Each oEnvelope As clsProfile.OuterEnvelopeSettings In Me.Envelopes
            ' Compares trimmed, upper-cased names, so case and surrounding spaces are ignored; the
            ' first match wins, and Nothing means no envelope has that name.
            If oEnvelope.EnvelopeName.Trim.ToUpper = EnvelopeName.Trim.ToUpper Then
                Return oEnvelope
            End If
        Next
        Return Nothing

    End Function

    Public Function EnvelopeExists(EnvelopeName As String) As Boolean
        For Each oEnvelope As clsProfile.OuterEnvelopeSettings In Me.Envelopes
            If oEnvelope.EnvelopeName.Trim.ToUpper = EnvelopeName.Trim.ToUpper Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub oWS_SetMaintenanceMode(requestName As String) Handles oWS.SetMaintenanceMode
        RaiseEvent SetMaintenanceMode(requestName)
    End Sub

End Class
