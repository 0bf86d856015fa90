''' <summary>
''' Each share button first saves a setting saying the add-in was recommended, then opens the
''' browser on a share page, with PublisherPage appended without encoding. The setting is saved
''' before Process.Start, so it stays saved even when opening the address throws (the tests catch
''' that under Mono).
''' </summary>
Public Class Social_Media
    Const PublisherPage As String = "http://publisher.example/2010/08/word-2010-power-house-add-in/"

    Private Sub Facebook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Facebook.Click
        Recommended()
        System.Diagnostics.Process.Start("http://www.facebook.com/sharer.php?u=" & PublisherPage)
    End Sub

    Private Sub Twitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Twitter.Click
        Recommended()
        System.Diagnostics.Process.Start("http://twitter.com/home?status=" & PublisherPage)
    End Sub

    ''' <summary>
    ''' Once recommended, Ribbon1_Load no longer shows this dialog.
    ''' </summary>
    Private Sub Recommended()
        SaveSetting("RenteLor Software", "config", "social_wordpowerpack", Boolean.TrueString)
    End Sub
End Class
