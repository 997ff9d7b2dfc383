<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class A4SAttachWarningDlg
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not picAdTop.Image Is Nothing Then
                picAdTop.Image.Dispose()
                picAdTop.Image = Nothing
            End If

            If Not picAdBottom.Image Is Nothing Then
                picAdBottom.Image.Dispose()
                picAdBottom.Image = Nothing
            End If

            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lbLinkWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents lbLinkHelp As System.Windows.Forms.LinkLabel
    Public WithEvents lbMainText As System.Windows.Forms.Label
    Friend WithEvents picAdTop As System.Windows.Forms.PictureBox
    Friend WithEvents picAdBottom As System.Windows.Forms.PictureBox
    Friend WithEvents lbVersion As System.Windows.Forms.Label
    Friend WithEvents lbCopyright As System.Windows.Forms.Label
    Friend WithEvents plTop As System.Windows.Forms.Panel
    Friend WithEvents plText As System.Windows.Forms.Panel
    Friend WithEvents plVersion As System.Windows.Forms.Panel
    Friend WithEvents plLineTop As System.Windows.Forms.Panel
    Friend WithEvents plLineBottom As System.Windows.Forms.Panel
    Friend WithEvents TimerDlg As System.Windows.Forms.Timer
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(A4SAttachWarningDlg))
        Me.plText = New System.Windows.Forms.Panel()
        Me.plVersion = New System.Windows.Forms.Panel()
        Me.lbLinkWeb = New System.Windows.Forms.LinkLabel()
        Me.lbCopyright = New System.Windows.Forms.Label()
        Me.lbVersion = New System.Windows.Forms.Label()
        Me.plLineTop = New System.Windows.Forms.Panel()
        Me.plLineBottom = New System.Windows.Forms.Panel()
        Me.lbLinkHelp = New System.Windows.Forms.LinkLabel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbMainText = New System.Windows.Forms.Label()
        Me.picAdTop = New System.Windows.Forms.PictureBox()
        Me.picAdBottom = New System.Windows.Forms.PictureBox()
        Me.TimerDlg = New System.Windows.Forms.Timer(Me.components)
        Me.plTop = New System.Windows.Forms.Panel()
        Me.plText.SuspendLayout()
        Me.plVersion.SuspendLayout()
        Me.plTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'plText
        '
        Me.plText.AccessibleDescription = resources.GetString("plText.AccessibleDescription")
        Me.plText.AccessibleName = resources.GetString("plText.AccessibleName")
        Me.plText.Anchor = CType(resources.GetObject("plText.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.plText.AutoScroll = CType(resources.GetObject("plText.AutoScroll"), Boolean)
        Me.plText.AutoScrollMargin = CType(resources.GetObject("plText.AutoScrollMargin"), System.Drawing.Size)
        Me.plText.AutoScrollMinSize = CType(resources.GetObject("plText.AutoScrollMinSize"), System.Drawing.Size)
        Me.plText.BackgroundImage = CType(resources.GetObject("plText.BackgroundImage"), System.Drawing.Image)
        Me.plText.Controls.Add(Me.plVersion)
        Me.plText.Controls.Add(Me.plLineTop)
        Me.plText.Controls.Add(Me.plLineBottom)
        Me.plText.Controls.Add(Me.lbLinkHelp)
        Me.plText.Controls.Add(Me.Cancel_Button)
        Me.plText.Controls.Add(Me.OK_Button)
        Me.plText.Controls.Add(Me.PictureBox1)
        Me.plText.Controls.Add(Me.lbMainText)
        Me.plText.Dock = CType(resources.GetObject("plText.Dock"), System.Windows.Forms.DockStyle)
        Me.plText.Enabled = CType(resources.GetObject("plText.Enabled"), Boolean)
        Me.plText.Font = CType(resources.GetObject("plText.Font"), System.Drawing.Font)
        Me.plText.ImeMode = CType(resources.GetObject("plText.ImeMode"), System.Windows.Forms.ImeMode)
        Me.plText.Location = CType(resources.GetObject("plText.Location"), System.Drawing.Point)
        Me.plText.Name = "plText"
        Me.plText.RightToLeft = CType(resources.GetObject("plText.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.plText.Size = CType(resources.GetObject("plText.Size"), System.Drawing.Size)
        Me.plText.TabIndex = CType(resources.GetObject("plText.TabIndex"), Integer)
        Me.plText.Text = resources.GetString("plText.Text")
        Me.plText.Visible = CType(resources.GetObject("plText.Visible"), Boolean)
        '
        'plVersion
        '
        Me.plVersion.AccessibleDescription = resources.GetString("plVersion.AccessibleDescription")
        Me.plVersion.AccessibleName = resources.GetString("plVersion.AccessibleName")
        Me.plVersion.Anchor = CType(resources.GetObject("plVersion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.plVersion.AutoScroll = CType(resources.GetObject("plVersion.AutoScroll"), Boolean)
        Me.plVersion.AutoScrollMargin = CType(resources.GetObject("plVersion.AutoScrollMargin"), System.Drawing.Size)
        Me.plVersion.AutoScrollMinSize = CType(resources.GetObject("plVersion.AutoScrollMinSize"), System.Drawing.Size)
        Me.plVersion.BackgroundImage = CType(resources.GetObject("plVersion.BackgroundImage"), System.Drawing.Image)
        Me.plVersion.Controls.Add(Me.lbLinkWeb)
        Me.plVersion.Controls.Add(Me.lbCopyright)
        Me.plVersion.Controls.Add(Me.lbVersion)
        Me.plVersion.Dock = CType(resources.GetObject("plVersion.Dock"), System.Windows.Forms.DockStyle)
        Me.plVersion.Enabled = CType(resources.GetObject("plVersion.Enabled"), Boolean)
        Me.plVersion.Font = CType(resources.GetObject("plVersion.Font"), System.Drawing.Font)
        Me.plVersion.ImeMode = CType(resources.GetObject("plVersion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.plVersion.Location = CType(resources.GetObject("plVersion.Location"), System.Drawing.Point)
        Me.plVersion.Name = "plVersion"
        Me.plVersion.RightToLeft = CType(resources.GetObject("plVersion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.plVersion.Size = CType(resources.GetObject("plVersion.Size"), System.Drawing.Size)
        Me.plVersion.TabIndex = CType(resources.GetObject("plVersion.TabIndex"), Integer)
        Me.plVersion.Text = resources.GetString("plVersion.Text")
        Me.plVersion.Visible = CType(resources.GetObject("plVersion.Visible"), Boolean)
        '
        'lbLinkWeb
        '
        Me.lbLinkWeb.AccessibleDescription = resources.GetString("lbLinkWeb.AccessibleDescription")
        Me.lbLinkWeb.AccessibleName = resources.GetString("lbLinkWeb.AccessibleName")
        Me.lbLinkWeb.Anchor = CType(resources.GetObject("lbLinkWeb.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lbLinkWeb.AutoSize = CType(resources.GetObject("lbLinkWeb.AutoSize"), Boolean)
        Me.lbLinkWeb.Dock = CType(resources.GetObject("lbLinkWeb.Dock"), System.Windows.Forms.DockStyle)
        Me.lbLinkWeb.Enabled = CType(resources.GetObject("lbLinkWeb.Enabled"), Boolean)
        Me.lbLinkWeb.Font = CType(resources.GetObject("lbLinkWeb.Font"), System.Drawing.Font)
        Me.lbLinkWeb.Image = CType(resources.GetObject("lbLinkWeb.Image"), System.Drawing.Image)
        Me.lbLinkWeb.ImageAlign = CType(resources.GetObject("lbLinkWeb.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lbLinkWeb.ImageIndex = CType(resources.GetObject("lbLinkWeb.ImageIndex"), Integer)
        Me.lbLinkWeb.ImeMode = CType(resources.GetObject("lbLinkWeb.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lbLinkWeb.LinkArea = CType(resources.GetObject("lbLinkWeb.LinkArea"), System.Windows.Forms.LinkArea)
        Me.lbLinkWeb.Location = CType(resources.GetObject("lbLinkWeb.Location"), System.Drawing.Point)
        Me.lbLinkWeb.Name = "lbLinkWeb"
        Me.lbLinkWeb.RightToLeft = CType(resources.GetObject("lbLinkWeb.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lbLinkWeb.Size = CType(resources.GetObject("lbLinkWeb.Size"), System.Drawing.Size)
        Me.lbLinkWeb.TabIndex = CType(resources.GetObject("lbLinkWeb.TabIndex"), Integer)
        Me.lbLinkWeb.TabStop = True
        Me.lbLinkWeb.Text = resources.GetString("lbLinkWeb.Text")
        Me.lbLinkWeb.TextAlign = CType(resources.GetObject("lbLinkWeb.TextAlign"), System.Drawing.ContentAlignment)
        Me.lbLinkWeb.Visible = CType(resources.GetObject("lbLinkWeb.Visible"), Boolean)
        '
        'lbCopyright
        '
        Me.lbCopyright.AccessibleDescription = resources.GetString("lbCopyright.AccessibleDescription")
        Me.lbCopyright.AccessibleName = resources.GetString("lbCopyright.AccessibleName")
        Me.lbCopyright.Anchor = CType(resources.GetObject("lbCopyright.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lbCopyright.AutoSize = CType(resources.GetObject("lbCopyright.AutoSize"), Boolean)
        Me.lbCopyright.Dock = CType(resources.GetObject("lbCopyright.Dock"), System.Windows.Forms.DockStyle)
        Me.lbCopyright.Enabled = CType(resources.GetObject("lbCopyright.Enabled"), Boolean)
        Me.lbCopyright.Font = CType(resources.GetObject("lbCopyright.Font"), System.Drawing.Font)
        Me.lbCopyright.Image = CType(resources.GetObject("lbCopyright.Image"), System.Drawing.Image)
        Me.lbCopyright.ImageAlign = CType(resources.GetObject("lbCopyright.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lbCopyright.ImageIndex = CType(resources.GetObject("lbCopyright.ImageIndex"), Integer)
        Me.lbCopyright.ImeMode = CType(resources.GetObject("lbCopyright.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lbCopyright.Location = CType(resources.GetObject("lbCopyright.Location"), System.Drawing.Point)
        Me.lbCopyright.Name = "lbCopyright"
        Me.lbCopyright.RightToLeft = CType(resources.GetObject("lbCopyright.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lbCopyright.Size = CType(resources.GetObject("lbCopyright.Size"), System.Drawing.Size)
        Me.lbCopyright.TabIndex = CType(resources.GetObject("lbCopyright.TabIndex"), Integer)
        Me.lbCopyright.Text = resources.GetString("lbCopyright.Text")
        Me.lbCopyright.TextAlign = CType(resources.GetObject("lbCopyright.TextAlign"), System.Drawing.ContentAlignment)
        Me.lbCopyright.Visible = CType(resources.GetObject("lbCopyright.Visible"), Boolean)
        '
        'lbVersion
        '
        Me.lbVersion.AccessibleDescription = resources.GetString("lbVersion.AccessibleDescription")
        Me.lbVersion.AccessibleName = resources.GetString("lbVersion.AccessibleName")
        Me.lbVersion.Anchor = CType(resources.GetObject("lbVersion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lbVersion.AutoSize = CType(resources.GetObject("lbVersion.AutoSize"), Boolean)
        Me.lbVersion.Dock = CType(resources.GetObject("lbVersion.Dock"), System.Windows.Forms.DockStyle)
        Me.lbVersion.Enabled = CType(resources.GetObject("lbVersion.Enabled"), Boolean)
        Me.lbVersion.Font = CType(resources.GetObject("lbVersion.Font"), System.Drawing.Font)
        Me.lbVersion.Image = CType(resources.GetObject("lbVersion.Image"), System.Drawing.Image)
        Me.lbVersion.ImageAlign = CType(resources.GetObject("lbVersion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lbVersion.ImageIndex = CType(resources.GetObject("lbVersion.ImageIndex"), Integer)
        Me.lbVersion.ImeMode = CType(resources.GetObject("lbVersion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lbVersion.Location = CType(resources.GetObject("lbVersion.Location"), System.Drawing.Point)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.RightToLeft = CType(resources.GetObject("lbVersion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lbVersion.Size = CType(resources.GetObject("lbVersion.Size"), System.Drawing.Size)
        Me.lbVersion.TabIndex = CType(resources.GetObject("lbVersion.TabIndex"), Integer)
        Me.lbVersion.Text = resources.GetString("lbVersion.Text")
        Me.lbVersion.TextAlign = CType(resources.GetObject("lbVersion.TextAlign"), System.Drawing.ContentAlignment)
        Me.lbVersion.Visible = CType(resources.GetObject("lbVersion.Visible"), Boolean)
        '
        'plLineTop
        '
        Me.plLineTop.AccessibleDescription = resources.GetString("plLineTop.AccessibleDescription")
        Me.plLineTop.AccessibleName = resources.GetString("plLineTop.AccessibleName")
        Me.plLineTop.Anchor = CType(resources.GetObject("plLineTop.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.plLineTop.AutoScroll = CType(resources.GetObject("plLineTop.AutoScroll"), Boolean)
        Me.plLineTop.AutoScrollMargin = CType(resources.GetObject("plLineTop.AutoScrollMargin"), System.Drawing.Size)
        Me.plLineTop.AutoScrollMinSize = CType(resources.GetObject("plLineTop.AutoScrollMinSize"), System.Drawing.Size)
        Me.plLineTop.BackgroundImage = CType(resources.GetObject("plLineTop.BackgroundImage"), System.Drawing.Image)
        Me.plLineTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plLineTop.Dock = CType(resources.GetObject("plLineTop.Dock"), System.Windows.Forms.DockStyle)
        Me.plLineTop.Enabled = CType(resources.GetObject("plLineTop.Enabled"), Boolean)
        Me.plLineTop.Font = CType(resources.GetObject("plLineTop.Font"), System.Drawing.Font)
        Me.plLineTop.ImeMode = CType(resources.GetObject("plLineTop.ImeMode"), System.Windows.Forms.ImeMode)
        Me.plLineTop.Location = CType(resources.GetObject("plLineTop.Location"), System.Drawing.Point)
        Me.plLineTop.Name = "plLineTop"
        Me.plLineTop.RightToLeft = CType(resources.GetObject("plLineTop.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.plLineTop.Size = CType(resources.GetObject("plLineTop.Size"), System.Drawing.Size)
        Me.plLineTop.TabIndex = CType(resources.GetObject("plLineTop.TabIndex"), Integer)
        Me.plLineTop.Text = resources.GetString("plLineTop.Text")
        Me.plLineTop.Visible = CType(resources.GetObject("plLineTop.Visible"), Boolean)
        '
        'plLineBottom
        '
        Me.plLineBottom.AccessibleDescription = resources.GetString("plLineBottom.AccessibleDescription")
        Me.plLineBottom.AccessibleName = resources.GetString("plLineBottom.AccessibleName")
        Me.plLineBottom.Anchor = CType(resources.GetObject("plLineBottom.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.plLineBottom.AutoScroll = CType(resources.GetObject("plLineBottom.AutoScroll"), Boolean)
        Me.plLineBottom.AutoScrollMargin = CType(resources.GetObject("plLineBottom.AutoScrollMargin"), System.Drawing.Size)
        Me.plLineBottom.AutoScrollMinSize = CType(resources.GetObject("plLineBottom.AutoScrollMinSize"), System.Drawing.Size)
        Me.plLineBottom.BackgroundImage = CType(resources.GetObject("plLineBottom.BackgroundImage"), System.Drawing.Image)
        Me.plLineBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plLineBottom.Dock = CType(resources.GetObject("plLineBottom.Dock"), System.Windows.Forms.DockStyle)
        Me.plLineBottom.Enabled = CType(resources.GetObject("plLineBottom.Enabled"), Boolean)
        Me.plLineBottom.Font = CType(resources.GetObject("plLineBottom.Font"), System.Drawing.Font)
        Me.plLineBottom.ImeMode = CType(resources.GetObject("plLineBottom.ImeMode"), System.Windows.Forms.ImeMode)
        Me.plLineBottom.Location = CType(resources.GetObject("plLineBottom.Location"), System.Drawing.Point)
        Me.plLineBottom.Name = "plLineBottom"
        Me.plLineBottom.RightToLeft = CType(resources.GetObject("plLineBottom.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.plLineBottom.Size = CType(resources.GetObject("plLineBottom.Size"), System.Drawing.Size)
        Me.plLineBottom.TabIndex = CType(resources.GetObject("plLineBottom.TabIndex"), Integer)
        Me.plLineBottom.Text = resources.GetString("plLineBottom.Text")
        Me.plLineBottom.Visible = CType(resources.GetObject("plLineBottom.Visible"), Boolean)
        '
        'lbLinkHelp
        '
        Me.lbLinkHelp.AccessibleDescription = resources.GetString("lbLinkHelp.AccessibleDescription")
        Me.lbLinkHelp.AccessibleName = resources.GetString("lbLinkHelp.AccessibleName")
        Me.lbLinkHelp.Anchor = CType(resources.GetObject("lbLinkHelp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lbLinkHelp.AutoSize = CType(resources.GetObject("lbLinkHelp.AutoSize"), Boolean)
        Me.lbLinkHelp.Dock = CType(resources.GetObject("lbLinkHelp.Dock"), System.Windows.Forms.DockStyle)
        Me.lbLinkHelp.Enabled = CType(resources.GetObject("lbLinkHelp.Enabled"), Boolean)
        Me.lbLinkHelp.Font = CType(resources.GetObject("lbLinkHelp.Font"), System.Drawing.Font)
        Me.lbLinkHelp.Image = CType(resources.GetObject("lbLinkHelp.Image"), System.Drawing.Image)
        Me.lbLinkHelp.ImageAlign = CType(resources.GetObject("lbLinkHelp.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lbLinkHelp.ImageIndex = CType(resources.GetObject("lbLinkHelp.ImageIndex"), Integer)
        Me.lbLinkHelp.ImeMode = CType(resources.GetObject("lbLinkHelp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lbLinkHelp.LinkArea = CType(resources.GetObject("lbLinkHelp.LinkArea"), System.Windows.Forms.LinkArea)
        Me.lbLinkHelp.Location = CType(resources.GetObject("lbLinkHelp.Location"), System.Drawing.Point)
        Me.lbLinkHelp.Name = "lbLinkHelp"
        Me.lbLinkHelp.RightToLeft = CType(resources.GetObject("lbLinkHelp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lbLinkHelp.Size = CType(resources.GetObject("lbLinkHelp.Size"), System.Drawing.Size)
        Me.lbLinkHelp.TabIndex = CType(resources.GetObject("lbLinkHelp.TabIndex"), Integer)
        Me.lbLinkHelp.TabStop = True
        Me.lbLinkHelp.Text = resources.GetString("lbLinkHelp.Text")
        Me.lbLinkHelp.TextAlign = CType(resources.GetObject("lbLinkHelp.TextAlign"), System.Drawing.ContentAlignment)
        Me.lbLinkHelp.Visible = CType(resources.GetObject("lbLinkHelp.Visible"), Boolean)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.AccessibleDescription = resources.GetString("Cancel_Button.AccessibleDescription")
        Me.Cancel_Button.AccessibleName = resources.GetString("Cancel_Button.AccessibleName")
        Me.Cancel_Button.Anchor = CType(resources.GetObject("Cancel_Button.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.BackgroundImage = CType(resources.GetObject("Cancel_Button.BackgroundImage"), System.Drawing.Image)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Dock = CType(resources.GetObject("Cancel_Button.Dock"), System.Windows.Forms.DockStyle)
        Me.Cancel_Button.Enabled = CType(resources.GetObject("Cancel_Button.Enabled"), Boolean)
        Me.Cancel_Button.FlatStyle = CType(resources.GetObject("Cancel_Button.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Cancel_Button.Font = CType(resources.GetObject("Cancel_Button.Font"), System.Drawing.Font)
        Me.Cancel_Button.Image = CType(resources.GetObject("Cancel_Button.Image"), System.Drawing.Image)
        Me.Cancel_Button.ImageAlign = CType(resources.GetObject("Cancel_Button.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Cancel_Button.ImageIndex = CType(resources.GetObject("Cancel_Button.ImageIndex"), Integer)
        Me.Cancel_Button.ImeMode = CType(resources.GetObject("Cancel_Button.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Cancel_Button.Location = CType(resources.GetObject("Cancel_Button.Location"), System.Drawing.Point)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.RightToLeft = CType(resources.GetObject("Cancel_Button.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Cancel_Button.Size = CType(resources.GetObject("Cancel_Button.Size"), System.Drawing.Size)
        Me.Cancel_Button.TabIndex = CType(resources.GetObject("Cancel_Button.TabIndex"), Integer)
        Me.Cancel_Button.Text = resources.GetString("Cancel_Button.Text")
        Me.Cancel_Button.TextAlign = CType(resources.GetObject("Cancel_Button.TextAlign"), System.Drawing.ContentAlignment)
        Me.Cancel_Button.Visible = CType(resources.GetObject("Cancel_Button.Visible"), Boolean)
        '
        'OK_Button
        '
        Me.OK_Button.AccessibleDescription = resources.GetString("OK_Button.AccessibleDescription")
        Me.OK_Button.AccessibleName = resources.GetString("OK_Button.AccessibleName")
        Me.OK_Button.Anchor = CType(resources.GetObject("OK_Button.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.BackgroundImage = CType(resources.GetObject("OK_Button.BackgroundImage"), System.Drawing.Image)
        Me.OK_Button.Dock = CType(resources.GetObject("OK_Button.Dock"), System.Windows.Forms.DockStyle)
        Me.OK_Button.Enabled = CType(resources.GetObject("OK_Button.Enabled"), Boolean)
        Me.OK_Button.FlatStyle = CType(resources.GetObject("OK_Button.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.OK_Button.Font = CType(resources.GetObject("OK_Button.Font"), System.Drawing.Font)
        Me.OK_Button.Image = CType(resources.GetObject("OK_Button.Image"), System.Drawing.Image)
        Me.OK_Button.ImageAlign = CType(resources.GetObject("OK_Button.ImageAlign"), System.Drawing.ContentAlignment)
        Me.OK_Button.ImageIndex = CType(resources.GetObject("OK_Button.ImageIndex"), Integer)
        Me.OK_Button.ImeMode = CType(resources.GetObject("OK_Button.ImeMode"), System.Windows.Forms.ImeMode)
        Me.OK_Button.Location = CType(resources.GetObject("OK_Button.Location"), System.Drawing.Point)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.RightToLeft = CType(resources.GetObject("OK_Button.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.OK_Button.Size = CType(resources.GetObject("OK_Button.Size"), System.Drawing.Size)
        Me.OK_Button.TabIndex = CType(resources.GetObject("OK_Button.TabIndex"), Integer)
        Me.OK_Button.Text = resources.GetString("OK_Button.Text")
        Me.OK_Button.TextAlign = CType(resources.GetObject("OK_Button.TextAlign"), System.Drawing.ContentAlignment)
        Me.OK_Button.Visible = CType(resources.GetObject("OK_Button.Visible"), Boolean)
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = resources.GetString("PictureBox1.AccessibleDescription")
        Me.PictureBox1.AccessibleName = resources.GetString("PictureBox1.AccessibleName")
        Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
        Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Text = resources.GetString("PictureBox1.Text")
        Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
        '
        'lbMainText
        '
        Me.lbMainText.AccessibleDescription = resources.GetString("lbMainText.AccessibleDescription")
        Me.lbMainText.AccessibleName = resources.GetString("lbMainText.AccessibleName")
        Me.lbMainText.Anchor = CType(resources.GetObject("lbMainText.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lbMainText.AutoSize = CType(resources.GetObject("lbMainText.AutoSize"), Boolean)
        Me.lbMainText.Dock = CType(resources.GetObject("lbMainText.Dock"), System.Windows.Forms.DockStyle)
        Me.lbMainText.Enabled = CType(resources.GetObject("lbMainText.Enabled"), Boolean)
        Me.lbMainText.Font = CType(resources.GetObject("lbMainText.Font"), System.Drawing.Font)
        Me.lbMainText.Image = CType(resources.GetObject("lbMainText.Image"), System.Drawing.Image)
        Me.lbMainText.ImageAlign = CType(resources.GetObject("lbMainText.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lbMainText.ImageIndex = CType(resources.GetObject("lbMainText.ImageIndex"), Integer)
        Me.lbMainText.ImeMode = CType(resources.GetObject("lbMainText.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lbMainText.Location = CType(resources.GetObject("lbMainText.Location"), System.Drawing.Point)
        Me.lbMainText.Name = "lbMainText"
        Me.lbMainText.RightToLeft = CType(resources.GetObject("lbMainText.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lbMainText.Size = CType(resources.GetObject("lbMainText.Size"), System.Drawing.Size)
        Me.lbMainText.TabIndex = CType(resources.GetObject("lbMainText.TabIndex"), Integer)
        Me.lbMainText.Text = resources.GetString("lbMainText.Text")
        Me.lbMainText.TextAlign = CType(resources.GetObject("lbMainText.TextAlign"), System.Drawing.ContentAlignment)
        Me.lbMainText.Visible = CType(resources.GetObject("lbMainText.Visible"), Boolean)
        '
        'picAdTop
        '
        Me.picAdTop.AccessibleDescription = resources.GetString("picAdTop.AccessibleDescription")
        Me.picAdTop.AccessibleName = resources.GetString("picAdTop.AccessibleName")
        Me.picAdTop.Anchor = CType(resources.GetObject("picAdTop.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picAdTop.BackgroundImage = CType(resources.GetObject("picAdTop.BackgroundImage"), System.Drawing.Image)
        Me.picAdTop.Dock = CType(resources.GetObject("picAdTop.Dock"), System.Windows.Forms.DockStyle)
        Me.picAdTop.Enabled = CType(resources.GetObject("picAdTop.Enabled"), Boolean)
        Me.picAdTop.Font = CType(resources.GetObject("picAdTop.Font"), System.Drawing.Font)
        Me.picAdTop.Image = CType(resources.GetObject("picAdTop.Image"), System.Drawing.Image)
        Me.picAdTop.ImeMode = CType(resources.GetObject("picAdTop.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picAdTop.Location = CType(resources.GetObject("picAdTop.Location"), System.Drawing.Point)
        Me.picAdTop.Name = "picAdTop"
        Me.picAdTop.RightToLeft = CType(resources.GetObject("picAdTop.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picAdTop.Size = CType(resources.GetObject("picAdTop.Size"), System.Drawing.Size)
        Me.picAdTop.SizeMode = CType(resources.GetObject("picAdTop.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picAdTop.TabIndex = CType(resources.GetObject("picAdTop.TabIndex"), Integer)
        Me.picAdTop.TabStop = False
        Me.picAdTop.Text = resources.GetString("picAdTop.Text")
        Me.picAdTop.Visible = CType(resources.GetObject("picAdTop.Visible"), Boolean)
        '
        'picAdBottom
        '
        Me.picAdBottom.AccessibleDescription = resources.GetString("picAdBottom.AccessibleDescription")
        Me.picAdBottom.AccessibleName = resources.GetString("picAdBottom.AccessibleName")
        Me.picAdBottom.Anchor = CType(resources.GetObject("picAdBottom.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picAdBottom.BackgroundImage = CType(resources.GetObject("picAdBottom.BackgroundImage"), System.Drawing.Image)
        Me.picAdBottom.Dock = CType(resources.GetObject("picAdBottom.Dock"), System.Windows.Forms.DockStyle)
        Me.picAdBottom.Enabled = CType(resources.GetObject("picAdBottom.Enabled"), Boolean)
        Me.picAdBottom.Font = CType(resources.GetObject("picAdBottom.Font"), System.Drawing.Font)
        Me.picAdBottom.Image = CType(resources.GetObject("picAdBottom.Image"), System.Drawing.Image)
        Me.picAdBottom.ImeMode = CType(resources.GetObject("picAdBottom.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picAdBottom.Location = CType(resources.GetObject("picAdBottom.Location"), System.Drawing.Point)
        Me.picAdBottom.Name = "picAdBottom"
        Me.picAdBottom.RightToLeft = CType(resources.GetObject("picAdBottom.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picAdBottom.Size = CType(resources.GetObject("picAdBottom.Size"), System.Drawing.Size)
        Me.picAdBottom.SizeMode = CType(resources.GetObject("picAdBottom.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picAdBottom.TabIndex = CType(resources.GetObject("picAdBottom.TabIndex"), Integer)
        Me.picAdBottom.TabStop = False
        Me.picAdBottom.Text = resources.GetString("picAdBottom.Text")
        Me.picAdBottom.Visible = CType(resources.GetObject("picAdBottom.Visible"), Boolean)
        '
        'plTop
        '
        Me.plTop.AccessibleDescription = resources.GetString("plTop.AccessibleDescription")
        Me.plTop.AccessibleName = resources.GetString("plTop.AccessibleName")
        Me.plTop.Anchor = CType(resources.GetObject("plTop.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.plTop.AutoScroll = CType(resources.GetObject("plTop.AutoScroll"), Boolean)
        Me.plTop.AutoScrollMargin = CType(resources.GetObject("plTop.AutoScrollMargin"), System.Drawing.Size)
        Me.plTop.AutoScrollMinSize = CType(resources.GetObject("plTop.AutoScrollMinSize"), System.Drawing.Size)
        Me.plTop.BackgroundImage = CType(resources.GetObject("plTop.BackgroundImage"), System.Drawing.Image)
        Me.plTop.Controls.Add(Me.picAdTop)
        Me.plTop.Dock = CType(resources.GetObject("plTop.Dock"), System.Windows.Forms.DockStyle)
        Me.plTop.Enabled = CType(resources.GetObject("plTop.Enabled"), Boolean)
        Me.plTop.Font = CType(resources.GetObject("plTop.Font"), System.Drawing.Font)
        Me.plTop.ImeMode = CType(resources.GetObject("plTop.ImeMode"), System.Windows.Forms.ImeMode)
        Me.plTop.Location = CType(resources.GetObject("plTop.Location"), System.Drawing.Point)
        Me.plTop.Name = "plTop"
        Me.plTop.RightToLeft = CType(resources.GetObject("plTop.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.plTop.Size = CType(resources.GetObject("plTop.Size"), System.Drawing.Size)
        Me.plTop.TabIndex = CType(resources.GetObject("plTop.TabIndex"), Integer)
        Me.plTop.Text = resources.GetString("plTop.Text")
        Me.plTop.Visible = CType(resources.GetObject("plTop.Visible"), Boolean)
        '
        'A4SAttachWarningDlg
        '
        Me.AcceptButton = Me.OK_Button
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.plText)
        Me.Controls.Add(Me.plTop)
        Me.Controls.Add(Me.picAdBottom)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "A4SAttachWarningDlg"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.plText.ResumeLayout(False)
        Me.plVersion.ResumeLayout(False)
        Me.plTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
