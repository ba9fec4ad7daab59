''' <summary>
''' One proof pack of a mailing: its number, page count, despatch class, Syrato title and up to
''' eight address lines, filled from a database row or a web reply.
''' </summary>
Public Class ProofItem

    ''' <summary>
    ''' Values are cast straight from the DespatchType column, so the numbers must stay as they are
    ''' or stored rows change meaning.
    ''' </summary>
    Enum eIndiciaType
        Unknown = 0
        AirMail = 1
        DocmailStandardClass = 2    ' A standard class despatch but one with a Docmail logo rather than an indicia
        Syrato = 3
        FirstClass = 4
        SecondClass = 5
        StandardClass = 6
        ' Names PrintDesktop uses, sharing the values above.
        NoIndicia = Unknown
        eAirMail = AirMail
        eDocmail = DocmailStandardClass
        eSyrato = Syrato
        eFirst = FirstClass
        eSecond = SecondClass
        eStandard = StandardClass
    End Enum

    Private iID As Integer = 0
    Private iPackNumber As Integer = 0
    Private iPageCount As Integer = 0
    Private sMailingGUID As String
    Private oDespatchTye As eIndiciaType = eIndiciaType.StandardClass
    Private sHasBeenViewed As String = ""
    Private sViewedOverride As String = ""
    Private sProofFilename As String = ""
    Private sSyratoTitle As String = ""

    Private sAddressLine1 As String = ""
    Private sAddressLine2 As String = ""
    Private sAddressLine3 As String = ""
    Private sAddressLine4 As String = ""
    Private sAddressLine5 As String = ""
    Private sAddressLine6 As String = ""
    Private sAddressLine7 As String = ""
    Private sAddressLine8 As String = ""

    Sub New()
        ClearValues()
    End Sub

    ''' <summary>
    ''' The row must hold every column named here. Text columns go through ToString, so a DBNull
    ''' there becomes an empty string; the numeric columns have no such guard and a DBNull in them
    ''' throws.
    ''' </summary>
    Sub New(ByVal oRow As DataRow)
        ClearValues()

        ID = CType(oRow("ID"), ProofItems.PreviewID)
        PackNumber = CInt(oRow("PackNumber"))
        PageCount = oRow("PageCount")
        MailingGUID = oRow("MailingGuid").ToString()
        DespatchType = CType(oRow("DespatchType"), eIndiciaType)
        HasBeenViewed = oRow("HasBeenViewed").ToString
        ViewedOverride = oRow("ViewedOverride").ToString
        ProofFilename = oRow("ProofFilename").ToString()
        SyratoTitle = oRow("SyratoTitle").ToString()

        AddressLine1 = oRow("AddressLine1").ToString()
        AddressLine2 = oRow("AddressLine2").ToString()
        AddressLine3 = oRow("AddressLine3").ToString()
        AddressLine4 = oRow("AddressLine4").ToString()
        AddressLine5 = oRow("AddressLine5").ToString()
        AddressLine6 = oRow("AddressLine6").ToString()
        AddressLine7 = oRow("AddressLine7").ToString()
        AddressLine8 = oRow("AddressLine8").ToString()
    End Sub

    ''' <summary>
    ''' Defaults are no ID, zero counts, StandardClass despatch and empty strings, so no text
    ''' property is left as Nothing.
    ''' </summary>
    Sub ClearValues()
        ID = ProofItems.PreviewID.Undefined
        PackNumber = 0
        PageCount = 0
        MailingGUID = ""
        DespatchType = eIndiciaType.StandardClass
        HasBeenViewed = ""
        ViewedOverride = ""
        ProofFilename = ""
        SyratoTitle = ""

        AddressLine1 = ""
        AddressLine2 = ""
        AddressLine3 = ""
        AddressLine4 = ""
        AddressLine5 = ""
        AddressLine6 = ""
        AddressLine7 = ""
        AddressLine8 = ""
    End Sub

    Property ID() As ProofItems.PreviewID
        Get
            Return iID
        End Get
        Set(ByVal Value As ProofItems.PreviewID)
            iID = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as an Integer, so a value outside the Integer range throws OverflowException when
    ''' set.
    ''' </summary>
    Property PackNumber() As Long
        Get
            Return iPackNumber
        End Get
        Set(ByVal Value As Long)
            iPackNumber = Value
        End Set
    End Property

    Property PageCount() As Integer
        Get
            Return iPageCount
        End Get
        Set(ByVal Value As Integer)
            iPageCount = Value
        End Set
    End Property

    Property MailingGUID() As String
        Get
            Return sMailingGUID
        End Get
        Set(ByVal Value As String)
            sMailingGUID = Value
        End Set
    End Property

    Property DespatchType() As eIndiciaType
        Get
            Return oDespatchTye
        End Get
        Set(ByVal Value As eIndiciaType)
            oDespatchTye = Value
        End Set
    End Property

    Property HasBeenViewed() As String
        Get
            Return sHasBeenViewed
        End Get
        Set(ByVal Value As String)
            sHasBeenViewed = Value
        End Set
    End Property

    Property ViewedOverride() As String
        Get
            Return sViewedOverride
        End Get
        Set(ByVal Value As String)
            sViewedOverride = Value
        End Set
    End Property

    Property ProofFilename() As String
        Get
            Return sProofFilename
        End Get
        Set(ByVal Value As String)
            sProofFilename = Value
        End Set
    End Property

    Property SyratoTitle() As String
        Get
            Return sSyratoTitle
        End Get
        Set(ByVal Value As String)
            sSyratoTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' Spaces are trimmed, so a blank line becomes empty and is dropped by the address methods
    ''' below. Value must not be Nothing, or Trim throws.
    ''' </summary>
    Property AddressLine1() As String
        Get
            Return sAddressLine1
        End Get
        Set(ByVal Value As String)
            sAddressLine1 = Value.Trim()
        End Set
    End Property

    Property AddressLine2() As String
        Get
            Return sAddressLine2
        End Get
        Set(ByVal Value As String)
            sAddressLine2 = Value.Trim()
        End Set
    End Property

    Property AddressLine3() As String
        Get
            Return sAddressLine3
        End Get
        Set(ByVal Value As String)
            sAddressLine3 = Value.Trim()
        End Set
    End Property

    Property AddressLine4() As String
        Get
            Return sAddressLine4
        End Get
        Set(ByVal Value As String)
            sAddressLine4 = Value.Trim()
        End Set
    End Property

    Property AddressLine5() As String
        Get
            Return sAddressLine5
        End Get
        Set(ByVal Value As String)
            sAddressLine5 = Value.Trim()
        End Set
    End Property

    Property AddressLine6() As String
        Get
            Return sAddressLine6
        End Get
        Set(ByVal Value As String)
            sAddressLine6 = Value.Trim()
        End Set
    End Property

    Property AddressLine7() As String
        Get
            Return sAddressLine7
        End Get
        Set(ByVal Value As String)
            sAddressLine7 = Value.Trim()
        End Set
    End Property

    Property AddressLine8() As String
        Get
            Return sAddressLine8
        End Get
        Set(ByVal Value As String)
            sAddressLine8 = Value.Trim()
        End Set
    End Property


    ''' <summary>
    ''' Refills this item from one comma separated pack record. The call order below is the field
    ''' order the record must follow: pack number, page count, despatch, Syrato title, then address
    ''' lines one to eight.
    ''' </summary>
    Public Sub FromWebCall(ByVal sMailingGUID As String, ByVal sPackDetails As String, ByRef iPrintedID As Integer, ByRef iSyratoID As Integer)
        Dim EntirePackDetails As String

        EntirePackDetails = sPackDetails

        ' Cleared first so that a despatch text matching no case leaves StandardClass, and nothing
        ' from an earlier record remains.
        ClearValues()
        Me.MailingGUID = sMailingGUID
        Me.PackNumber = CInt(DP.ParseFld.CSV(sPackDetails))
        Me.PageCount = DP.ParseFld.CSV(sPackDetails)

        Dim DespatchDescription As String = DP.ParseFld.CSV(sPackDetails)
        ' Matching ignores case and surrounding spaces.
        Select Case DespatchDescription.Trim().ToUpper()

            Case "AIRMAIL"
                Me.DespatchType = ProofItem.eIndiciaType.AirMail

            Case "FIRST CLASS"
                Me.DespatchType = ProofItem.eIndiciaType.FirstClass

            Case "SECOND CLASS"
                Me.DespatchType = ProofItem.eIndiciaType.SecondClass

            Case "STANDARD CLASS"
                If RequiresStandardClassDocmailLogo() Then
                    Me.DespatchType = ProofItem.eIndiciaType.DocmailStandardClass
                Else
                    Me.DespatchType = ProofItem.eIndiciaType.StandardClass
                End If

            Case "SYRATO"
                Me.DespatchType = ProofItem.eIndiciaType.Syrato

            Case Else
                ' Do nothing

        End Select

        Me.SyratoTitle = DP.ParseFld.CSV(sPackDetails)

        Me.AddressLine1 = DP.ParseFld.CSV(sPackDetails)
        Me.AddressLine2 = DP.ParseFld.CSV(sPackDetails)
        Me.AddressLine3 = DP.ParseFld.CSV(sPackDetails)
        Me.AddressLine4 = DP.ParseFld.CSV(sPackDetails)
        Me.AddressLine5 = DP.ParseFld.CSV(sPackDetails)
        Me.AddressLine6 = DP.ParseFld.CSV(sPackDetails)
        Me.AddressLine7 = DP.ParseFld.CSV(sPackDetails)
        Me.AddressLine8 = DP.ParseFld.CSV(sPackDetails)

        ' Both counters belong to the caller and carry on across calls. Printed packs get IDs 1,
        ' 2, 3 and so on, while Syrato packs start at 4, so with iSyratoID at 0 the first
        ' Syrato pack gets 4 and leaves the counter at 1.
        If Me.DespatchType = ProofItem.eIndiciaType.Syrato Then
            iSyratoID += 1
            Me.ID = CType(iSyratoID + 3, ProofItems.PreviewID)
        Else
            iPrintedID += 1
            Me.ID = CType(iPrintedID, ProofItems.PreviewID)
        End If

    End Sub


    ''' <summary>
    ''' The configured company name is compared ignoring case and surrounding spaces.
    ''' </summary>
    Private Function RequiresStandardClassDocmailLogo() As Boolean
        ' Some companies present mailings that have been despatched via
        ' standard class but are not wanting indicia or to use a recognised mail House such as Docmail.
        ' However they still require Royal Mail CFH tracking so the mailing still has to be despatched
        ' as class standard class rather than normal class.    However Docmail have a mutually
        ' agreed logo to make it clear they are not the mail house but the printing and presentation
        ' is still carried out by Docmail.   This function returns true If we need to display this logo on the
        ' preview page for a standard class mailing.

        Select Case (My.MySettings.Default.CompanyName.Trim().ToUpper())

            Case "DOCMAIL", "CANON HYBRID MAIL"
                Return True

            Case Else
                Return False

        End Select
    End Function


    ''' <summary>
    ''' Returns only the non-empty lines, in line order and with no gaps; an item with no address
    ''' gives an empty list.
    ''' </summary>
    Function GetAddressAsArrayList() As ArrayList
        Dim oArray As New ArrayList
        If Me.sAddressLine1 <> "" Then oArray.Add(Me.sAddressLine1)
        If Me.sAddressLine2 <> "" Then oArray.Add(Me.sAddressLine2)
        If Me.sAddressLine3 <> "" Then oArray.Add(Me.sAddressLine3)
        If Me.sAddressLine4 <> "" Then oArray.Add(Me.sAddressLine4)
        If Me.sAddressLine5 <> "" Then oArray.Add(Me.sAddressLine5)
        If Me.sAddressLine6 <> "" Then oArray.Add(Me.sAddressLine6)
        If Me.sAddressLine7 <> "" Then oArray.Add(Me.sAddressLine7)
        If Me.sAddressLine8 <> "" Then oArray.Add(Me.sAddressLine8)
        Return oArray
    End Function

    ''' <summary>
    ''' Each non-empty line ends in CRLF. With lines "A", "" and "B" and the default leading CRLF
    ''' the result is CRLF A CRLF B CRLF; with no lines it is a lone CRLF, or "" when
    ''' ApplyLeadingCRLF is False.
    ''' </summary>
    Function GetAddressArrayAsFormattedString(Optional ByVal ApplyLeadingCRLF As Boolean = True) As String
        Dim sReturn As String = ""

        If ApplyLeadingCRLF Then
            sReturn += vbCrLf
        End If

        If Me.sAddressLine1 <> "" Then sReturn += Me.sAddressLine1 & vbCrLf
        If Me.sAddressLine2 <> "" Then sReturn += Me.sAddressLine2 & vbCrLf
        If Me.sAddressLine3 <> "" Then sReturn += Me.sAddressLine3 & vbCrLf
        If Me.sAddressLine4 <> "" Then sReturn += Me.sAddressLine4 & vbCrLf
        If Me.sAddressLine5 <> "" Then sReturn += Me.sAddressLine5 & vbCrLf
        If Me.sAddressLine6 <> "" Then sReturn += Me.sAddressLine6 & vbCrLf
        If Me.sAddressLine7 <> "" Then sReturn += Me.sAddressLine7 & vbCrLf
        If Me.sAddressLine8 <> "" Then sReturn += Me.sAddressLine8 & vbCrLf

        Return sReturn
    End Function

End Class
