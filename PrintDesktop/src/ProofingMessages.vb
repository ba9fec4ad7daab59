''' <summary>
''' FrmMain's source of proofing status messages (FrmMain.ProofingMessageUpdate, held WithEvents).
''' No member or event of it is used.
''' </summary>
Public Class ProofingMessages
End Class
