<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class compareportfolio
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
        Me.chartpie = New ChartDirector.WinChartViewer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.btnclose = New System.Windows.Forms.Button()
        CType(Me.chartpie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chartpie
        '
        Me.chartpie.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.chartpie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chartpie.Location = New System.Drawing.Point(0, 0)
        Me.chartpie.Name = "chartpie"
        Me.chartpie.Size = New System.Drawing.Size(881, 490)
        Me.chartpie.TabIndex = 12
        Me.chartpie.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 468)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(881, 22)
        Me.StatusStrip1.TabIndex = 13
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(806, 467)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 14
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'compareportfolio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 490)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.chartpie)
        Me.Name = "compareportfolio"
        Me.Text = "compareportfolio"
        CType(Me.chartpie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chartpie As ChartDirector.WinChartViewer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
