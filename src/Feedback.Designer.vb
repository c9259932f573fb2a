<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Feedback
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
        Me.txtfeedback = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn = New System.Windows.Forms.Button()
        Me.btnfeedback = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtfeedback
        '
        Me.txtfeedback.Location = New System.Drawing.Point(12, 31)
        Me.txtfeedback.Name = "txtfeedback"
        Me.txtfeedback.Size = New System.Drawing.Size(688, 249)
        Me.txtfeedback.TabIndex = 0
        Me.txtfeedback.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Feedback message"
        '
        'btn
        '
        Me.btn.Location = New System.Drawing.Point(625, 299)
        Me.btn.Name = "btn"
        Me.btn.Size = New System.Drawing.Size(75, 23)
        Me.btn.TabIndex = 2
        Me.btn.Text = "Close"
        Me.btn.UseVisualStyleBackColor = True
        '
        'btnfeedback
        '
        Me.btnfeedback.Location = New System.Drawing.Point(544, 299)
        Me.btnfeedback.Name = "btnfeedback"
        Me.btnfeedback.Size = New System.Drawing.Size(75, 23)
        Me.btnfeedback.TabIndex = 3
        Me.btnfeedback.Text = "Submit"
        Me.btnfeedback.UseVisualStyleBackColor = True
        '
        'Feedback
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 335)
        Me.Controls.Add(Me.btnfeedback)
        Me.Controls.Add(Me.btn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtfeedback)
        Me.Name = "Feedback"
        Me.Text = "Feedback"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtfeedback As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn As System.Windows.Forms.Button
    Friend WithEvents btnfeedback As System.Windows.Forms.Button
End Class
