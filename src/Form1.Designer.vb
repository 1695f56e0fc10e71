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
        Me.טקסט = New System.Windows.Forms.TextBox()
        Me.כותרת_פשוטה = New System.Windows.Forms.Label()
        Me.תוצאה_פשוטה = New System.Windows.Forms.Label()
        Me.כותרת_במילוי = New System.Windows.Forms.Label()
        Me.תוצאה_במילוי = New System.Windows.Forms.Label()
        Me.כותרת_אתבש = New System.Windows.Forms.Label()
        Me.תוצאה_אתבש = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'טקסט
        '
        Me.טקסט.Location = New System.Drawing.Point(12, 12)
        Me.טקסט.Multiline = True
        Me.טקסט.Name = "טקסט"
        Me.טקסט.Size = New System.Drawing.Size(376, 80)
        Me.טקסט.TabIndex = 0
        '
        'כותרת_פשוטה
        '
        Me.כותרת_פשוטה.AutoSize = True
        Me.כותרת_פשוטה.Location = New System.Drawing.Point(12, 105)
        Me.כותרת_פשוטה.Name = "כותרת_פשוטה"
        Me.כותרת_פשוטה.Size = New System.Drawing.Size(100, 16)
        Me.כותרת_פשוטה.TabIndex = 1
        Me.כותרת_פשוטה.Text = "גימטריה פשוטה:"
        '
        'תוצאה_פשוטה
        '
        Me.תוצאה_פשוטה.AutoSize = True
        Me.תוצאה_פשוטה.Location = New System.Drawing.Point(140, 105)
        Me.תוצאה_פשוטה.Name = "תוצאה_פשוטה"
        Me.תוצאה_פשוטה.Size = New System.Drawing.Size(16, 16)
        Me.תוצאה_פשוטה.TabIndex = 2
        Me.תוצאה_פשוטה.Text = "0"
        '
        'כותרת_במילוי
        '
        Me.כותרת_במילוי.AutoSize = True
        Me.כותרת_במילוי.Location = New System.Drawing.Point(12, 130)
        Me.כותרת_במילוי.Name = "כותרת_במילוי"
        Me.כותרת_במילוי.Size = New System.Drawing.Size(100, 16)
        Me.כותרת_במילוי.TabIndex = 3
        Me.כותרת_במילוי.Text = "גימטריה במילוי:"
        '
        'תוצאה_במילוי
        '
        Me.תוצאה_במילוי.AutoSize = True
        Me.תוצאה_במילוי.Location = New System.Drawing.Point(140, 130)
        Me.תוצאה_במילוי.Name = "תוצאה_במילוי"
        Me.תוצאה_במילוי.Size = New System.Drawing.Size(16, 16)
        Me.תוצאה_במילוי.TabIndex = 4
        Me.תוצאה_במילוי.Text = "0"
        '
        'כותרת_אתבש
        '
        Me.כותרת_אתבש.AutoSize = True
        Me.כותרת_אתבש.Location = New System.Drawing.Point(12, 155)
        Me.כותרת_אתבש.Name = "כותרת_אתבש"
        Me.כותרת_אתבש.Size = New System.Drawing.Size(100, 16)
        Me.כותרת_אתבש.TabIndex = 5
        Me.כותרת_אתבש.Text = "אתבש:"
        '
        'תוצאה_אתבש
        '
        Me.תוצאה_אתבש.AutoSize = True
        Me.תוצאה_אתבש.Location = New System.Drawing.Point(140, 155)
        Me.תוצאה_אתבש.Name = "תוצאה_אתבש"
        Me.תוצאה_אתבש.Size = New System.Drawing.Size(0, 16)
        Me.תוצאה_אתבש.TabIndex = 6
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 185)
        Me.Controls.Add(Me.תוצאה_אתבש)
        Me.Controls.Add(Me.כותרת_אתבש)
        Me.Controls.Add(Me.תוצאה_במילוי)
        Me.Controls.Add(Me.כותרת_במילוי)
        Me.Controls.Add(Me.תוצאה_פשוטה)
        Me.Controls.Add(Me.כותרת_פשוטה)
        Me.Controls.Add(Me.טקסט)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "גימטריה"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents טקסט As System.Windows.Forms.TextBox
    Friend WithEvents כותרת_פשוטה As System.Windows.Forms.Label
    Friend WithEvents תוצאה_פשוטה As System.Windows.Forms.Label
    Friend WithEvents כותרת_במילוי As System.Windows.Forms.Label
    Friend WithEvents תוצאה_במילוי As System.Windows.Forms.Label
    Friend WithEvents כותרת_אתבש As System.Windows.Forms.Label
    Friend WithEvents תוצאה_אתבש As System.Windows.Forms.Label

End Class
