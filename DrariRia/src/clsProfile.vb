''' <summary>
''' A mailing's settings as the wizard builds them: product, print options, the documents, inserts and
''' envelopes added, and auto-submit. Save and Load keep them as a "*.profile" file, a DataSet XML named
''' after the ProfileDataSetName setting with one row in table "Profile" (the form Profiles.ReadDirectory
''' lists) and the documents and inserts in tables "AddedDocument" and "Insert". The address box and the
''' page grouping are saved, so that a profile can extract the addresses of the next print; the page count
''' and the addresses belong to one mailing and are not saved.
''' </summary>
Public Class clsProfile

    Public Enum eProduct
        A4Letter
        Posters
    End Enum

    Public Enum eAddedDocumentType
        Library
        Upload
    End Enum

    Public Enum eOuterEnvelopes
        WindowEnvelope
        ClosedFaceEnvelope
    End Enum

    ''' <summary>
    ''' The service's delivery types; the names are the values the mailing manifest carries.
    ''' </summary>
    Public Enum eDeliveryType
        First
        Second
        Standard
        Airmail
    End Enum

    Public Enum eLibraryItemType
        Document
        Insert
        ReplyEnvelope
        OuterEnvelope
    End Enum

    ''' <summary>
    ''' What an extraction box picks out of the printed document.
    ''' </summary>
    Public Enum ObjectType
        None
        Address
        PageID
    End Enum

    Public Property Product As eProduct = eProduct.A4Letter
    Public Property PrintCompany_PrintMono As Boolean = False
    Public Property PrintCompany_PrintDuplex As Boolean = False
    Public Property AutoSubmit As Boolean = False
    Public Property OuterEnvelope As eOuterEnvelopes = eOuterEnvelopes.WindowEnvelope
    ''' <summary>
    ''' The closed-face outer envelope; Nothing when none is chosen.
    ''' </summary>
    Public Property CFE As OuterEnvelopeSettings = Nothing
    ''' <summary>
    ''' Always present; an empty EnvelopeName means no reply envelope.
    ''' </summary>
    Public Property ReplyEnvelope As New ReplyEnvelopeSettings
    Public Property AddedDocuments As New List(Of AddedDocument)
    Public Property PrintComanyInsertList As New List(Of String)
    Public Property PDFPageCount As Integer = 0
    Public Property DeliveryType As eDeliveryType = eDeliveryType.Second
    ''' <summary>
    ''' Despatch on the first available date, or on DespatchDate (dd/MM/yyyy, one of Globals.DespatchDateList).
    ''' Both belong to one mailing and are not saved.
    ''' </summary>
    Public Property DespatchASAP As Boolean = True
    Public Property DespatchDate As String = ""
    ''' <summary>
    ''' "C5" or "C4"; "" lets the service choose the envelope from the page count.
    ''' </summary>
    Public Property MinEnvelopeSize As String = ""
    Public Property ReturnAddress As String = ""
    ''' <summary>
    ''' The Syrato campaign the mailing joins; "" for none.
    ''' </summary>
    Public Property SyratoCampaignGUID As String = ""
    Public Property SyratoCampaignName As String = ""
    Public oAddresses As New Addresses
    ''' <summary>
    ''' The box drawn round the address on the printed document, and the lines it read on the page shown.
    ''' </summary>
    Public Property AddressExtraction As New ExtractionItem With {.ExtractionType = ObjectType.Address, .FixedPageCount = "1"}
    ''' <summary>
    ''' How the printed pages are grouped per recipient (FixedPageCount, IdentifierLogic).
    ''' </summary>
    Public Property PageIDExtraction As New ExtractionItem With {.ExtractionType = ObjectType.PageID, .FixedPageCount = "1"}

    Public Class OuterEnvelopeSettings
        Public Property EnvelopeGUID As Guid = Guid.Empty
        Public Property EnvelopeName As String = ""
        Public Property SmallImageGuid As Guid = Guid.Empty
        Public Property LargeImageGuid As Guid = Guid.Empty
        Public Property ReturnAddress As String = ""
    End Class

    Public Class ReplyEnvelopeSettings
        Public Property EnvelopeName As String = ""
        Public Property EnvelopeGUID As Guid = Guid.Empty
        Public Property Description As String = ""
        Public Property FilePath As String = ""
        Public Property IsLibraryItem As Boolean = False
    End Class

    ''' <summary>
    ''' A document added to the mailing: ID is the library document's name (or the uploaded file's name),
    ''' FilePath the local file of an upload ("" for a library document).
    ''' </summary>
    Public Class AddedDocument
        Public Property ID As String
        Public Property FilePath As String
        Public Property DocumentGUID As Guid
        Public Property DocumentType As eAddedDocumentType
        Public Property IsUploaded As Boolean
        ''' <summary>
        ''' The library background printed behind the document; "" for none.
        ''' </summary>
        Public Property Background As String = ""

        Public Sub New(ByVal sID As String, ByVal sFilePath As String, ByVal gDocumentGUID As Guid, ByVal eDocumentType As eAddedDocumentType, ByVal bIsUploaded As Boolean)
            ID = sID
            FilePath = sFilePath
            DocumentGUID = gDocumentGUID
            DocumentType = eDocumentType
            IsUploaded = bIsUploaded
        End Sub
    End Class

    ''' <summary>
    ''' One recipient's address record, as DrariRia.Address holds it.
    ''' </summary>
    Public Class Address
        Inherits DrariRia.Address

        Public Sub New(ByVal iIndex As Integer, ByVal sItems() As String)
            MyBase.New(iIndex, sItems)
        End Sub
    End Class

    Public Sub Save(ByVal sFilename As String)
        Dim ds As New DataSet(My.Settings.ProfileDataSetName)

        Dim dt As DataTable = ds.Tables.Add("Profile")
        For Each sColumn As String In {"Product", "PrintMono", "PrintDuplex", "AutoSubmit", "OuterEnvelope", "CFEName", "CFEGUID",
                                       "ReplyEnvelopeName", "ReplyEnvelopeGUID", "ReplyEnvelopeDescription", "ReplyEnvelopeFilePath", "ReplyEnvelopeIsLibraryItem",
                                       "DeliveryType", "MinEnvelopeSize", "ReturnAddress", "SyratoCampaignGUID", "SyratoCampaignName",
                                       "AddressBox", "PageGrouping", "PagesPerRecipient"}
            dt.Columns.Add(sColumn)
        Next
        dt.Rows.Add(Product.ToString, PrintCompany_PrintMono, PrintCompany_PrintDuplex, AutoSubmit, OuterEnvelope.ToString,
                    If(CFE Is Nothing, "", CFE.EnvelopeName), If(CFE Is Nothing, Guid.Empty, CFE.EnvelopeGUID).ToString,
                    ReplyEnvelope.EnvelopeName, ReplyEnvelope.EnvelopeGUID.ToString, ReplyEnvelope.Description, ReplyEnvelope.FilePath, ReplyEnvelope.IsLibraryItem,
                    DeliveryType.ToString, MinEnvelopeSize, ReturnAddress, SyratoCampaignGUID, SyratoCampaignName,
                    String.Join(";", {AddressExtraction.MainRect.X, AddressExtraction.MainRect.Y, AddressExtraction.MainRect.Width, AddressExtraction.MainRect.Height}.Select(Function(d) d.ToString(Globalization.CultureInfo.InvariantCulture))),
                    PageIDExtraction.IdentifierLogic.ToString, PageIDExtraction.FixedPageCount)

        dt = ds.Tables.Add("AddedDocument")
        For Each sColumn As String In {"ID", "FilePath", "DocumentGUID", "DocumentType", "IsUploaded", "Background"}
            dt.Columns.Add(sColumn)
        Next
        For Each oDocument As AddedDocument In AddedDocuments
            dt.Rows.Add(oDocument.ID, oDocument.FilePath, oDocument.DocumentGUID.ToString, oDocument.DocumentType.ToString, oDocument.IsUploaded, oDocument.Background)
        Next

        dt = ds.Tables.Add("Insert")
        dt.Columns.Add("Name")
        For Each sInsert As String In PrintComanyInsertList
            dt.Rows.Add(sInsert)
        Next

        ds.WriteXml(sFilename, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' Replaces the saved settings with those in sFilename.
    ''' </summary>
    Public Sub Load(ByVal sFilename As String)
        Dim ds As New DataSet
        ds.ReadXml(sFilename)

        Dim dr As DataRow = ds.Tables("Profile").Rows(0)
        Product = CType([Enum].Parse(GetType(eProduct), dr("Product")), eProduct)
        PrintCompany_PrintMono = CBool(dr("PrintMono"))
        PrintCompany_PrintDuplex = CBool(dr("PrintDuplex"))
        AutoSubmit = CBool(dr("AutoSubmit"))
        OuterEnvelope = CType([Enum].Parse(GetType(eOuterEnvelopes), dr("OuterEnvelope")), eOuterEnvelopes)
        CFE = Nothing
        If dr("CFEName") <> "" Then CFE = New OuterEnvelopeSettings With {.EnvelopeName = dr("CFEName"), .EnvelopeGUID = New Guid(CStr(dr("CFEGUID")))}
        ReplyEnvelope = New ReplyEnvelopeSettings With {.EnvelopeName = dr("ReplyEnvelopeName"), .EnvelopeGUID = New Guid(CStr(dr("ReplyEnvelopeGUID"))),
            .Description = dr("ReplyEnvelopeDescription"), .FilePath = dr("ReplyEnvelopeFilePath"), .IsLibraryItem = CBool(dr("ReplyEnvelopeIsLibraryItem"))}
        DeliveryType = CType([Enum].Parse(GetType(eDeliveryType), dr("DeliveryType")), eDeliveryType)
        MinEnvelopeSize = dr("MinEnvelopeSize")
        ReturnAddress = dr("ReturnAddress")
        SyratoCampaignGUID = dr("SyratoCampaignGUID")
        SyratoCampaignName = dr("SyratoCampaignName")
        Dim dBox() As Double = CStr(dr("AddressBox")).Split(";"c).Select(Function(v) Double.Parse(v, Globalization.CultureInfo.InvariantCulture)).ToArray()
        AddressExtraction.MainRect = New TextExtractionRect(dBox(0), dBox(1), dBox(2), dBox(3))
        PageIDExtraction.IdentifierLogic = CType([Enum].Parse(GetType(IdentifierLogic.IdentifierLogicEnum), dr("PageGrouping")), IdentifierLogic.IdentifierLogicEnum)
        PageIDExtraction.FixedPageCount = dr("PagesPerRecipient")

        AddedDocuments.Clear()
        For Each dr In ds.Tables("AddedDocument").Rows
            AddedDocuments.Add(New AddedDocument(dr("ID"), dr("FilePath"), New Guid(CStr(dr("DocumentGUID"))),
                                                 CType([Enum].Parse(GetType(eAddedDocumentType), dr("DocumentType")), eAddedDocumentType), CBool(dr("IsUploaded"))) With {.Background = dr("Background")})
        Next

        PrintComanyInsertList.Clear()
        For Each dr In ds.Tables("Insert").Rows
            PrintComanyInsertList.Add(dr("Name"))
        Next
    End Sub

End Class
