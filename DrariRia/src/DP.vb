Namespace DP

    ''' <summary>
    ''' Builds a CSV line one field at a time.
    ''' </summary>
    Public Class AddFld

        ''' <summary>
        ''' Appends sValue to sData as the next field: a comma goes before every field but the first
        ''' (iIndex 0), and a value holding a comma, quote, CR or LF, or starting or ending with a space,
        ''' is put in quotes with its quotes doubled. iIndex is then moved on by one.
        ''' </summary>
        Public Shared Sub CSV(ByRef sData As String, ByRef sValue As String, ByRef iIndex As Integer)
            Dim sField As String = If(sValue, "")
            If sField.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 OrElse sField <> sField.Trim Then
                sField = """" & sField.Replace("""", """""") & """"
            End If
            If iIndex > 0 Then sData &= ","
            sData &= sField
            iIndex += 1
        End Sub

    End Class

    ''' <summary>
    ''' Takes a CSV line apart one field at a time.
    ''' </summary>
    Public Class ParseFld

        ''' <summary>
        ''' Removes the first field and the comma after it from sLine and returns the field, unquoted
        ''' (doubled quotes become one). An empty or Nothing line gives "" and leaves "".
        ''' </summary>
        Public Shared Function CSV(ByRef sLine As String) As String
            If String.IsNullOrEmpty(sLine) Then
                sLine = ""
                Return ""
            End If

            Dim i As Integer = 0
            ' Leading spaces before an opening quote are skipped; in an unquoted field they are kept.
            While i < sLine.Length AndAlso sLine(i) = " "c
                i += 1
            End While

            If i < sLine.Length AndAlso sLine(i) = """"c Then
                Dim sb As New Text.StringBuilder
                i += 1
                Do While i < sLine.Length
                    If sLine(i) = """"c Then
                        If i + 1 < sLine.Length AndAlso sLine(i + 1) = """"c Then
                            sb.Append(""""c)
                            i += 2
                        Else
                            i += 1
                            Exit Do
                        End If
                    Else
                        sb.Append(sLine(i))
                        i += 1
                    End If
                Loop
                ' Anything between the closing quote and the comma is dropped.
                Dim iComma As Integer = sLine.IndexOf(","c, i)
                sLine = If(iComma < 0, "", sLine.Substring(iComma + 1))
                Return sb.ToString
            End If

            Dim iEnd As Integer = sLine.IndexOf(","c)
            Dim sField As String
            If iEnd < 0 Then
                sField = sLine
                sLine = ""
            Else
                sField = sLine.Substring(0, iEnd)
                sLine = sLine.Substring(iEnd + 1)
            End If
            Return sField
        End Function

    End Class

End Namespace
