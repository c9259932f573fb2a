<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RadPanelBar1 = New Telerik.WinControls.UI.RadPanelBar()
        Me.SuspendLayout()
        '
        'RadPanelBar1
        '
        Me.RadPanelBar1.BackColor = System.Drawing.Color.LightBlue
        Me.RadPanelBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RadPanelBar1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.RadPanelBar1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanelBar1.Name = "RadPanelBar1"
        Me.RadPanelBar1.Size = New System.Drawing.Size(180, 700)
        Me.RadPanelBar1.TabIndex = 0
        '
        'MDIParent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 700)
        Me.Controls.Add(Me.RadPanelBar1)
        Me.IsMdiContainer = True
        Me.Name = "MDIParent"
        Me.Text = "Smartstock"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadPanelBar1 As Telerik.WinControls.UI.RadPanelBar

End Class
