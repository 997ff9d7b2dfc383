''' <summary>
''' Tests the send check: whether a mail with a given body and attachment count is held or sent
''' depends on trigger words and the answer given to the warning dialog. xUnit builds a new instance
''' for each test, so the constructor connects the add-in each time. Send composes a mail and passes
''' each visible form to an answer callback as the warning dialog. It reports whether the mail went.
''' The other tests call ItemSend, FindText, GetSearchText and GetFileContents directly and check
''' the cancel flag and the ByRef values.
''' </summary>
Public Class SendCheckTests

    Private ReadOnly m_App As New OutlookHost.Application

    Public Sub New()
        Host.Connect(m_App)
    End Sub

    ''' <summary>
    ''' Sends a mail as the host does, answering the warning with answer; true when it went.
    ''' </summary>
    Private Function Send(ByVal body As String, ByVal attachments As Integer, ByVal answer As Action(Of A4SAttachWarningDlg), Optional ByRef warnings As List(Of Form) = Nothing) As Boolean
        Dim mail As OutlookHost.MailItem = m_App.Compose(body, attachments)
        Dim went As Boolean
        ' The callback assumes every visible form is the warning dialog. The forms seen are handed
        ' back through warnings.
        warnings = Host.Answer(Sub(f) answer(CType(f, A4SAttachWarningDlg)), Sub() went = m_App.Send(mail))
        Return went
    End Function

    <Fact>
    Public Sub SendCheckWarnsWithTheWordFoundAndCancelHoldsTheMail()
        Dim warnings As List(Of Form) = Nothing

        Dim went As Boolean = Send("Please find the report attached.", 0, Sub(dlg) dlg.Cancel_Button.PerformClick(), warnings)

        Assert.False(went)
        Dim warning As A4SAttachWarningDlg = CType(Assert.Single(warnings), A4SAttachWarningDlg)
        Assert.Contains("""attach""", warning.lbMainText.Text)
        Assert.Contains(A4SOutlookControl.sVersion, warning.lbVersion.Text)
        ' Cancelling also displays the active inspector exactly once.
        Assert.Equal(1, CType(m_App.ActiveInspector(), OutlookHost.Inspector).Displayed)
    End Sub

    <Fact>
    Public Sub WarningDialogOkAndEnterSendTheMailAndEscapeHoldsIt()
        ' Held also when no inspector is open, as for an inline reply.
        Dim went As Boolean = True
        ' Host.Press sends Escape through ProcessDialogKey, as a real key press would.
        Host.Answer(Sub(f) Host.Press(f, Keys.Escape), Sub() went = m_App.Send(New OutlookHost.MailItem("Please find the report attached.", 0)))
        Assert.False(went)

        Assert.True(Send("Please find the report attached.", 0, Sub(dlg) dlg.OK_Button.PerformClick()))
        Assert.True(Send("Please find the report attached.", 0, Sub(dlg) Host.Press(dlg, Keys.Enter)))

        ' Held also with the top banner shown and the bottom one missing.
        Host.ServeAds("ad-en1.gif")
        Dim deadline As Date = Now.AddSeconds(10)
        ' Escape is pressed only after the top image has arrived, or after ten seconds.
        Assert.False(Send("Please find the report attached.", 0, Sub(dlg) If dlg.picAdTop.Image IsNot Nothing Or Now > deadline Then Host.Press(dlg, Keys.Escape)))
    End Sub

    <Fact>
    Public Sub AttachmentsOrNoHitLeaveCancelAsPassedWithoutAWarning()
        For Each mail As OutlookHost.MailItem In {New OutlookHost.MailItem("Please find the report attached.", 1), New OutlookHost.MailItem("See you tomorrow.", 0)}
            Dim cancel As Boolean = True
            ' With an attachment, or with no trigger in the body, ItemSend opens no form and
            ' leaves cancel as passed in.
            Assert.Empty(Host.Answer(Sub(f) f.Close(), Sub() A4SOutlookControl.ItemSend(mail, cancel)))
            Assert.True(cancel)
        Next
    End Sub

    <Fact>
    Public Sub NonMailItemsAndAnUnreadableWordListSend()
        Dim cancel As Boolean = True
        ' An item that is not a mail clears cancel, so it is sent.
        A4SOutlookControl.ItemSend(New Object, cancel)
        Assert.False(cancel)

        Dim words As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Connect).Assembly.CodeBase).LocalPath), "words.txt")
        ' The word list beside the add-in assembly is moved away and put back in Finally. Without
        ' it, the mail is sent with no warning.
        File.Move(words, words & ".away")
        Try
            cancel = True
            Assert.Empty(Host.Answer(Sub(f) f.Close(), Sub() A4SOutlookControl.ItemSend(New OutlookHost.MailItem("Please find the report attached.", 0), cancel)))
            Assert.False(cancel)
        Finally
            File.Move(words & ".away", words)
        End Try
    End Sub

    <Fact>
    Public Sub FindTextTakesTheFirstTriggerInListOrderInTheWritersCasing()
        Dim word As String = Nothing

        ' The word enclosed wins although attached comes first in the body, because enclosed is
        ' first in the list. The word found keeps the body's casing.
        Assert.True(A4SOutlookControl.FindText("enclosed" & vbCrLf & "attach", "Attached is the plan, the list is Enclosed.", word))
        Assert.Equal("Enclosed", word)
        Assert.False(A4SOutlookControl.FindText("attach", "See you tomorrow.", word))
        ' Without a hit, word becomes the empty string, not Nothing.
        Assert.Equal("", word)
    End Sub

    <Fact>
    Public Sub FindTextCutsAtStarWordsAndHidesDashPhrases()
        Dim word As String = Nothing

        ' The star word regards cuts the body at Regards in any casing, so the attached after it
        ' is not seen. On the next line, the attached before Regards is found.
        Assert.False(A4SOutlookControl.FindText("attach" & vbCrLf & "*regards", "Thanks. Regards, see the file attached", word))
        Assert.True(A4SOutlookControl.FindText("attach" & vbCrLf & "*regards", "See attached. Regards, attach", word))
        Assert.Equal("attach", word)
        ' The dash phrase attached below hides the only attach in the body. This list is split by
        ' a bare vbLf.
        Assert.False(A4SOutlookControl.FindText("attach" & vbLf & "-attached below", "Nothing attached below.", word))
    End Sub

    <Fact>
    Public Sub GetSearchTextStripsOnlyTheGivenPrefix()
        Dim pattern As String = "  *regards "
        ' Leading spaces, the prefix and trailing spaces are removed, and True reports that the
        ' prefix was there.
        Assert.True(A4SOutlookControl.GetSearchText(pattern, "*"))
        Assert.Equal("regards", pattern)

        pattern = " attach"
        Assert.False(A4SOutlookControl.GetSearchText(pattern, "*"))
        Assert.Equal(" attach", pattern)
    End Sub

    <Fact>
    Public Sub GetFileContentsOfAMissingFileGivesNothingAndTheReason()
        Dim reason As String = ""

        ' A missing file gives Nothing and a non-empty reason instead of an exception.
        Assert.Null(A4SOutlookControl.GetFileContents("/no/such/words.txt", reason))
        Assert.NotEqual("", reason)
    End Sub

End Class
