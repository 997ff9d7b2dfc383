''' <summary>
''' Notice shown at the first start after installation: the add-in is installed and what it does.
''' OK closes it.
''' </summary>
Public Class A4SPluginInstalled
    Inherits System.Windows.Forms.Form

#Region "Construction"

    ''' <summary>
    ''' Setting DialogResult on OK_Button lets a ShowDialog call close the notice with OK on a
    ''' click, with no Click handler.
    ''' </summary>
    Friend WithEvents lbText As Label
    Friend WithEvents OK_Button As Button

    Public Sub New()
        lbText = New Label
        lbText.SetBounds(12, 12, 356, 76)
        lbText.Text = "Attached4Sure is installed." & vbCrLf & vbCrLf & _
            "When you send a mail that mentions an attachment but has none, it asks before the mail goes: OK sends it, Cancel holds it."

        OK_Button = New Button
        OK_Button.SetBounds(293, 96, 75, 26)
        OK_Button.Text = "OK"
        OK_Button.DialogResult = DialogResult.OK

        Me.Controls.AddRange(New Control() {lbText, OK_Button})
        ' AcceptButton maps Enter to OK_Button, so Enter closes the notice as a click does.
        Me.AcceptButton = OK_Button
        Me.ClientSize = New Size(380, 134)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Attached4Sure"
    End Sub

#End Region

End Class
