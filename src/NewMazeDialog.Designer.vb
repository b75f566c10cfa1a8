<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewMazeDialog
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
        Me.CommandPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SettingsLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.ColumnsLabel = New System.Windows.Forms.Label()
        Me.RowsLabel = New System.Windows.Forms.Label()
        Me.ColumnsTextBox = New System.Windows.Forms.TextBox()
        Me.RowsTextBox = New System.Windows.Forms.TextBox()
        Me.CellWidthLabel = New System.Windows.Forms.Label()
        Me.CellHeightLabel = New System.Windows.Forms.Label()
        Me.UsePrintSizeCheck = New System.Windows.Forms.CheckBox()
        Me.Pixels1 = New System.Windows.Forms.Label()
        Me.Pixels2 = New System.Windows.Forms.Label()
        Me.CellWidthTextBox = New System.Windows.Forms.TextBox()
        Me.CellHeightTextBox = New System.Windows.Forms.TextBox()
        Me.CommandPanel.SuspendLayout()
        Me.SettingsLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'CommandPanel
        '
        Me.CommandPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommandPanel.ColumnCount = 2
        Me.CommandPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.CommandPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.CommandPanel.Controls.Add(Me.OK_Button, 0, 0)
        Me.CommandPanel.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.CommandPanel.Location = New System.Drawing.Point(418, 201)
        Me.CommandPanel.Name = "CommandPanel"
        Me.CommandPanel.RowCount = 1
        Me.CommandPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.CommandPanel.Size = New System.Drawing.Size(146, 29)
        Me.CommandPanel.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "&OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "&Cancel"
        '
        'SettingsLayout
        '
        Me.SettingsLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SettingsLayout.ColumnCount = 3
        Me.SettingsLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.SettingsLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.SettingsLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.SettingsLayout.Controls.Add(Me.ColumnsLabel, 0, 0)
        Me.SettingsLayout.Controls.Add(Me.RowsLabel, 0, 1)
        Me.SettingsLayout.Controls.Add(Me.ColumnsTextBox, 1, 0)
        Me.SettingsLayout.Controls.Add(Me.RowsTextBox, 1, 1)
        Me.SettingsLayout.Controls.Add(Me.CellWidthLabel, 0, 2)
        Me.SettingsLayout.Controls.Add(Me.CellHeightLabel, 0, 3)
        Me.SettingsLayout.Controls.Add(Me.UsePrintSizeCheck, 1, 4)
        Me.SettingsLayout.Controls.Add(Me.Pixels1, 2, 2)
        Me.SettingsLayout.Controls.Add(Me.Pixels2, 2, 3)
        Me.SettingsLayout.Controls.Add(Me.CellWidthTextBox, 1, 2)
        Me.SettingsLayout.Controls.Add(Me.CellHeightTextBox, 1, 3)
        Me.SettingsLayout.Location = New System.Drawing.Point(22, 30)
        Me.SettingsLayout.Name = "SettingsLayout"
        Me.SettingsLayout.RowCount = 5
        Me.SettingsLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.SettingsLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.SettingsLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.SettingsLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.SettingsLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.SettingsLayout.Size = New System.Drawing.Size(539, 148)
        Me.SettingsLayout.TabIndex = 1
        '
        'ColumnsLabel
        '
        Me.ColumnsLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnsLabel.AutoSize = True
        Me.ColumnsLabel.Location = New System.Drawing.Point(3, 8)
        Me.ColumnsLabel.Name = "ColumnsLabel"
        Me.ColumnsLabel.Size = New System.Drawing.Size(84, 13)
        Me.ColumnsLabel.TabIndex = 0
        Me.ColumnsLabel.Text = "Colu&mns:"
        '
        'RowsLabel
        '
        Me.RowsLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RowsLabel.AutoSize = True
        Me.RowsLabel.Location = New System.Drawing.Point(3, 37)
        Me.RowsLabel.Name = "RowsLabel"
        Me.RowsLabel.Size = New System.Drawing.Size(84, 13)
        Me.RowsLabel.TabIndex = 1
        Me.RowsLabel.Text = "&Rows:"
        '
        'ColumnsTextBox
        '
        Me.ColumnsTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnsTextBox.Location = New System.Drawing.Point(93, 4)
        Me.ColumnsTextBox.Name = "ColumnsTextBox"
        Me.ColumnsTextBox.Size = New System.Drawing.Size(403, 20)
        Me.ColumnsTextBox.TabIndex = 2
        Me.ColumnsTextBox.Text = "30"
        '
        'RowsTextBox
        '
        Me.RowsTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RowsTextBox.Location = New System.Drawing.Point(93, 33)
        Me.RowsTextBox.Name = "RowsTextBox"
        Me.RowsTextBox.Size = New System.Drawing.Size(403, 20)
        Me.RowsTextBox.TabIndex = 3
        Me.RowsTextBox.Text = "20"
        '
        'CellWidthLabel
        '
        Me.CellWidthLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CellWidthLabel.AutoSize = True
        Me.CellWidthLabel.Location = New System.Drawing.Point(3, 66)
        Me.CellWidthLabel.Name = "CellWidthLabel"
        Me.CellWidthLabel.Size = New System.Drawing.Size(84, 13)
        Me.CellWidthLabel.TabIndex = 4
        Me.CellWidthLabel.Text = "Cell &width:"
        '
        'CellHeightLabel
        '
        Me.CellHeightLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CellHeightLabel.AutoSize = True
        Me.CellHeightLabel.Location = New System.Drawing.Point(3, 95)
        Me.CellHeightLabel.Name = "CellHeightLabel"
        Me.CellHeightLabel.Size = New System.Drawing.Size(84, 13)
        Me.CellHeightLabel.TabIndex = 5
        Me.CellHeightLabel.Text = "Cell &height:"
        '
        'UsePrintSizeCheck
        '
        Me.UsePrintSizeCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UsePrintSizeCheck.AutoSize = True
        Me.UsePrintSizeCheck.Location = New System.Drawing.Point(93, 123)
        Me.UsePrintSizeCheck.Name = "UsePrintSizeCheck"
        Me.UsePrintSizeCheck.Size = New System.Drawing.Size(403, 17)
        Me.UsePrintSizeCheck.TabIndex = 6
        Me.UsePrintSizeCheck.Text = "&Use print size"
        Me.UsePrintSizeCheck.UseVisualStyleBackColor = True
        '
        'Pixels1
        '
        Me.Pixels1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pixels1.AutoSize = True
        Me.Pixels1.Location = New System.Drawing.Point(502, 66)
        Me.Pixels1.Name = "Pixels1"
        Me.Pixels1.Size = New System.Drawing.Size(34, 13)
        Me.Pixels1.TabIndex = 7
        Me.Pixels1.Text = "pixels"
        '
        'Pixels2
        '
        Me.Pixels2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pixels2.AutoSize = True
        Me.Pixels2.Location = New System.Drawing.Point(502, 95)
        Me.Pixels2.Name = "Pixels2"
        Me.Pixels2.Size = New System.Drawing.Size(34, 13)
        Me.Pixels2.TabIndex = 8
        Me.Pixels2.Text = "pixels"
        '
        'CellWidthTextBox
        '
        Me.CellWidthTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CellWidthTextBox.Location = New System.Drawing.Point(93, 62)
        Me.CellWidthTextBox.Name = "CellWidthTextBox"
        Me.CellWidthTextBox.Size = New System.Drawing.Size(403, 20)
        Me.CellWidthTextBox.TabIndex = 9
        Me.CellWidthTextBox.Text = "16"
        '
        'CellHeightTextBox
        '
        Me.CellHeightTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CellHeightTextBox.Location = New System.Drawing.Point(93, 91)
        Me.CellHeightTextBox.Name = "CellHeightTextBox"
        Me.CellHeightTextBox.Size = New System.Drawing.Size(403, 20)
        Me.CellHeightTextBox.TabIndex = 10
        Me.CellHeightTextBox.Text = "16"
        '
        'NewMazeDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 242)
        Me.Controls.Add(Me.SettingsLayout)
        Me.Controls.Add(Me.CommandPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewMazeDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Maze ..."
        Me.CommandPanel.ResumeLayout(False)
        Me.SettingsLayout.ResumeLayout(False)
        Me.SettingsLayout.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CommandPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents SettingsLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ColumnsLabel As System.Windows.Forms.Label
    Friend WithEvents RowsLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RowsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CellWidthLabel As System.Windows.Forms.Label
    Friend WithEvents CellHeightLabel As System.Windows.Forms.Label
    Friend WithEvents UsePrintSizeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Pixels1 As System.Windows.Forms.Label
    Friend WithEvents Pixels2 As System.Windows.Forms.Label
    Friend WithEvents CellWidthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CellHeightTextBox As System.Windows.Forms.TextBox

End Class
