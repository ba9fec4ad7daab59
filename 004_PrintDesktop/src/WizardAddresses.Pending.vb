' Pending part (issue: the wizard addresses panels): what the code around it needs only to compile.
' Every body throws until that issue writes the real one and deletes this file.
Imports DrariRia

Public Class frmAddAddresses
    Inherits Form
End Class

Public Class frmAddresses
    Inherits Form
End Class

Public Class frmEditAddresses
    Inherits Form
End Class

Public Class frmExtractAddresses
    Inherits Form
End Class

Public Class frmPageIDOptions
    Inherits Form
End Class

Partial Public Class frmNewProfiler

    Private Function IAddressesHandler_Load() As ifAddresses Implements IAddressesHandler(Of ifAddresses).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IAddressesHandler_PreviousPanel(item As ifAddresses) Implements IAddressesHandler(Of ifAddresses).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IAddressesHandler_ReloadChanges(item As ifAddresses, UpdateArrays As Boolean) As ifAddresses Implements IAddressesHandler(Of ifAddresses).ReloadChanges
        Throw New NotImplementedException()
    End Function

    Private Sub IAddressesHandler_SetSelected(Selected As Boolean) Implements IAddressesHandler(Of ifAddresses).SetSelected
        Throw New NotImplementedException()
    End Sub

    Private Sub IEditAddressesHandler_Save(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IEditAddressesHandler_Load() As ifEditAddresses Implements IEditAddressesHandler(Of ifEditAddresses).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IEditAddressesHandler_PreviousPanel(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IEditAddressesHandler_NextPanel(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IEditAddressesHandler_ValidateChange(item As ifEditAddresses) As ifEditAddresses Implements IEditAddressesHandler(Of ifEditAddresses).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Sub IExtractAddressesHandler_Save(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IExtractAddressesHandler_Load() As ifExtractAddresses Implements IExtractAddressesHandler(Of ifExtractAddresses).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IExtractAddressesHandler_PreviousPanel(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IExtractAddressesHandler_NextPanel(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IExtractAddressesHandler_ReloadChanges(item As ifExtractAddresses) As ifExtractAddresses Implements IExtractAddressesHandler(Of ifExtractAddresses).ReloadChanges
        Throw New NotImplementedException()
    End Function

    Private Sub IExtractAddressesHandler_RefreshPreviewImage(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).RefreshPreviewImage
        Throw New NotImplementedException()
    End Sub

    Private Sub IExtractAddressesHandler_EnableAddressDrawing(Enable As Boolean) Implements IExtractAddressesHandler(Of ifExtractAddresses).EnableAddressDrawing
        Throw New NotImplementedException()
    End Sub

    Private Sub IExtractAddressesHandler_RefreshArrayFile(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).RefreshArrayFile
        Throw New NotImplementedException()
    End Sub

    Private Sub IExtractAddressesHandler_UpdateAddressCount(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).UpdateAddressCount
        Throw New NotImplementedException()
    End Sub

    Private Sub IPageIDOptionsHandler_Save(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IPageIDOptionsHandler_Load() As ifPageIDOptions Implements IPageIDOptionsHandler(Of ifPageIDOptions).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IPageIDOptionsHandler_PreviousPanel(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IPageIDOptionsHandler_NextPanel(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IPageIDOptionsHandler_UpdatePageCount(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).UpdatePageCount
        Throw New NotImplementedException()
    End Sub

    Private Sub ResetPDFOutput()
        Throw New NotImplementedException()
    End Sub

    Private Sub UpdateAddressCount()
        Throw New NotImplementedException()
    End Sub

End Class
