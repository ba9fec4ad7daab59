' Pending part (issue: the wizard print and post panels, proof and finishing): what the code around it needs only to compile.
' Every body throws until that issue writes the real one and deletes this file.
Imports DrariRia

Public Class frmSyrato
    Inherits Form
End Class

Public Class frmEnvelopePreference
    Inherits Form
End Class

Public Class frmPrintAndPost
    Inherits Form
End Class

Partial Public Class frmNewProfiler

    Private Sub IEnvelopePreferenceHandler_Save(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IEnvelopePreferenceHandler_Load() As ifEnvelopePreference Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IEnvelopePreferenceHandler_PreviousPanel(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IEnvelopePreferenceHandler_ValidateChange(item As ifEnvelopePreference) As ifEnvelopePreference Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Sub IEnvelopePreferenceHandler_UpdateDocumentCount(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).UpdateDocumentCount
        Throw New NotImplementedException()
    End Sub

    Private Sub IMailingOptionsHandler_StartAutomation(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).StartAutomation
        Throw New NotImplementedException()
    End Sub

    Private Sub IMailingOptionsHandler_GenerateProof(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).GenerateProof
        Throw New NotImplementedException()
    End Sub

    Private Sub IPrintAndPostHandler_Save(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IPrintAndPostHandler_Load() As ifPrintAndPost Implements IPrintAndPostHandler(Of ifPrintAndPost).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IPrintAndPostHandler_PreviousPanel(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IPrintAndPostHandler_GenerateProof(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).GenerateProof
        Throw New NotImplementedException()
    End Sub

    Private Function IPrintAndPostHandler_ValidateChange(item As ifPrintAndPost) As ifPrintAndPost Implements IPrintAndPostHandler(Of ifPrintAndPost).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Function IPrintAndPostHandler_EnableGenerateProofButton(item As ifPrintAndPost) As Boolean Implements IPrintAndPostHandler(Of ifPrintAndPost).EnableGenerateProofButton
        Throw New NotImplementedException()
    End Function

    Private Function IPrintAndPostHandler_GetPanelWithError(item As ifPrintAndPost, ByRef Title As String, ByRef Body As String) As ePanelType Implements IPrintAndPostHandler(Of ifPrintAndPost).GetPanelWithError
        Throw New NotImplementedException()
    End Function

    Private Sub ISyratoHandler_Save(item As ifSyrato) Implements ISyratoHandler(Of ifSyrato).Save
        Throw New NotImplementedException()
    End Sub

    Private Function ISyratoHandler_Load() As ifSyrato Implements ISyratoHandler(Of ifSyrato).Load
        Throw New NotImplementedException()
    End Function

    Private Sub ISyratoHandler_PreviousPanel(item As ifSyrato) Implements ISyratoHandler(Of ifSyrato).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Function ISyratoHandler_ValidateChange(item As ifSyrato) As ifSyrato Implements ISyratoHandler(Of ifSyrato).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Function IsPrintAndPostDataValid(Profile As DrariRia.clsProfile) As Boolean
        Throw New NotImplementedException()
    End Function

    Private Function AreAllValid(Profile As DrariRia.clsProfile) As Boolean
        Throw New NotImplementedException()
    End Function

End Class
