''' <summary>
''' Keeps web-service results in memory as a list of items looked up by string key, using a linear
''' search on every call. Adding a key that is already present overwrites the stored item's data and
''' stamps it with the current time, so keys added through AddCacheItem stay unique. Clear removes
''' items by creation time, which the update methods reset or set.
''' </summary>
Public Class WebserviceCache
    Implements IWebserviceCache
    ''' <summary>
    ''' The first item with a matching key is the one that gets updated, returned or deleted.
    ''' </summary>
    Private Cache As New List(Of CacheItem)

    Public Function ItemCount() As Integer
        Return Cache.Count()
    End Function

    Public Sub AddCacheItem(ByVal item As CacheItem) Implements IWebserviceCache.AddCacheItem
        ' Only the incoming item's key and data are used here; its own creation time is replaced
        ' with Now.
        If CacheItemExists(item.Key) Then
            UpdateCacheItem(item.Key, item.Data)
        Else
            Cache.Add(item)
        End If
    End Sub

    Public Function CacheItemExists(ByVal key As String) As Boolean Implements IWebserviceCache.CacheItemExists
        Dim Count As Integer = Cache.Where(Function(x) x.Key = key).Count()
        Return Count > 0
    End Function

    Public Sub UpdateCacheItem(ByVal key As String, ByVal data As String) Implements IWebserviceCache.UpdateCacheItem
        ' Only update if cache item exists
        Dim item = Cache.FirstOrDefault(Function(x) x.Key = key)
        ' A missing key does nothing, unlike DeleteCacheItem, which throws.
        If item Is Nothing Then Return
        Dim index = Cache.IndexOf(item)
        Cache(index).Data = data
        Cache(index).CreationDateTime = Now
    End Sub

    Public Sub UpdateCacheItemDateTime(ByVal key As String, ByVal creationDateTime As Date) Implements IWebserviceCache.UpdateCacheItemDateTime
        ' Only update if cache item exists
        Dim item = Cache.FirstOrDefault(Function(x) x.Key = key)
        If item Is Nothing Then Return
        Dim index = Cache.IndexOf(item)
        Cache(index).CreationDateTime = creationDateTime
    End Sub

    Public Function GetCacheItem(ByVal key As String) As CacheItem Implements IWebserviceCache.GetCacheItem
        ' An unknown key returns Nothing, so callers must check the result.
        If Not CacheItemExists(key) Then
            Return Nothing
        End If
        Dim cacheItem = Cache.First(Function(x) x.Key = key)
        Dim index = Cache.IndexOf(cacheItem)
        Return Cache(index)
    End Function

    Public Sub DeleteCacheItem(ByVal key As String) Implements IWebserviceCache.DeleteCacheItem
        If Not CacheItemExists(key) Then
            Throw New InvalidCacheKeyException(String.Format("Unable to delete cache object. Key '{0}' not found.", key))
        End If

        Dim cacheItem = Cache.First(Function(x) x.Key = key)
        Dim index = Cache.IndexOf(cacheItem)
        Cache.RemoveAt(index)
    End Sub

    Public Sub Clear(ByVal maxAgeInMs As Integer) Implements IWebserviceCache.Clear
        ' A zero or negative age empties the whole cache.
        If maxAgeInMs <= 0 Then
            Cache.Clear()
            Return
        End If

        ' Every item is compared against this one moment.
        Dim time = Now
        ' The loop walks backwards so that RemoveAt does not shift items not yet visited.
        For i = Cache.Count() - 1 To 0 Step -1
            ' Example: with maxAgeInMs 5000, an item created 6 s ago is removed and one created 4
            ' s ago stays. An item exactly 5000 ms old stays, because the test is strict.
            If Cache(i).CreationDateTime.AddMilliseconds(maxAgeInMs) < time Then
                Cache.RemoveAt(i)
            End If
        Next
    End Sub
End Class
