<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class userdetails
    Inherits Telerik.WinControls.RadForm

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
        Dim LoginIDLabel As System.Windows.Forms.Label
        Dim PasswordLabel As System.Windows.Forms.Label
        Dim LastNameLabel As System.Windows.Forms.Label
        Dim BeginningCashLabel As System.Windows.Forms.Label
        Dim BaseCashPercentLabel As System.Windows.Forms.Label
        Dim FirstNameLabel As System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.LoginID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoginIDTextBox = New System.Windows.Forms.TextBox()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.LastNameTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FirstNameTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BrokerFeeTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MinTradeAmountTextBox = New System.Windows.Forms.TextBox()
        Me.BaseCashPercentComboBox = New System.Windows.Forms.ComboBox()
        Me.BeginningCashTextBox = New System.Windows.Forms.TextBox()
        Me.deletebutton = New System.Windows.Forms.Button()
        Me.closebutton = New System.Windows.Forms.Button()
        Me.updatebutton = New System.Windows.Forms.Button()
        Me.saveButton = New System.Windows.Forms.Button()
        LoginIDLabel = New System.Windows.Forms.Label()
        PasswordLabel = New System.Windows.Forms.Label()
        LastNameLabel = New System.Windows.Forms.Label()
        BeginningCashLabel = New System.Windows.Forms.Label()
        BaseCashPercentLabel = New System.Windows.Forms.Label()
        FirstNameLabel = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LoginIDLabel
        '
        LoginIDLabel.AutoSize = True
        LoginIDLabel.Location = New System.Drawing.Point(25, 41)
        LoginIDLabel.Name = "LoginIDLabel"
        LoginIDLabel.Size = New System.Drawing.Size(50, 13)
        LoginIDLabel.TabIndex = 2
        LoginIDLabel.Text = "Login ID:"
        '
        'PasswordLabel
        '
        PasswordLabel.AutoSize = True
        PasswordLabel.Location = New System.Drawing.Point(19, 74)
        PasswordLabel.Name = "PasswordLabel"
        PasswordLabel.Size = New System.Drawing.Size(56, 13)
        PasswordLabel.TabIndex = 4
        PasswordLabel.Text = "Password:"
        '
        'LastNameLabel
        '
        LastNameLabel.AutoSize = True
        LastNameLabel.Location = New System.Drawing.Point(14, 140)
        LastNameLabel.Name = "LastNameLabel"
        LastNameLabel.Size = New System.Drawing.Size(61, 13)
        LastNameLabel.TabIndex = 6
        LastNameLabel.Text = "Last Name:"
        '
        'BeginningCashLabel
        '
        BeginningCashLabel.AutoSize = True
        BeginningCashLabel.Location = New System.Drawing.Point(35, 96)
        BeginningCashLabel.Name = "BeginningCashLabel"
        BeginningCashLabel.Size = New System.Drawing.Size(84, 13)
        BeginningCashLabel.TabIndex = 16
        BeginningCashLabel.Text = "Beginning Cash:"
        '
        'BaseCashPercentLabel
        '
        BaseCashPercentLabel.AutoSize = True
        BaseCashPercentLabel.Location = New System.Drawing.Point(18, 123)
        BaseCashPercentLabel.Name = "BaseCashPercentLabel"
        BaseCashPercentLabel.Size = New System.Drawing.Size(101, 13)
        BaseCashPercentLabel.TabIndex = 18
        BaseCashPercentLabel.Text = "Base Cash Percent:"
        '
        'FirstNameLabel
        '
        FirstNameLabel.AutoSize = True
        FirstNameLabel.Location = New System.Drawing.Point(15, 112)
        FirstNameLabel.Name = "FirstNameLabel"
        FirstNameLabel.Size = New System.Drawing.Size(60, 13)
        FirstNameLabel.TabIndex = 7
        FirstNameLabel.Text = "First Name:"
        '
        'DataGridView1
        '
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LoginID})
        Me.DataGridView1.Location = New System.Drawing.Point(29, 245)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(568, 113)
        Me.DataGridView1.TabIndex = 1
        '
        'LoginID
        '
        Me.LoginID.DataPropertyName = "LoginID"
        Me.LoginID.HeaderText = "Login ID"
        Me.LoginID.Name = "LoginID"
        '
        'LoginIDTextBox
        '
        Me.LoginIDTextBox.Location = New System.Drawing.Point(81, 41)
        Me.LoginIDTextBox.Name = "LoginIDTextBox"
        Me.LoginIDTextBox.Size = New System.Drawing.Size(200, 20)
        Me.LoginIDTextBox.TabIndex = 3
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Location = New System.Drawing.Point(81, 74)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(200, 20)
        Me.PasswordTextBox.TabIndex = 5
        '
        'LastNameTextBox
        '
        Me.LastNameTextBox.Location = New System.Drawing.Point(81, 140)
        Me.LastNameTextBox.Name = "LastNameTextBox"
        Me.LastNameTextBox.Size = New System.Drawing.Size(200, 20)
        Me.LastNameTextBox.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(FirstNameLabel)
        Me.GroupBox1.Controls.Add(Me.FirstNameTextBox)
        Me.GroupBox1.Controls.Add(LoginIDLabel)
        Me.GroupBox1.Controls.Add(Me.LoginIDTextBox)
        Me.GroupBox1.Controls.Add(Me.PasswordTextBox)
        Me.GroupBox1.Controls.Add(LastNameLabel)
        Me.GroupBox1.Controls.Add(PasswordLabel)
        Me.GroupBox1.Controls.Add(Me.LastNameTextBox)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 197)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Detail"
        '
        'FirstNameTextBox
        '
        Me.FirstNameTextBox.Location = New System.Drawing.Point(81, 109)
        Me.FirstNameTextBox.Name = "FirstNameTextBox"
        Me.FirstNameTextBox.Size = New System.Drawing.Size(200, 20)
        Me.FirstNameTextBox.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.BrokerFeeTextBox)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.MinTradeAmountTextBox)
        Me.GroupBox2.Controls.Add(BaseCashPercentLabel)
        Me.GroupBox2.Controls.Add(Me.BaseCashPercentComboBox)
        Me.GroupBox2.Controls.Add(BeginningCashLabel)
        Me.GroupBox2.Controls.Add(Me.BeginningCashTextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(342, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(336, 197)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Initial Setting- Very Important"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Broker Fee"
        '
        'BrokerFeeTextBox
        '
        Me.BrokerFeeTextBox.Location = New System.Drawing.Point(125, 67)
        Me.BrokerFeeTextBox.Name = "BrokerFeeTextBox"
        Me.BrokerFeeTextBox.Size = New System.Drawing.Size(100, 20)
        Me.BrokerFeeTextBox.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Min Trade Amount"
        '
        'MinTradeAmountTextBox
        '
        Me.MinTradeAmountTextBox.Location = New System.Drawing.Point(125, 38)
        Me.MinTradeAmountTextBox.Name = "MinTradeAmountTextBox"
        Me.MinTradeAmountTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MinTradeAmountTextBox.TabIndex = 20
        '
        'BaseCashPercentComboBox
        '
        Me.BaseCashPercentComboBox.FormattingEnabled = True
        Me.BaseCashPercentComboBox.Location = New System.Drawing.Point(125, 119)
        Me.BaseCashPercentComboBox.Name = "BaseCashPercentComboBox"
        Me.BaseCashPercentComboBox.Size = New System.Drawing.Size(121, 21)
        Me.BaseCashPercentComboBox.TabIndex = 19
        '
        'BeginningCashTextBox
        '
        Me.BeginningCashTextBox.Location = New System.Drawing.Point(125, 93)
        Me.BeginningCashTextBox.Name = "BeginningCashTextBox"
        Me.BeginningCashTextBox.Size = New System.Drawing.Size(100, 20)
        Me.BeginningCashTextBox.TabIndex = 17
        '
        'deletebutton
        '
        Me.deletebutton.Location = New System.Drawing.Point(602, 291)
        Me.deletebutton.Name = "deletebutton"
        Me.deletebutton.Size = New System.Drawing.Size(75, 23)
        Me.deletebutton.TabIndex = 13
        Me.deletebutton.Text = "&Delete"
        Me.deletebutton.UseVisualStyleBackColor = True
        '
        'closebutton
        '
        Me.closebutton.Location = New System.Drawing.Point(602, 314)
        Me.closebutton.Name = "closebutton"
        Me.closebutton.Size = New System.Drawing.Size(75, 23)
        Me.closebutton.TabIndex = 14
        Me.closebutton.Text = "&Close"
        Me.closebutton.UseVisualStyleBackColor = True
        '
        'updatebutton
        '
        Me.updatebutton.Location = New System.Drawing.Point(602, 245)
        Me.updatebutton.Name = "updatebutton"
        Me.updatebutton.Size = New System.Drawing.Size(75, 23)
        Me.updatebutton.TabIndex = 15
        Me.updatebutton.Text = "Update"
        Me.updatebutton.UseVisualStyleBackColor = True
        '
        'saveButton
        '
        Me.saveButton.Location = New System.Drawing.Point(602, 268)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(75, 23)
        Me.saveButton.TabIndex = 16
        Me.saveButton.Text = "Save"
        Me.saveButton.UseVisualStyleBackColor = True
        '
        'userdetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 387)
        Me.Controls.Add(Me.saveButton)
        Me.Controls.Add(Me.updatebutton)
        Me.Controls.Add(Me.closebutton)
        Me.Controls.Add(Me.deletebutton)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "userdetails"
        Me.Text = "User Details"
        Me.ThemeName = "ControlDefault"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents LoginIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LastNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BeginningCashTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BaseCashPercentComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents deletebutton As System.Windows.Forms.Button
    Friend WithEvents closebutton As System.Windows.Forms.Button
    Friend WithEvents FirstNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LoginID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents updatebutton As System.Windows.Forms.Button
    Friend WithEvents saveButton As System.Windows.Forms.Button
    Friend WithEvents BrokerFeeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MinTradeAmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
