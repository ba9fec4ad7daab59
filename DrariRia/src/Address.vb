' Holds one name-and-address record built from a 19-item string array and writes it back out as
' one row, either joined by a chosen separator or built through DP.AddFld.CSV. The constructor
' fills every field and then runs Validate, which keeps its failure message for ErrorText.
' GetCSVHeader, GetLine and GetCSVString share one 19-column order. When asked, the company line
' and six address lines go through ReformatAddress, which uses LineCount to choose between copying
' and packing them.
Imports System.Text

Public Class Address
    Private gGUID As Guid
    ''' <summary>
    ''' Supplied by the caller rather than read from the items, and written as the second column.
    ''' </summary>
    Private iIndex As Integer
    Private iRecordNumber As Integer
    Private iStreamPages1 As Integer
    Private iStreamPages2 As Integer
    Private iStreamPages3 As Integer
    Private sTitle As String
    Private sFirstName As String
    Private sSurname As String
    Private sFullName As String
    Private sCompanyName As String
    Private sAddress1 As String
    Private sAddress2 As String
    Private sAddress3 As String
    Private sAddress4 As String
    Private sAddress5 As String
    Private sAddress6 As String
    Private sOther1 As String
    Private sOther2 As String
    Private sOther3 As String
    ''' <summary>
    ''' Set only by a failing Validate; nothing else clears it.
    ''' </summary>
    Private sErrorText As String

    ''' <summary>
    ''' sItems must hold at least 19 entries (indices 0 to 18), or the indexing throws
    ''' IndexOutOfRangeException. In order, the entries are GUID, record number, three stream page
    ''' counts, title, first name, surname, full name, company, six address lines and three Other
    ''' values.
    ''' </summary>
    Sub New(ByVal iIndex As Integer, ByVal sItems() As String)
        ' New Guid throws FormatException when item 0 is not in a GUID format, so no object is
        ' created for such a row.
        gGUID = New Guid(sItems(0))
        Me.iIndex = iIndex
        ' Items 1 to 4 become Integer by implicit conversion, which throws InvalidCastException
        ' for non-numeric text.
        iRecordNumber = sItems(1)
        iStreamPages1 = sItems(2)
        iStreamPages2 = sItems(3)
        iStreamPages3 = sItems(4)
        sTitle = sItems(5)
        sFirstName = sItems(6)
        sSurname = sItems(7)
        sFullName = sItems(8)
        sCompanyName = sItems(9)
        sAddress1 = sItems(10)
        sAddress2 = sItems(11)
        sAddress3 = sItems(12)
        sAddress4 = sItems(13)
        sAddress5 = sItems(14)
        sAddress6 = sItems(15)
        sOther1 = sItems(16)
        sOther2 = sItems(17)
        sOther3 = sItems(18)

        ' The Boolean result is discarded, so a record missing required lines is still
        ' constructed. Callers learn of the failure from ErrorText or by calling Validate again.
        Validate()
    End Sub

    ''' <summary>
    ''' Counts how many of the company line and six address lines are non-blank after trimming, so
    ''' the result is 0 to 7. Trim turns Nothing into "", so unset lines count as blank. Example:
    ''' company "", Address1 "1 High St", Address2 "  ", Address3 "Leeds" gives 2.
    ''' </summary>
    Public ReadOnly Property LineCount As Integer
        Get
            Dim iCount As Integer = 0

            If Trim(sCompanyName) <> "" Then
                iCount += 1
            End If
            If Trim(sAddress1) <> "" Then
                iCount += 1
            End If
            If Trim(sAddress2) <> "" Then
                iCount += 1
            End If
            If Trim(sAddress3) <> "" Then
                iCount += 1
            End If
            If Trim(sAddress4) <> "" Then
                iCount += 1
            End If
            If Trim(sAddress5) <> "" Then
                iCount += 1
            End If
            If Trim(sAddress6) <> "" Then
                iCount += 1
            End If

            Return iCount
        End Get
    End Property

    Public Property Title() As String
        Get
            Return sTitle
        End Get
        Set(ByVal Value As String)
            sTitle = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return sFirstName
        End Get
        Set(ByVal Value As String)
            sFirstName = Value
        End Set
    End Property

    Public Property Surname() As String
        Get
            Return sSurname
        End Get
        Set(ByVal Value As String)
            sSurname = Value
        End Set
    End Property

    Public Property FullName() As String
        Get
            Return sFullName
        End Get
        Set(ByVal Value As String)
            sFullName = Value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return sAddress1
        End Get
        Set(ByVal Value As String)
            sAddress1 = Value
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return sAddress2
        End Get
        Set(ByVal Value As String)
            sAddress2 = Value
        End Set
    End Property

    Public Property Address3() As String
        Get
            Return sAddress3
        End Get
        Set(ByVal Value As String)
            sAddress3 = Value
        End Set
    End Property

    Public Property Address4() As String
        Get
            Return sAddress4
        End Get
        Set(ByVal Value As String)
            sAddress4 = Value
        End Set
    End Property

    Public Property Address5() As String
        Get
            Return sAddress5
        End Get
        Set(ByVal Value As String)
            sAddress5 = Value
        End Set
    End Property

    Public Property Address6() As String
        Get
            Return sAddress6
        End Get
        Set(ByVal Value As String)
            sAddress6 = Value
        End Set
    End Property

    ''' <summary>
    ''' Why the last Validate failed ("" or Nothing when it passed).
    ''' </summary>
    Public ReadOnly Property ErrorText() As String
        Get
            Return sErrorText
        End Get
    End Property

    ''' <summary>
    ''' A record needs a name and Address1. The name is either a non-empty FullName or, failing
    ''' that, all of Title, FirstName and Surname. Checks run in order and the first miss wins:
    ''' FullName "", Title "Mr", FirstName "" yields "You must enter a firstname" even when Address1
    ''' is also empty. Comparing with "" treats Nothing as empty, but nothing is trimmed here, so "
    ''' " passes, unlike in LineCount. A passing call leaves sErrorText unchanged.
    ''' </summary>
    Public Function Validate() As Boolean
        Try
            If FullName = "" Then
                If Title = "" Then
                    Throw New Exception("You must enter a title")
                End If
                If FirstName = "" Then
                    Throw New Exception("You must enter a firstname")
                End If
                If Surname = "" Then
                    Throw New Exception("You must enter a surname")
                End If
            End If

            If Address1 = "" Then
                Throw New Exception("You must enter an address1")
            End If

            Return True
        Catch e As Exception
            sErrorText = e.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The column order matches what GetLine and GetCSVString emit, not the constructor's item
    ''' order. The stream page counts move to the end, and Index takes the place of the record
    ''' number.
    ''' </summary>
    Public Function GetCSVHeader() As String
        Return "GUID,Index,Title,FirstName,Surname,FullName,CompanyName,Address1,Address2,Address3,Address4,Address5,Address6,Other1,Other2,Other3,StreamPages1,StreamPages2,StreamPages3"
    End Function

    ''' <summary>
    ''' Writes the 19 values in three groups. The first two groups end with sSeparator so they join
    ''' cleanly, and the last does not, so no separator trails the row. Values are inserted as they
    ''' are, with no quoting.
    ''' </summary>
    Public Function GetLine(ByVal sSeparator As String, ByVal bReformatAddress As Boolean) As String
        Dim sb As New StringBuilder

        ' In each format string, {0} is the separator and {1} onward are the values. Nothing
        ' strings format as empty text.
        sb.AppendFormat("{1}{0}{2}{0}{3}{0}{4}{0}{5}{0}{6}{0}", sSeparator, gGUID.ToString, iIndex.ToString, sTitle, sFirstName, sSurname, sFullName)
        If bReformatAddress Then
            Dim sReformattedAddress() As String = ReformatAddress()
            sb.AppendFormat("{1}{0}{2}{0}{3}{0}{4}{0}{5}{0}{6}{0}{7}{0}", sSeparator, sReformattedAddress(0), sReformattedAddress(1), sReformattedAddress(2), sReformattedAddress(3), sReformattedAddress(4), sReformattedAddress(5), sReformattedAddress(6))
        Else
            sb.AppendFormat("{1}{0}{2}{0}{3}{0}{4}{0}{5}{0}{6}{0}{7}{0}", sSeparator, sCompanyName, sAddress1, sAddress2, sAddress3, sAddress4, sAddress5, sAddress6)
        End If
        sb.AppendFormat("{1}{0}{2}{0}{3}{0}{4}{0}{5}{0}{6}", sSeparator, sOther1, sOther2, sOther3, iStreamPages1, iStreamPages2, iStreamPages3)

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Passes the same 19 values, in GetCSVHeader's order, to DP.AddFld.CSV, with the same sData
    ''' and iStartIndex given to every call.
    ''' </summary>
    Public Function GetCSVString(ByVal bReformatAddress As Boolean) As String
        Dim iStartIndex As Integer = 0
        Dim sData As String = ""
        Dim s As String

        s = gGUID.ToString
        DP.AddFld.CSV(sData, s, iStartIndex)

        s = iIndex.ToString
        DP.AddFld.CSV(sData, s, iStartIndex)

        DP.AddFld.CSV(sData, sTitle, iStartIndex)
        DP.AddFld.CSV(sData, sFirstName, iStartIndex)
        DP.AddFld.CSV(sData, sSurname, iStartIndex)

        DP.AddFld.CSV(sData, sFullName, iStartIndex)
        If bReformatAddress Then
            Dim sReformattedAddress() As String = ReformatAddress()

            DP.AddFld.CSV(sData, sReformattedAddress(0), iStartIndex)
            DP.AddFld.CSV(sData, sReformattedAddress(1), iStartIndex)
            DP.AddFld.CSV(sData, sReformattedAddress(2), iStartIndex)
            DP.AddFld.CSV(sData, sReformattedAddress(3), iStartIndex)
            DP.AddFld.CSV(sData, sReformattedAddress(4), iStartIndex)
            DP.AddFld.CSV(sData, sReformattedAddress(5), iStartIndex)
            DP.AddFld.CSV(sData, sReformattedAddress(6), iStartIndex)
        Else
            DP.AddFld.CSV(sData, sCompanyName, iStartIndex)
            DP.AddFld.CSV(sData, sAddress1, iStartIndex)
            DP.AddFld.CSV(sData, sAddress2, iStartIndex)
            DP.AddFld.CSV(sData, sAddress3, iStartIndex)
            DP.AddFld.CSV(sData, sAddress4, iStartIndex)
            DP.AddFld.CSV(sData, sAddress5, iStartIndex)
            DP.AddFld.CSV(sData, sAddress6, iStartIndex)
        End If

        DP.AddFld.CSV(sData, sOther1, iStartIndex)
        DP.AddFld.CSV(sData, sOther2, iStartIndex)
        DP.AddFld.CSV(sData, sOther3, iStartIndex)

        ' Each stream page count is turned into a string for the call, and that string is
        ' converted back into the field afterwards. The field therefore takes whatever s holds
        ' once the call returns.
        s = iStreamPages1
        DP.AddFld.CSV(sData, s, iStartIndex)
        iStreamPages1 = s

        s = iStreamPages2
        DP.AddFld.CSV(sData, s, iStartIndex)
        iStreamPages2 = s

        s = iStreamPages3
        DP.AddFld.CSV(sData, s, iStartIndex)
        iStreamPages3 = s

        Return sData
    End Function

    ''' <summary>
    ''' Returns seven slots for the company line and six address lines. When LineCount is 7 they are
    ''' copied in place. Otherwise blank lines are dropped and the rest are packed in order from
    ''' slot 1, leaving slot 0 and any unused tail slots Nothing. Example: company "", Address1 "1
    ''' High St", Address2 "", Address3 "Leeds" gives Nothing, "1 High St", "Leeds", then four
    ''' Nothing.
    ''' </summary>
    Private Function ReformatAddress() As String()
        Dim sArray(6) As String

        If LineCount = 7 Then
            sArray(0) = sCompanyName
            sArray(1) = sAddress1
            sArray(2) = sAddress2
            sArray(3) = sAddress3
            sArray(4) = sAddress4
            sArray(5) = sAddress5
            sArray(6) = sAddress6
        Else
            ' Starting at 1 cannot overrun the array, because this branch holds at most six
            ' non-blank lines, so no write goes past slot 6.
            Dim iNextLine As Integer = 1
            If Trim(sCompanyName) <> "" Then
                sArray(iNextLine) = sCompanyName
                iNextLine += 1
            End If
            If Trim(sAddress1) <> "" Then
                sArray(iNextLine) = sAddress1
                iNextLine += 1
            End If
            If Trim(sAddress2) <> "" Then
                sArray(iNextLine) = sAddress2
                iNextLine += 1
            End If
            If Trim(sAddress3) <> "" Then
                sArray(iNextLine) = sAddress3
                iNextLine += 1
            End If
            If Trim(sAddress4) <> "" Then
                sArray(iNextLine) = sAddress4
                iNextLine += 1
            End If
            If Trim(sAddress5) <> "" Then
                sArray(iNextLine) = sAddress5
                iNextLine += 1
            End If
            If Trim(sAddress6) <> "" Then
                sArray(iNextLine) = sAddress6
                iNextLine += 1
            End If
        End If

        Return sArray
    End Function
End Class
