<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.שם_התוכנה = New System.Windows.Forms.Label()
        Me.גרסה = New System.Windows.Forms.Label()
        Me.סגור = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'שם_התוכנה
        '
        Me.שם_התוכנה.AutoSize = True
        Me.שם_התוכנה.Location = New System.Drawing.Point(12, 15)
        Me.שם_התוכנה.Name = "שם_התוכנה"
        Me.שם_התוכנה.Size = New System.Drawing.Size(0, 16)
        Me.שם_התוכנה.TabIndex = 0
        '
        'גרסה
        '
        Me.גרסה.AutoSize = True
        Me.גרסה.Location = New System.Drawing.Point(12, 45)
        Me.גרסה.Name = "גרסה"
        Me.גרסה.Size = New System.Drawing.Size(0, 16)
        Me.גרסה.TabIndex = 1
        '
        'סגור
        '
        Me.סגור.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.סגור.Location = New System.Drawing.Point(12, 80)
        Me.סגור.Name = "סגור"
        Me.סגור.Size = New System.Drawing.Size(90, 28)
        Me.סגור.TabIndex = 2
        Me.סגור.Text = "סגור"
        Me.סגור.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AcceptButton = Me.סגור
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 120)
        Me.Controls.Add(Me.סגור)
        Me.Controls.Add(Me.גרסה)
        Me.Controls.Add(Me.שם_התוכנה)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "אודות"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents שם_התוכנה As System.Windows.Forms.Label
    Friend WithEvents גרסה As System.Windows.Forms.Label
    Friend WithEvents סגור As System.Windows.Forms.Button

End Class
