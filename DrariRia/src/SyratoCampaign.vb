''' <summary>
''' Pairs a campaign's GUID and name as strings, with the constructor taking the GUID first. Both
''' values can be replaced through the properties, and no format check is made on the GUID text.
''' </summary>
Public Class SyratoCampaign

    Private sSyratoCampaignName As String
    Private sSyratoCampaignGUID As String

    Public Sub New(sSyratoCampaignGUID As String, sSyratoCampaignName As String)
        Me.sSyratoCampaignName = sSyratoCampaignName
        Me.sSyratoCampaignGUID = sSyratoCampaignGUID
    End Sub

    Public Property SyratoCampaignName As String
        Get
            Return Me.sSyratoCampaignName
        End Get
        Set(value As String)
            Me.sSyratoCampaignName = value
        End Set
    End Property

    Public Property SyratoCampaignGUID As String
        Get
            Return Me.sSyratoCampaignGUID
        End Get
        Set(value As String)
            Me.sSyratoCampaignGUID = value
        End Set
    End Property

End Class
