<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Help))
        Me.rtf = New System.Windows.Forms.RichTextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.HomepageBrowser = New System.Windows.Forms.WebBrowser
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.IWWikiBrowser = New System.Windows.Forms.WebBrowser
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.YBGo = New System.Windows.Forms.Button
        Me.YBUrl = New System.Windows.Forms.TextBox
        Me.YourBrowser = New System.Windows.Forms.WebBrowser
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'rtf
        '
        Me.rtf.BackColor = System.Drawing.SystemColors.Window
        Me.rtf.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtf.Location = New System.Drawing.Point(3, 3)
        Me.rtf.Name = "rtf"
        Me.rtf.ReadOnly = True
        Me.rtf.Size = New System.Drawing.Size(832, 579)
        Me.rtf.TabIndex = 0
        Me.rtf.Text = ""
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(846, 611)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.rtf)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(838, 585)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tutorial"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.HomepageBrowser)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(838, 585)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Web: Homepage"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'HomepageBrowser
        '
        Me.HomepageBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomepageBrowser.Location = New System.Drawing.Point(0, 0)
        Me.HomepageBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.HomepageBrowser.Name = "HomepageBrowser"
        Me.HomepageBrowser.Size = New System.Drawing.Size(838, 585)
        Me.HomepageBrowser.TabIndex = 0
        Me.HomepageBrowser.Url = New System.Uri("http://homepage.example", System.UriKind.Absolute)
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.IWWikiBrowser)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(838, 585)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Web: InfinityWard Wiki"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'IWWikiBrowser
        '
        Me.IWWikiBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IWWikiBrowser.Location = New System.Drawing.Point(0, 0)
        Me.IWWikiBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.IWWikiBrowser.Name = "IWWikiBrowser"
        Me.IWWikiBrowser.Size = New System.Drawing.Size(838, 585)
        Me.IWWikiBrowser.TabIndex = 0
        Me.IWWikiBrowser.Url = New System.Uri("http://infinityward.com/wiki/index.php", System.UriKind.Absolute)
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.YBGo)
        Me.TabPage4.Controls.Add(Me.YBUrl)
        Me.TabPage4.Controls.Add(Me.YourBrowser)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(838, 585)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Web-Browser"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'YBGo
        '
        Me.YBGo.Location = New System.Drawing.Point(470, 2)
        Me.YBGo.Name = "YBGo"
        Me.YBGo.Size = New System.Drawing.Size(39, 22)
        Me.YBGo.TabIndex = 4
        Me.YBGo.Text = "Go"
        Me.YBGo.UseVisualStyleBackColor = True
        '
        'YBUrl
        '
        Me.YBUrl.Location = New System.Drawing.Point(268, 3)
        Me.YBUrl.Name = "YBUrl"
        Me.YBUrl.Size = New System.Drawing.Size(200, 20)
        Me.YBUrl.TabIndex = 3
        '
        'YourBrowser
        '
        Me.YourBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.YourBrowser.Location = New System.Drawing.Point(0, 0)
        Me.YourBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.YourBrowser.Name = "YourBrowser"
        Me.YourBrowser.Size = New System.Drawing.Size(838, 585)
        Me.YourBrowser.TabIndex = 0
        '
        'Help
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 611)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Help"
        Me.Text = "Help"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtf As System.Windows.Forms.RichTextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents HomepageBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents IWWikiBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents YourBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents YBGo As System.Windows.Forms.Button
    Friend WithEvents YBUrl As System.Windows.Forms.TextBox

End Class
