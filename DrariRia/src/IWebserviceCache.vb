''' <summary>
''' Cache of CacheItem entries keyed by string, with lookup, update of data or creation time,
''' deletion, and clearing by maximum age in milliseconds.
''' </summary>
Public Interface IWebserviceCache

    Sub AddCacheItem(cacheObject As CacheItem)

    Function CacheItemExists(key As String) As Boolean

    Sub Clear(maxAgeInMs As Integer)

    Sub DeleteCacheItem(key As String)

    Function GetCacheItem(key As String) As CacheItem

    Sub UpdateCacheItem(key As String, data As String)

    Sub UpdateCacheItemDateTime(key As String, creationDateTime As Date)

End Interface
