<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CollabBrowser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CollabBrowser))
        Me.backbutton = New System.Windows.Forms.ToolStripMenuItem()
        Me.Toolbar = New System.Windows.Forms.MenuStrip()
        Me.nextbutton = New System.Windows.Forms.ToolStripMenuItem()
        Me.homebutton = New System.Windows.Forms.ToolStripMenuItem()
        Me.refreshbutton = New System.Windows.Forms.ToolStripMenuItem()
        Me.urlbox = New System.Windows.Forms.ToolStripTextBox()
        Me.gotourlbutton = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.note = New System.Windows.Forms.ToolStripStatusLabel()
        Me.webbrowser = New System.Windows.Forms.WebBrowser()
        Me.Actions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.NewWindowButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.Toolbar.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'backbutton
        '
        Me.backbutton.Name = "backbutton"
        Me.backbutton.Size = New System.Drawing.Size(44, 23)
        Me.backbutton.Text = "Back"
        '
        'Toolbar
        '
        Me.Toolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.backbutton, Me.nextbutton, Me.homebutton, Me.refreshbutton, Me.urlbox, Me.gotourlbutton})
        Me.Toolbar.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(510, 27)
        Me.Toolbar.TabIndex = 0
        Me.Toolbar.Text = "MenuStrip1"
        '
        'nextbutton
        '
        Me.nextbutton.Name = "nextbutton"
        Me.nextbutton.Size = New System.Drawing.Size(44, 23)
        Me.nextbutton.Text = "Next"
        '
        'homebutton
        '
        Me.homebutton.Name = "homebutton"
        Me.homebutton.Size = New System.Drawing.Size(52, 23)
        Me.homebutton.Text = "Home"
        '
        'refreshbutton
        '
        Me.refreshbutton.Name = "refreshbutton"
        Me.refreshbutton.Size = New System.Drawing.Size(58, 23)
        Me.refreshbutton.Text = "Refresh"
        '
        'urlbox
        '
        Me.urlbox.Name = "urlbox"
        Me.urlbox.Size = New System.Drawing.Size(270, 23)
        '
        'gotourlbutton
        '
        Me.gotourlbutton.Name = "gotourlbutton"
        Me.gotourlbutton.Size = New System.Drawing.Size(34, 23)
        Me.gotourlbutton.Text = "Go"
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.note, Me.Actions})
        Me.StatusBar.Location = New System.Drawing.Point(0, 339)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(510, 22)
        Me.StatusBar.TabIndex = 2
        Me.StatusBar.Text = "StatusStrip1"
        '
        'note
        '
        Me.note.Name = "note"
        Me.note.Size = New System.Drawing.Size(240, 17)
        Me.note.Text = "This isn't based off Opsec! Public v0.13 build"
        '
        'webbrowser
        '
        Me.webbrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webbrowser.Location = New System.Drawing.Point(0, 27)
        Me.webbrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webbrowser.Name = "webbrowser"
        Me.webbrowser.ScriptErrorsSuppressed = True
        Me.webbrowser.Size = New System.Drawing.Size(510, 334)
        Me.webbrowser.TabIndex = 1
        Me.webbrowser.Url = New System.Uri("http://google.com", System.UriKind.Absolute)
        '
        'Actions
        '
        Me.Actions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Actions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowButton})
        Me.Actions.Image = CType(resources.GetObject("Actions.Image"), System.Drawing.Image)
        Me.Actions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Actions.Name = "Actions"
        Me.Actions.Size = New System.Drawing.Size(60, 20)
        Me.Actions.Text = "Actions"
        '
        'NewWindowButton
        '
        Me.NewWindowButton.Name = "NewWindowButton"
        Me.NewWindowButton.Size = New System.Drawing.Size(152, 22)
        Me.NewWindowButton.Text = "New Window"
        '
        'CollabBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 361)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.webbrowser)
        Me.Controls.Add(Me.Toolbar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.Toolbar
        Me.MinimumSize = New System.Drawing.Size(526, 400)
        Me.Name = "CollabBrowser"
        Me.Text = "CollabBrowser"
        Me.Toolbar.ResumeLayout(False)
        Me.Toolbar.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents backbutton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Toolbar As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents note As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents webbrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents nextbutton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents homebutton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents urlbox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents gotourlbutton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents refreshbutton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Actions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NewWindowButton As System.Windows.Forms.ToolStripMenuItem

End Class
