' Called by MyPhotos1 after photos are renamed, re-sorted or replaced: ClearCache
' makes the following web requests bypass any cache, so the new photo contents are read rather
' than old copies kept under the same file names.
Imports System.Net.Cache

Public Module WebBrowserHelper

    Public Sub ClearCache()
        System.Net.WebRequest.DefaultCachePolicy = New RequestCachePolicy(RequestCacheLevel.NoCacheNoStore)
    End Sub

End Module
