''' <summary>
''' The account's default product, print and despatch options, which a new mailing starts from.
''' </summary>
Public Class DefaultMailingOptions
    Public Property Product As clsProfile.eProduct = clsProfile.eProduct.A4Letter
    Public Property PrintMono As Boolean = False
    Public Property PrintDuplex As Boolean = False
    Public Property DespatchASAP As Boolean = True
End Class
