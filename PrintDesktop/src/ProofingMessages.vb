''' <summary>
''' FrmMain's source of proofing status messages (FrmMain.ProofingMessageUpdate, held WithEvents).
''' No member or event of it is used yet; they come with the FrmMain code that handles them.
''' </summary>
Public Class ProofingMessages
End Class
