Imports DrariRia

''' <summary>
''' Carries a wizard panel's data between frmNewProfiler and the panel, like ifDocuments and
''' ifAddLibraryDocument. Profile stays Nothing until the caller sets it.
''' </summary>
Public Class ifAddAddresses
    Public Property Profile As clsProfile = Nothing
    ''' <summary>
    ''' The data-file entry of the mailing the addresses are added to.
    ''' </summary>
    Public Property DataItem As DataFile.Item = Nothing
End Class
Public Class ifAddDocument
    Public Property Profile As clsProfile = Nothing
    Public Property CustomEnvelopeList As ClosedFaceEnvelopes = Nothing
End Class
Public Class ifAddresses
    Public Property Profile As clsProfile = Nothing
End Class
Public Class ifSyrato
    Public Property Profile As clsProfile = Nothing
    ''' <summary>
    ''' The account's campaigns (SyratoCampaign items) the panel offers.
    ''' </summary>
    Public Property SyratoCampaigns As SyratoCampaigns = Nothing
End Class
Public Class ifEditAddresses
    Public Property Profile As clsProfile = Nothing
End Class
Public Class ifEditDocument
    Public Property Profile As clsProfile = Nothing
    ''' <summary>
    ''' The added document being edited, and the name and library background the panel sets for it.
    ''' </summary>
    Public Property Document As clsProfile.AddedDocument = Nothing
    Public Property DocumentName As String = ""
    Public Property Background As String = ""
End Class
Public Class ifEnvelopePreference
    Public Property Profile As clsProfile = Nothing
    Public Property ClosedFaceEnvelopes As ClosedFaceEnvelopes = Nothing
End Class
Public Class ifExtractAddresses
    Public Property Profile As clsProfile = Nothing
End Class
Public Class ifPageIDOptions
    Public Property Profile As clsProfile = Nothing
End Class
Public Class ifPrintAndPost
    Public Property Profile As clsProfile = Nothing
End Class
Public Class ifUploadDocument
    Public Property Profile As clsProfile = Nothing
    ''' <summary>
    ''' The PDF chosen for upload, with its page count once it has been read (Selected).
    ''' </summary>
    Public Property Document As clsFileInfo = Nothing
End Class
