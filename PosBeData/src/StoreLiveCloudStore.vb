''' <summary>
''' Plain data holder with no logic of its own: three nullable Boolean flags (IsInserted,
''' HasChanges, IsDeleted) sit beside store_id, name_tx, api_url_tx, two version strings, creat/mod
''' audit fields and activ_yn, all settable and starting as Nothing.
''' </summary>
Public Class StoreLiveCloudStore


    Public Property IsInserted As System.Nullable(Of Boolean)
    Public Property HasChanges As System.Nullable(Of Boolean)
    Public Property IsDeleted As System.Nullable(Of Boolean)
    Public Property store_id As System.Nullable(Of Decimal)
    Public Property name_tx As String

    Public Property api_url_tx As String
    Public Property sl_version_tx As String
    Public Property sl_cloud_api_version_tx As String
    Public Property creat_dt As System.Nullable(Of Date)
    Public Property creat_by As String
    Public Property mod_dt As System.Nullable(Of Date)
    Public Property mod_by As String
    Public Property activ_yn As String

End Class
