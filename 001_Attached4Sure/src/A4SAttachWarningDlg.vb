' Shows an OK/Cancel warning dialog that, while it is open, fetches two banner images on
' background threads and animates each one into view. The constructor builds two ThreadDownload
' workers and routes their completion events to the form's thread through the captured
' SynchronizationContext. Load starts both threads and a 15 ms timer. FinishedDownloaded shows
' each image and sets a flag, and the timer reads that flag to slide the top picture sideways and
' step the form's height for the bottom one. A failed download pushes its counter past the end, so
' the timer treats that banner as done.
Imports System.IO
Imports System.Threading


Public Class A4SAttachWarningDlg
    Inherits System.Windows.Forms.Form

#Region "Construction"

    Private th1 As ThreadDownload
    Private th2 As ThreadDownload
    Private Thread1 As Thread
    Private Thread2 As Thread
    ''' <summary>
    ''' Tick counter for the top banner's slide. The slide runs while this is below 21, and 100
    ''' marks a failed download that is never animated.
    ''' </summary>
    Private nContador1 As Int32
    Private m_bDownloaded1 As Boolean
    ''' <summary>
    ''' Tick counter for the bottom banner's height animation. It runs while this is at most 21 (22
    ''' ticks), and 100 marks a failed download.
    ''' </summary>
    Private ncontador2 As Int32
    Private m_bDownloaded2 As Boolean

    Private m_nWidth As Integer
    Private m_nStartLeft As Integer
    ''' <summary>
    ''' Holds the horizontal distance the top picture must travel to end up centred. It is not the
    ''' picture's width.
    ''' </summary>
    Private m_nPicTopWidth As Integer

    Private m_bMoving1 As Boolean
    Private m_bMoving2 As Boolean

    ''' <summary>
    ''' Creates the two banner downloads, top to img1 and bottom to img2 in the temp folder, each on
    ''' a thread of its own that Load starts. Both report to FinishedDownloaded on the dialog's
    ''' thread, where the timer also changes the form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Dim ui As SynchronizationContext = SynchronizationContext.Current
        th1 = New ThreadDownload(A4SOutlookControl.sURL_DownPicTop, Path.Combine(A4SOutlookControl.sFileDir, "img1"))
        th2 = New ThreadDownload(A4SOutlookControl.sURL_DownPicBottom, Path.Combine(A4SOutlookControl.sFileDir, "img2"))
        ' Post queues the call on the form's thread without blocking the worker, so
        ' FinishedDownloaded can touch controls directly.
        AddHandler th1.FinishedDownloading, Sub(sFile, bDownloaded) ui.Post(Sub(state) FinishedDownloaded(sFile, bDownloaded), Nothing)
        AddHandler th2.FinishedDownloading, Sub(sFile, bDownloaded) ui.Post(Sub(state) FinishedDownloaded(sFile, bDownloaded), Nothing)
        Thread1 = New Thread(AddressOf th1.Download)
        Thread2 = New Thread(AddressOf th2.Download)
    End Sub

#End Region

#Region "Private Methods"

    Private Sub A4SAttachWarningDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.plTop.Visible = False
        Me.picAdBottom.Visible = False

        ' Starts collapsed at 160 pixels high. The top banner adds its own height when it arrives,
        ' and the timer grows the form for the bottom one.
        Me.Size = New Size(Me.Width, 160)

        Try

            th1.sURL = A4SOutlookControl.sURL_DownPicTop
            th2.sURL = A4SOutlookControl.sURL_DownPicBottom

            Thread1.Start()
            Thread2.Start()

            TimerDlg.Interval = 15
            Me.TimerDlg.Enabled = True

        Catch ex As Exception

        End Try
    End Sub

    Public Sub FinishedDownloaded(ByVal sFile As String, ByVal bDownloaded As Boolean)

        ' This code will allow us to make sure that the user doesn't press any key while the Form is being painted
        ' thereby creating a mess in the rendering of the title.
        ' Note that we are catching all behind the curtains with no other effect both for UI apparence and function

        Try
            While User32.LeftButton()
                System.Threading.Thread.Sleep(100)
            End While
            If (bDownloaded) Then
                ' The target files are named img1 and img2, so the last character tells which
                ' banner finished.
                If (sFile.EndsWith("1")) Then
                    If File.Exists(sFile) Then
                        Me.picAdTop.Image = Bitmap.FromFile(sFile)
                        ' For example, with form width 400, image width 300 and m_nStartLeft 0,
                        ' the result is (400-10-300)/2 = 45 pixels to travel.
                        m_nPicTopWidth = ((Me.Width - 10 - Me.picAdTop.Image.Width) / 2) - m_nStartLeft
                    End If

                    Me.picAdTop.Location = New Point(m_nStartLeft, 0)
                    Me.picAdTop.Size = New Size(Me.picAdTop.Image.Width, Me.picAdTop.Image.Height)
                    ' Makes room for the top banner by adding its height to the form.
                    Me.Size = New Size(Me.Size.Width, Me.Size.Height + Me.picAdTop.Image.Height)
                    Me.plTop.Visible = True
                    m_bDownloaded1 = True
                Else
                    If (File.Exists(sFile)) Then
                        Me.picAdBottom.Image = Bitmap.FromFile(sFile)
                    End If
                    Me.picAdBottom.Visible = True
                    m_bDownloaded2 = True
                End If
            Else
                If (sFile.EndsWith("1")) Then
                    ' Setting the counter to 100 meets the timer's stop test for this banner
                    ' without any animation.
                    nContador1 = 100
                Else
                    ncontador2 = 100
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub picAdTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAdTop.Click, picAdTop.DoubleClick
        ' Process.Start with a URL opens it in the system's default handler.
        System.Diagnostics.Process.Start(A4SOutlookControl.sURL_PicTop)
    End Sub

    Private Sub picAdBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAdBottom.Click, picAdBottom.DoubleClick
        System.Diagnostics.Process.Start(A4SOutlookControl.sURL_PicBottom)
    End Sub

    Private Sub lbLinkHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbLinkHelp.LinkClicked
        System.Diagnostics.Process.Start(A4SOutlookControl.sURL_A4S)
    End Sub

    Private Sub lbLinkWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbLinkWeb.LinkClicked
        System.Diagnostics.Process.Start(A4SOutlookControl.sURL_A4S)
    End Sub


    Private Sub TimerDlg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDlg.Tick
        Dim nFactor1 As Int32
        Dim nFactor As Int32
        Dim nPosTopPic1 As Int32
        Dim nFactor2 As Int32
        Dim nNewSizeHeight As Int32
        If (m_bDownloaded1) Then
            If (nContador1 < 21) Then
                ' Integer assignment rounds, so 45/11 gives 4. Counts 0–12 move +4 (13 ticks),
                ' 13–17 move −4 (5 ticks) and 18–20 move +4 (3 ticks). The net is 11×4 = 44
                ' pixels: an overshoot of 52 that settles back near the centre.
                nFactor = m_nPicTopWidth / 11
                nFactor1 = 0
                If (nContador1 < 13) Then
                    nFactor1 = nFactor
                ElseIf (nContador1 >= 13 And nContador1 < 18) Then
                    nFactor1 = 0 - nFactor
                Else
                    nFactor1 = nFactor
                End If
                nContador1 = nContador1 + 1
                nPosTopPic1 = Me.picAdTop.Location.X + nFactor1
                Me.picAdTop.Location = New Point(nPosTopPic1, 0)
            End If
        End If
        If (m_bDownloaded2) Then
            ' Counts 0–12 add 5 (+65), 13–17 subtract 5 (−25) and 18–21 add 5 (+20). The form
            ' grows 60 pixels in total, with a small bounce.
            If (ncontador2 <= 21) Then
                nFactor2 = 0
                If (ncontador2 < 13) Then
                    nFactor2 = 5
                ElseIf (ncontador2 >= 13 And ncontador2 < 18) Then
                    nFactor2 = -5
                Else
                    nFactor2 = 5
                End If
                ncontador2 = ncontador2 + 1
                nNewSizeHeight = Me.Size.Height + nFactor2
                Me.Size = New Size(Me.Size.Width, nNewSizeHeight)
            End If
        End If
        ' The timer stops only once both counters are past their ends. A banner whose download
        ' never reports back keeps the timer running.
        If ((nContador1 >= 21) And (ncontador2 > 21)) Then
            TimerDlg.Enabled = False
        End If
    End Sub


#End Region

End Class
