''' <summary>
''' FrmMain's "Ext Data" holder (FrmMain.ExtData). No member of it is used.
''' </summary>
Public Class ExtendedData
End Class
