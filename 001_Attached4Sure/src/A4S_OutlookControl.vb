Imports Redemption
Imports System.io
Imports System.Reflection
Imports System.Threading
Imports System.Net
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class A4SOutlookControl
#Region " Properties "
    Private Shared m_sFileDir As String = ""

    Public Shared ReadOnly Property sFileDir() As String
        Get
            ' The temp path is computed on first use and cached in the shared field for later
            ' calls.
            If m_sFileDir.Length = 0 Then
                m_sFileDir = System.IO.Path.GetTempPath()
            End If
            Return m_sFileDir
        End Get
    End Property

    Private Shared m_sWordDir As String = ""

    Public Shared ReadOnly Property sWordDir() As String
        Get
            If m_sWordDir.Length = 0 Then
                m_sWordDir = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase.Substring(8))
            End If
            Return m_sWordDir
        End Get
    End Property

    ''' <summary>
    ''' This holds the two-letter language code used by the URL properties below; ItemSend
    ''' overwrites it on every warning, so its value comes from the last warning shown.
    ''' </summary>
    Private Shared m_sLanguage As String = "en"
    Private Shared m_sURL_A4S As String = "http://www.mailcheck.example"
    Private Shared m_sURL_PicTop As String = "http://www.mailcheck.example/ad-"
    Private Shared m_sURL_PicBottom As String = "http://www.mailcheck.example/ad-"
    Private Shared m_sURL_DownPicTop As String = "http://www.mailcheck.example/images/ad-"
    Private Shared m_sURL_DownPicBottom As String = "http://www.mailcheck.example/images/ad-"


    Public Shared ReadOnly Property sURL_A4S() As String
        Get
            Return m_sURL_A4S
        End Get
    End Property

    Public Shared ReadOnly Property sURL_PicTop() As String
        Get
            ' With language "de" this gives the base followed by "de2.html"; the top image uses
            ' suffix 2 and the bottom uses 1, in both the page and the image URLs.
            Return m_sURL_PicTop & m_sLanguage & "2.html"
        End Get
    End Property

    Public Shared ReadOnly Property sURL_PicBottom() As String
        Get
            Return m_sURL_PicBottom & m_sLanguage & "1.html"
        End Get
    End Property

    Public Shared ReadOnly Property sURL_DownPicTop() As String
        Get
            Return m_sURL_DownPicTop & m_sLanguage & "2.gif"
        End Get
    End Property

    Public Shared ReadOnly Property sURL_DownPicBottom() As String
        Get
            Return m_sURL_DownPicBottom & m_sLanguage & "1.gif"
        End Get
    End Property

    Public Shared ReadOnly Property sVersion() As String
        Get
            Dim sResult As String = ""
            Try
                Dim MyAssembly As Assembly
                MyAssembly = Assembly.GetExecutingAssembly()
                Dim thisAssemblyName As AssemblyName = MyAssembly.GetName(False)
                sResult = String.Format("{0}.{1}.{2},", thisAssemblyName.Version.Major, thisAssemblyName.Version.Minor, thisAssemblyName.Version.Build)
            Catch
                sResult = "Version 0.0.0,"
            End Try

            Return sResult
        End Get
    End Property

#End Region

#Region " Itemsend Method "
    ''' <summary>
    ''' Cancel is only assigned on some paths: a mail that already has attachments, a body with no
    ''' listed word, or a dialog result other than OK or Cancel all leave it as Outlook passed it.
    ''' </summary>
    Overloads Shared Function ItemSend(ByVal Item As Object, ByRef Cancel As Boolean) As Object
        If TypeOf Item Is Outlook.MailItem Then
            Dim olMail As Outlook.MailItem = CType(Item, Outlook.MailItem)
            'check if the attachment already exists
            If olMail.Attachments.Count = 0 Then 'if not
                Dim sErrInfo As String = ""
                Dim sFoundWord As String = ""
                ' An empty sErrInfo means the read worked, because GetFileContents only writes it
                ' on failure.
                Dim sWords As String = GetFileContents(sWordDir & "\words.txt", sErrInfo)  ' read the text file, which contains search words
                If sErrInfo = "" Then ' file was read and makes sense
                    Dim sBody As String = "" ' get the body of email
                    Dim bSaved As Boolean = olMail.Saved
                    Try
                        Dim safeItem As New SafeMailItem
                        safeItem.Item = Item
                        ' The item is saved before its body is read through SafeMailItem. If the
                        ' save or the read throws, sBody stays empty, the search finds nothing and
                        ' no warning is shown.
                        olMail.Save()
                        sBody = safeItem.Body
                    Catch ex As Exception
                        MessageBox.Show("Error parsing mail body: " & ex.ToString, "A4S Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' The matched word comes back through the ByRef argument, and the Boolean
                    ' result is ignored.
                    FindText(sWords, sBody, sFoundWord)

                    If sFoundWord.Length > 0 Then ' and if something found, show dialog
                        Dim AdPics As New A4SAttachWarningDlg
                        Dim result As DialogResult
                        Try
                            Dim MyAssembly As Assembly
                            MyAssembly = Assembly.GetExecutingAssembly()
                            ' For an assembly named X this looks for "X.resources". The first
                            ' loaded assembly with that name sets the language from its culture;
                            ' without one the code stays "en".
                            Dim ResAssemblyName As String = MyAssembly.GetName(False).Name & ".resources"  'here should be the namespace

                            m_sLanguage = "en"
                            Dim assemblies As Assembly() = AppDomain.CurrentDomain.GetAssemblies()
                            Dim i As Integer
                            For i = 0 To UBound(assemblies)
                                Dim thisAssemblyName As AssemblyName = assemblies(i).GetName(False)

                                If thisAssemblyName.Name = ResAssemblyName Then
                                    m_sLanguage = thisAssemblyName.CultureInfo.TwoLetterISOLanguageName
                                    Exit For ' Exit if found
                                End If
                            Next

                            ' Both label texts act as format templates whose {0} takes the version
                            ' and the found word. A new dialog is built for each send, so the
                            ' templates are fresh each time.
                            AdPics.lbVersion.Text = String.Format(AdPics.lbVersion.Text, sVersion)
                            AdPics.lbMainText.Text = String.Format(AdPics.lbMainText.Text, sFoundWord)

                            ' If anything above throws, result keeps its default
                            ' DialogResult.None, and the Select below then leaves Cancel
                            ' unchanged.
                            result = AdPics.ShowDialog
                        Catch ex As Exception
                            MessageBox.Show(ex.ToString)
                        End Try

                        If Not AdPics.picAdTop.Image Is Nothing Then
                            AdPics.picAdTop.Image.Dispose()
                        End If
                        If Not AdPics.picAdBottom.Image Is Nothing Then
                            AdPics.picAdBottom.Image.Dispose()
                        End If
                        AdPics.Dispose()

                        ' OK lets the mail go and Cancel stops it.
                        Select Case result
                            Case DialogResult.OK
                                Cancel = False
                            Case DialogResult.Cancel
                                Cancel = True
                        End Select
                        ' fixes the bug not displaying the outlook editor after the first one popup 
                        ' A mail sent with no inspector open, such as an inline reply, has none to show.
                        Dim olInspector As Outlook.Inspector = Connect.olApplication.ActiveInspector()
                        If Not olInspector Is Nothing Then
                            olInspector.Display()
                        End If
                    End If
                Else
                    Cancel = False
                End If
            End If
        Else
            Cancel = False
        End If
    End Function
#End Region

#Region " Download "

    ''' <summary>
    ''' The threads are started and not joined, so this returns before the files exist. Download
    ''' catches its own errors, so this Try only covers building and starting the threads.
    ''' </summary>
    Shared Sub StartDownload()
        Try
            Dim oThreadDownload1 As New ThreadDownload(sURL_DownPicTop, sFileDir & "\img1")
            Dim oThreadDownload2 As New ThreadDownload(sURL_DownPicBottom, sFileDir & "\img2")

            Dim PicDTop As New Thread(AddressOf oThreadDownload1.Download)
            Dim PicDBottom As New Thread(AddressOf oThreadDownload2.Download)

            PicDTop.Start()
            PicDBottom.Start()

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Other functions "
    ''' <summary>
    ''' On failure only the exception message is written to ErrInfo. Callers pass an empty string
    ''' and test whether it is still empty, rather than testing the return value.
    ''' </summary>
    Shared Function GetFileContents(ByVal FullPath As String, _
                          Optional ByRef ErrInfo As String = "") As String
        Dim objReader As StreamReader
        Dim strContents As String
        Try
            objReader = New StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()

        Catch Ex As SystemException
            ErrInfo = Ex.Message
        End Try

        Return strContents
    End Function

    ' search in text
    Shared Function FindText(ByVal strPattern As String, ByVal strText As String, ByRef strWord As String) As Boolean
        Dim result As Boolean
        Try
            result = False
            ' Both the rules and the text are upper-cased, so every comparison below ignores case.
            Dim strP As String = strPattern.ToUpper
            Dim strT As String = strText.ToUpper
            Dim sPattern As String = ""
            strWord = ""

            ' Splitting on both CR and LF turns "a" CRLF "b" into "A", "", "B". Empty entries are
            ' skipped by GetSearchText and by the length test in the last loop.
            Dim swArray As String() = strP.Split(ControlChars.Cr, ControlChars.Lf, ControlChars.Cr)
            ' A list of one line with no line break gives a single entry, which is searched too.
            If UBound(swArray) >= 0 Then ' if contains valid rules
                ' case * - cut all text after the word
                Dim i As Integer
                Dim pos As Integer = 0
                For i = 0 To UBound(swArray)
                    sPattern = swArray(i)
                    If GetSearchText(sPattern, "*") Then
                        ' A "*" rule truncates the text at its first occurrence, so later text
                        ' such as a quoted earlier mail is not searched. A bare "*" becomes an
                        ' empty pattern whose IndexOf is 0, which empties the text.
                        pos = strT.IndexOf(sPattern)
                        If pos > -1 Then
                            strT = strT.Substring(0, pos)
                        End If
                    End If
                Next

                ' case - - replace the patter to pass not text
                For i = 0 To UBound(swArray)
                    sPattern = swArray(i)
                    If GetSearchText(sPattern, "-") Then
                        ' A "-" rule masks each occurrence, so the rule "-attachment policy" stops
                        ' "ATTACHMENT POLICY" from matching the word "attach". A bare "-" gives an
                        ' empty pattern, Replace throws, and the Catch below returns False.
                        strT = strT.Replace(sPattern, "*?*")
                    End If
                Next

                ' found all patterns
                Dim iSearch As Integer = -1
                For i = 0 To UBound(swArray)
                    ' The first plain rule in file order that occurs wins, not the one that
                    ' appears earliest in the body.
                    sPattern = swArray(i).Trim
                    If sPattern.Length > 0 Then
                        ' omit the search terms
                        If Not sPattern.StartsWith("*") And Not sPattern.StartsWith("-") Then
                            If strT.IndexOf(sPattern) > -1 Then
                                iSearch = i
                                Exit For
                            End If
                        End If
                    End If
                Next

                ' The matched word is looked up again in the whole upper-cased original, not the
                ' truncated text, and cut from the original casing. The rule "attach" in "See
                ' Attached" returns "Attach".
                If iSearch > -1 Then
                    strT = strText.ToUpper
                    Dim iStart As Integer = strT.IndexOf(sPattern)
                    strWord = strText.Substring(iStart, sPattern.Length)
                    result = True
                End If
            End If
        Catch ex As Exception

        End Try

        Return result
    End Function

    ''' <summary>
    ''' Only a one-character prefix is stripped, and the rest is not trimmed again: "  *Regards"
    ''' gives "Regards", but "* Regards" gives " Regards". When there is no match, sPatternText is
    ''' left as it was.
    ''' </summary>
    Public Shared Function GetSearchText(ByRef sPatternText As String, ByVal sBegin As String) As Boolean
        Dim result As Boolean = False
        ' handle *abc
        Dim sText As String = sPatternText.Trim
        If sText.Length > 0 Then
            If sText.StartsWith(sBegin) Then
                sPatternText = sText.Substring(1)
                result = True
            End If
        End If

        Return result
    End Function

#End Region
End Class


''' <summary>
''' Each instance downloads one URL to one file path, so StartDownload can run it on its own thread.
''' </summary>
Public Class ThreadDownload

#Region " Download File "

    Public Event FinishedDownloading(ByVal sImage As String, ByVal bDownloadOK As Boolean)

    Public Sub New(ByVal sURL As String, ByVal sPIC As String)
        m_sURL = sURL
        m_sPIC = sPIC
    End Sub

    Private m_sURL As String

    Public Property sURL() As String
        Get
            ' The stored text is parsed as a Uri on each read. A malformed address throws here,
            ' which Download turns into a failed FinishedDownloading.
            Return New System.Uri(m_sURL).ToString()
        End Get
        Set(ByVal Value As String)
            m_sURL = Value
        End Set
    End Property

    Private m_sPIC As String

    Public Property sPIC() As String
        Get
            Return m_sPIC
        End Get
        Set(ByVal Value As String)
            m_sPIC = Value
        End Set
    End Property

    Public Sub Download()
        Try
            ' The old file is removed first, so a failed download leaves no file rather than the
            ' previous image.
            If File.Exists(m_sPIC) Then
                File.Delete(m_sPIC)
            End If

            Dim webClient As New WebClient
            webClient.DownloadFile(sURL, sPIC)
            ' The event is raised on the download thread, not the UI thread.
            RaiseEvent FinishedDownloading(m_sPIC, True)

        Catch Ex As SystemException
            RaiseEvent FinishedDownloading(m_sPIC, False)
        End Try
    End Sub
#End Region
End Class
