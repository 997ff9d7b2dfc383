Imports Microsoft.Win32
Imports Attached4Sure.OutlookAppEvents10

Public Class AddInTests

    ''' <summary>
    ''' The existence of this HKLM key marks the install notice as already shown.
    ''' </summary>
    Private Const Advised As String = "Software\\Microsoft\\Office\\Outlook\\AddIns\\Attached4Sure.Connect\\A4SAdvised"

    <Fact>
    Public Sub LoadHooksItemSendAndLogsOnToTheDefaultProfile()
        Dim app As New OutlookHost.Application

        Host.Connect(app)

        Assert.Single(app.Events.Sinks)
        Assert.Equal("default", app.Mapi.Profile)
    End Sub

    <Fact>
    Public Sub HelperAdvisesOneSinkUntilRemovedOrDisposed()
        Dim app As New OutlookHost.Application
        Dim helper As New A4SOutlookHelper

        helper.SetupConnection(app)
        ' A second SetupConnection must not add a sink, and a second RemoveConnection must not
        ' fail.
        helper.SetupConnection(app)
        Assert.Single(app.Events.Sinks)

        helper.RemoveConnection()
        helper.RemoveConnection()
        Assert.Empty(app.Events.Sinks)

        helper.SetupConnection(app)
        ' Dispose alone must remove the sink.
        helper.Dispose()
        Assert.Empty(app.Events.Sinks)
    End Sub

    <Fact>
    Public Sub FirstStartShowsTheInstallNoticeOnce()
        ' Whether the key existed is kept so the Finally block can put the machine back as it was,
        ' whatever the outcome.
        Dim wasAdvised As Boolean = Registry.LocalMachine.OpenSubKey(Advised) IsNot Nothing
        Registry.LocalMachine.DeleteSubKey(Advised, False)
        Try
            Dim addIn As Extensibility.IDTExtensibility2 = Host.Connect(New OutlookHost.Application)
            Dim start As Action = Sub() addIn.OnStartupComplete(New Object() {})
            Dim closeNotice As Action(Of Form) = Sub(f) If TypeOf f Is A4SPluginInstalled Then Host.Press(f, Keys.Enter)

            ' The first start opens exactly one notice, closed with Enter, and creates the key; a
            ' start after that opens no form at all.
            Assert.Single(Host.Answer(closeNotice, start), Function(f) TypeOf f Is A4SPluginInstalled)
            Assert.NotNull(Registry.LocalMachine.OpenSubKey(Advised))
            Assert.Empty(Host.Answer(closeNotice, start))
        Finally
            If wasAdvised Then Registry.LocalMachine.CreateSubKey(Advised) Else Registry.LocalMachine.DeleteSubKey(Advised, False)
        End Try
    End Sub

End Class
