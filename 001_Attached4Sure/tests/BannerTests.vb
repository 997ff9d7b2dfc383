''' <summary>
''' Checks how the attachment warning dialog loads its two banner images and grows, and how the
''' banner files are downloaded. Each dialog test first points downloads at an ad server with
''' Host.ServeAds or at a dead port with ServeNoAds. It then shows the dialog through
''' ShowUntilStill, which closes it once Load has run and the timer has stopped, or after ten
''' seconds. The assertions then read the timer state, the images and the height. The download tests
''' call StartDownload and ThreadDownload directly, writing to img1 and img2 in sFileDir.
''' </summary>
Public Class BannerTests

    Private Shared ReadOnly Img1 As String = Path.Combine(A4SOutlookControl.sFileDir, "img1")
    Private Shared ReadOnly Img2 As String = Path.Combine(A4SOutlookControl.sFileDir, "img2")

    ''' <summary>
    ''' Shows the warning dialog until its animation stops (or 10 seconds pass) and closes it.
    ''' </summary>
    Private Shared Function ShowUntilStill() As A4SAttachWarningDlg
        Dim dlg As New A4SAttachWarningDlg
        Dim loaded As Boolean
        ' The loaded flag keeps a timer that is not yet running before Load from counting as a
        ' finished animation.
        AddHandler dlg.Load, Sub() loaded = True
        Dim deadline As Date = Now.AddSeconds(10)
        Host.Answer(Sub(f) If (loaded And Not dlg.TimerDlg.Enabled) Or Now > deadline Then f.Close(), Sub() dlg.ShowDialog())
        Return dlg
    End Function

    <Fact>
    Public Sub BannersSlideInAtTheTopAndGrowTheFormAtTheBottom()
        Host.ServeAds()

        Dim dlg As A4SAttachWarningDlg = ShowUntilStill()

        Assert.False(dlg.TimerDlg.Enabled)
        Assert.NotNull(dlg.picAdTop.Image)
        Assert.NotNull(dlg.picAdBottom.Image)
        ' The height without banners is 160, and each loaded banner adds 60, so two banners give
        ' 280.
        Assert.Equal(160 + 60 + 60, dlg.Height)
        Assert.True(dlg.picAdTop.Left > 0)
    End Sub

    <Fact>
    Public Sub AFailedDownloadStillEndsTheAnimation()
        Host.ServeNoAds()

        Dim dlg As A4SAttachWarningDlg = ShowUntilStill()

        Assert.False(dlg.TimerDlg.Enabled)
        Assert.Null(dlg.picAdTop.Image)
        Assert.Null(dlg.picAdBottom.Image)
        Assert.Equal(160, dlg.Height)
    End Sub

    <Fact>
    Public Sub EachBannerAddsItsOwnHeight()
        Host.ServeAds("ad-en1.gif")
        Dim topOnly As A4SAttachWarningDlg = ShowUntilStill()
        Assert.NotNull(topOnly.picAdTop.Image)
        Assert.Null(topOnly.picAdBottom.Image)
        Assert.Equal(160 + 60, topOnly.Height)

        Host.ServeAds("ad-en2.gif")
        Dim bottomOnly As A4SAttachWarningDlg = ShowUntilStill()
        Assert.Null(bottomOnly.picAdTop.Image)
        Assert.NotNull(bottomOnly.picAdBottom.Image)
        Assert.Equal(160 + 60, bottomOnly.Height)
    End Sub

    <Fact>
    Public Sub StartDownloadWritesBothBanners()
        Host.ServeAds()
        File.Delete(Img1)
        File.Delete(Img2)

        A4SOutlookControl.StartDownload()

        Dim deadline As Date = Now.AddSeconds(10)
        ' This loop polls every 50 ms for up to ten seconds because the files may appear after
        ' StartDownload returns.
        While Not (File.Exists(Img1) And File.Exists(Img2)) And Now < deadline
            Threading.Thread.Sleep(50)
        End While
        Assert.True(File.Exists(Img1))
        Assert.True(File.Exists(Img2))
    End Sub

    <Fact>
    Public Sub ThreadDownloadReportsSuccessAndFailure()
        Host.ServeAds("ad-en1.gif")
        Dim reports As New List(Of String)
        For Each url As String In {A4SOutlookControl.sURL_DownPicTop, A4SOutlookControl.sURL_DownPicBottom, "no url"}
            Dim download As New ThreadDownload(url, Img1)
            AddHandler download.FinishedDownloading, Sub(file, ok) reports.Add(file & " " & ok)
            download.Download()
        Next

        ' Only the top banner is served, so only the first download reports True. Each report
        ' names the target file rather than the URL.
        Assert.Equal({Img1 & " True", Img1 & " False", Img1 & " False"}, reports)
    End Sub

End Class
