<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.horspace = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.verspace = New System.Windows.Forms.TrackBar()
        Me.apply = New ButtonExtended.CommandLink()
        Me.button1 = New ButtonExtended.CommandLink()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.horTextBox1 = New System.Windows.Forms.NumericUpDown()
        Me.verTextBox2 = New System.Windows.Forms.NumericUpDown()
        CType(Me.horspace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.verspace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.horTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.verTextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(19, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Horizontal Spacing"
        '
        'horspace
        '
        Me.horspace.LargeChange = 1
        Me.horspace.Location = New System.Drawing.Point(158, 22)
        Me.horspace.Maximum = 300
        Me.horspace.Name = "horspace"
        Me.horspace.Size = New System.Drawing.Size(379, 45)
        Me.horspace.TabIndex = 4
        Me.horspace.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(19, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Vertical Spacing"
        '
        'verspace
        '
        Me.verspace.LargeChange = 1
        Me.verspace.Location = New System.Drawing.Point(158, 74)
        Me.verspace.Maximum = 300
        Me.verspace.Name = "verspace"
        Me.verspace.Size = New System.Drawing.Size(379, 45)
        Me.verspace.TabIndex = 4
        Me.verspace.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'apply
        '
        Me.apply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.apply.image = Nothing
        Me.apply.Location = New System.Drawing.Point(37, 143)
        Me.apply.Name = "apply"
        Me.apply.Size = New System.Drawing.Size(270, 60)
        Me.apply.SupplementalExplaination = "Apply the selected spacing configuration"
        Me.apply.TabIndex = 6
        Me.apply.Text = "Apply Spacing"
        Me.apply.UseVisualStyleBackColor = True
        '
        'button1
        '
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button1.image = Nothing
        Me.button1.Location = New System.Drawing.Point(367, 143)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(270, 60)
        Me.button1.SupplementalExplaination = "Restores default configuration"
        Me.button1.TabIndex = 7
        Me.button1.Text = "Restore Defaults"
        Me.button1.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Location = New System.Drawing.Point(195, 236)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(253, 30)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Developed By Alex Example"
        '
        'horTextBox1
        '
        Me.horTextBox1.Location = New System.Drawing.Point(547, 20)
        Me.horTextBox1.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.horTextBox1.Name = "horTextBox1"
        Me.horTextBox1.Size = New System.Drawing.Size(63, 25)
        Me.horTextBox1.TabIndex = 9
        '
        'verTextBox2
        '
        Me.verTextBox2.Location = New System.Drawing.Point(547, 72)
        Me.verTextBox2.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.verTextBox2.Name = "verTextBox2"
        Me.verTextBox2.Size = New System.Drawing.Size(63, 25)
        Me.verTextBox2.TabIndex = 9
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(649, 281)
        Me.Controls.Add(Me.verTextBox2)
        Me.Controls.Add(Me.horTextBox1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.apply)
        Me.Controls.Add(Me.verspace)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.horspace)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desktop Icons Spacing Controller 2.1"
        CType(Me.horspace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.verspace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.horTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.verTextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents horspace As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents verspace As System.Windows.Forms.TrackBar
    Friend WithEvents apply As ButtonExtended.CommandLink
    Friend WithEvents button1 As ButtonExtended.CommandLink
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents horTextBox1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents verTextBox2 As System.Windows.Forms.NumericUpDown

End Class
