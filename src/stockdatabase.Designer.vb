<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stockdatabase
    Inherits Telerik.WinControls.RadForm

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
        Dim NameLabel As System.Windows.Forms.Label
        Dim YahoonseLabel As System.Windows.Forms.Label
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.YahoonseTextBox = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Add_Button = New System.Windows.Forms.Button()
        Me.Save_button = New System.Windows.Forms.Button()
        Me.Update_button = New System.Windows.Forms.Button()
        Me.Delete_button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        NameLabel = New System.Windows.Forms.Label()
        YahoonseLabel = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NameLabel
        '
        NameLabel.AutoSize = True
        NameLabel.Location = New System.Drawing.Point(398, 31)
        NameLabel.Name = "NameLabel"
        NameLabel.Size = New System.Drawing.Size(36, 13)
        NameLabel.TabIndex = 4
        NameLabel.Text = "name:"
        '
        'YahoonseLabel
        '
        YahoonseLabel.AutoSize = True
        YahoonseLabel.Location = New System.Drawing.Point(390, 57)
        YahoonseLabel.Name = "YahoonseLabel"
        YahoonseLabel.Size = New System.Drawing.Size(69, 13)
        YahoonseLabel.TabIndex = 6
        YahoonseLabel.Text = "Yahoo Code:"
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(460, 28)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(194, 20)
        Me.NameTextBox.TabIndex = 5
        '
        'YahoonseTextBox
        '
        Me.YahoonseTextBox.Location = New System.Drawing.Point(460, 54)
        Me.YahoonseTextBox.Name = "YahoonseTextBox"
        Me.YahoonseTextBox.Size = New System.Drawing.Size(194, 20)
        Me.YahoonseTextBox.TabIndex = 7
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Add_Button)
        Me.FlowLayoutPanel1.Controls.Add(Me.Save_button)
        Me.FlowLayoutPanel1.Controls.Add(Me.Update_button)
        Me.FlowLayoutPanel1.Controls.Add(Me.Delete_button)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cancel_Button)
        Me.FlowLayoutPanel1.Controls.Add(Me.DataGridView1)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(401, 90)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(253, 59)
        Me.FlowLayoutPanel1.TabIndex = 19
        '
        'Add_Button
        '
        Me.Add_Button.Location = New System.Drawing.Point(3, 3)
        Me.Add_Button.Name = "Add_Button"
        Me.Add_Button.Size = New System.Drawing.Size(75, 23)
        Me.Add_Button.TabIndex = 4
        Me.Add_Button.Text = "Add New"
        Me.Add_Button.UseVisualStyleBackColor = True
        '
        'Save_button
        '
        Me.Save_button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Save_button.Enabled = False
        Me.Save_button.Location = New System.Drawing.Point(84, 3)
        Me.Save_button.Name = "Save_button"
        Me.Save_button.Size = New System.Drawing.Size(75, 23)
        Me.Save_button.TabIndex = 0
        Me.Save_button.Text = "Save"
        '
        'Update_button
        '
        Me.Update_button.Location = New System.Drawing.Point(165, 3)
        Me.Update_button.Name = "Update_button"
        Me.Update_button.Size = New System.Drawing.Size(75, 23)
        Me.Update_button.TabIndex = 2
        Me.Update_button.Text = "Update"
        Me.Update_button.UseVisualStyleBackColor = True
        '
        'Delete_button
        '
        Me.Delete_button.Location = New System.Drawing.Point(3, 32)
        Me.Delete_button.Name = "Delete_button"
        Me.Delete_button.Size = New System.Drawing.Size(75, 23)
        Me.Delete_button.TabIndex = 3
        Me.Delete_button.Text = "Delete"
        Me.Delete_button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(84, 32)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Close"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(3, 61)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(240, 150)
        Me.DataGridView1.TabIndex = 5
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(12, 28)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(372, 406)
        Me.DataGridView2.TabIndex = 20
        '
        'stockdatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 440)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(NameLabel)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(YahoonseLabel)
        Me.Controls.Add(Me.YahoonseTextBox)
        Me.Name = "stockdatabase"
        Me.Text = "Stock Symbol Database"
        Me.ThemeName = "ControlDefault"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents YahoonseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Add_Button As System.Windows.Forms.Button
    Friend WithEvents Save_button As System.Windows.Forms.Button
    Friend WithEvents Update_button As System.Windows.Forms.Button
    Friend WithEvents Delete_button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
End Class
