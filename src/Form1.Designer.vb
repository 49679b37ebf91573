<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GetNextPage = New System.Windows.Forms.Timer(Me.components)
        Me.Forward = New System.Windows.Forms.Button()
        Me.RichtextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Back = New System.Windows.Forms.Button()
        Me.Status = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Random = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GetNextPage
        '
        '
        'Forward
        '
        Me.Forward.Enabled = False
        Me.Forward.FlatAppearance.BorderSize = 0
        Me.Forward.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Forward.Location = New System.Drawing.Point(191, 8)
        Me.Forward.Name = "Forward"
        Me.Forward.Size = New System.Drawing.Size(64, 23)
        Me.Forward.TabIndex = 6
        Me.Forward.Text = "Forward"
        Me.Forward.UseVisualStyleBackColor = True
        '
        'RichtextBox1
        '
        Me.RichtextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichtextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichtextBox1.Name = "RichtextBox1"
        Me.RichtextBox1.ReadOnly = True
        Me.RichtextBox1.Size = New System.Drawing.Size(371, 158)
        Me.RichtextBox1.TabIndex = 4
        Me.RichtextBox1.Text = ""
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(300, 61)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(371, 17)
        Me.ListBox1.TabIndex = 5
        Me.ListBox1.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(161, 58)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(250, 20)
        Me.WebBrowser1.TabIndex = 7
        Me.WebBrowser1.Visible = False
        '
        'Back
        '
        Me.Back.Enabled = False
        Me.Back.FlatAppearance.BorderSize = 0
        Me.Back.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Back.Location = New System.Drawing.Point(51, 8)
        Me.Back.Name = "Back"
        Me.Back.Size = New System.Drawing.Size(64, 23)
        Me.Back.TabIndex = 8
        Me.Back.Text = "Back"
        Me.Back.UseVisualStyleBackColor = True
        '
        'Status
        '
        Me.Status.AutoSize = True
        Me.Status.Location = New System.Drawing.Point(3, 13)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(101, 13)
        Me.Status.TabIndex = 9
        Me.Status.Text = "Opening Web Page"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RichtextBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 36)
        Me.Panel1.Size = New System.Drawing.Size(371, 194)
        Me.Panel1.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Status)
        Me.Panel2.Controls.Add(Me.ListBox1)
        Me.Panel2.Controls.Add(Me.WebBrowser1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 158)
        Me.Panel2.MaximumSize = New System.Drawing.Size(0, 36)
        Me.Panel2.MinimumSize = New System.Drawing.Size(0, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(371, 36)
        Me.Panel2.TabIndex = 11
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Random)
        Me.Panel3.Controls.Add(Me.Back)
        Me.Panel3.Controls.Add(Me.Forward)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(110, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(261, 36)
        Me.Panel3.TabIndex = 10
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(37, 23)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "Info"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Random
        '
        Me.Random.Enabled = False
        Me.Random.FlatAppearance.BorderSize = 0
        Me.Random.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Random.Location = New System.Drawing.Point(121, 8)
        Me.Random.Name = "Random"
        Me.Random.Size = New System.Drawing.Size(64, 23)
        Me.Random.TabIndex = 9
        Me.Random.Text = "Random"
        Me.Random.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 194)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(379, 180)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Life Desktop Application"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GetNextPage As System.Windows.Forms.Timer
    Friend WithEvents Forward As System.Windows.Forms.Button
    Friend WithEvents RichtextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Back As System.Windows.Forms.Button
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Random As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
