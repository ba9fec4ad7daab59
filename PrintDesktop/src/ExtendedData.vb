''' <summary>
''' FrmMain's "Ext Data" holder (FrmMain.ExtData). No member of it is used yet; members come with
''' the FrmMain code that reads them.
''' </summary>
Public Class ExtendedData
End Class
