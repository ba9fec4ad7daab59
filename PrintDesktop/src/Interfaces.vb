Imports DrariRia

Public Class ifDeleteLibraryItem
	Public Property Profile As clsProfile
	Public Property DocumentType As clsProfile.eLibraryItemType
	''' <summary>
	''' Starts empty rather than Nothing.
	''' </summary>
	Public Property DocumentName As String = ""
End Class
Public Class ifDocuments
    Public Property Profile As clsProfile
    ''' <summary>
    ''' Left as Nothing when no default document is given.
    ''' </summary>
    Public Property DefaultDocument As clsProfile.AddedDocument = Nothing
    ''' <summary>
    ''' The document the user chose to edit; Nothing until one is chosen.
    ''' </summary>
    Public Property SelectedDocument As clsProfile.AddedDocument = Nothing
End Class
