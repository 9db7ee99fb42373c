<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ManufacturerTextBox = New System.Windows.Forms.TextBox()
        Me.SupportedModelsListBox = New System.Windows.Forms.ListBox()
        Me.SupportedControllerComboBox = New System.Windows.Forms.ComboBox()
        Me.MinTemperatureTextBox = New System.Windows.Forms.TextBox()
        Me.ManufacturerLabel = New System.Windows.Forms.Label()
        Me.SupportedModelsLabel = New System.Windows.Forms.Label()
        Me.SupportedModelsAddButton = New System.Windows.Forms.Button()
        Me.SupportedModelsRemoveButton = New System.Windows.Forms.Button()
        Me.SupportedControllerLabel = New System.Windows.Forms.Label()
        Me.MinTemperatureLabel = New System.Windows.Forms.Label()
        Me.MaxTemperatureLabel = New System.Windows.Forms.Label()
        Me.MaxTemperatureTextBox = New System.Windows.Forms.TextBox()
        Me.PrecisionLabel = New System.Windows.Forms.Label()
        Me.PrecisionComboBox = New System.Windows.Forms.ComboBox()
        Me.OperationModesRemoveButton = New System.Windows.Forms.Button()
        Me.OperationModesAddButton = New System.Windows.Forms.Button()
        Me.OperationModesLabel = New System.Windows.Forms.Label()
        Me.OperationModesListBox = New System.Windows.Forms.ListBox()
        Me.FanModesRemoveButton = New System.Windows.Forms.Button()
        Me.FanModesAddButton = New System.Windows.Forms.Button()
        Me.FanModesLabel = New System.Windows.Forms.Label()
        Me.FanModesListBox = New System.Windows.Forms.ListBox()
        Me.INIFileTextBox = New System.Windows.Forms.TextBox()
        Me.INIFileLabel = New System.Windows.Forms.Label()
        Me.INIFileButton = New System.Windows.Forms.Button()
        Me.GenerateJSONButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ManufacturerTextBox
        '
        Me.ManufacturerTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ManufacturerTextBox.Location = New System.Drawing.Point(142, 32)
        Me.ManufacturerTextBox.Name = "ManufacturerTextBox"
        Me.ManufacturerTextBox.Size = New System.Drawing.Size(176, 22)
        Me.ManufacturerTextBox.TabIndex = 0
        '
        'SupportedModelsListBox
        '
        Me.SupportedModelsListBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.SupportedModelsListBox.FormattingEnabled = True
        Me.SupportedModelsListBox.Location = New System.Drawing.Point(142, 56)
        Me.SupportedModelsListBox.Name = "SupportedModelsListBox"
        Me.SupportedModelsListBox.Size = New System.Drawing.Size(176, 95)
        Me.SupportedModelsListBox.TabIndex = 1
        '
        'SupportedControllerComboBox
        '
        Me.SupportedControllerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SupportedControllerComboBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.SupportedControllerComboBox.FormattingEnabled = True
        Me.SupportedControllerComboBox.Location = New System.Drawing.Point(142, 187)
        Me.SupportedControllerComboBox.Name = "SupportedControllerComboBox"
        Me.SupportedControllerComboBox.Size = New System.Drawing.Size(176, 21)
        Me.SupportedControllerComboBox.TabIndex = 2
        '
        'MinTemperatureTextBox
        '
        Me.MinTemperatureTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.MinTemperatureTextBox.Location = New System.Drawing.Point(142, 214)
        Me.MinTemperatureTextBox.Name = "MinTemperatureTextBox"
        Me.MinTemperatureTextBox.ReadOnly = True
        Me.MinTemperatureTextBox.Size = New System.Drawing.Size(53, 22)
        Me.MinTemperatureTextBox.TabIndex = 3
        '
        'ManufacturerLabel
        '
        Me.ManufacturerLabel.AutoSize = True
        Me.ManufacturerLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ManufacturerLabel.Location = New System.Drawing.Point(12, 32)
        Me.ManufacturerLabel.Name = "ManufacturerLabel"
        Me.ManufacturerLabel.Size = New System.Drawing.Size(80, 13)
        Me.ManufacturerLabel.TabIndex = 8
        Me.ManufacturerLabel.Text = "Manufacturer:"
        '
        'SupportedModelsLabel
        '
        Me.SupportedModelsLabel.AutoSize = True
        Me.SupportedModelsLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.SupportedModelsLabel.Location = New System.Drawing.Point(12, 56)
        Me.SupportedModelsLabel.Name = "SupportedModelsLabel"
        Me.SupportedModelsLabel.Size = New System.Drawing.Size(106, 13)
        Me.SupportedModelsLabel.TabIndex = 9
        Me.SupportedModelsLabel.Text = "Supported Models:"
        '
        'SupportedModelsAddButton
        '
        Me.SupportedModelsAddButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.SupportedModelsAddButton.Location = New System.Drawing.Point(142, 158)
        Me.SupportedModelsAddButton.Name = "SupportedModelsAddButton"
        Me.SupportedModelsAddButton.Size = New System.Drawing.Size(94, 23)
        Me.SupportedModelsAddButton.TabIndex = 10
        Me.SupportedModelsAddButton.Text = "ADD"
        Me.SupportedModelsAddButton.UseVisualStyleBackColor = True
        '
        'SupportedModelsRemoveButton
        '
        Me.SupportedModelsRemoveButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.SupportedModelsRemoveButton.Location = New System.Drawing.Point(242, 158)
        Me.SupportedModelsRemoveButton.Name = "SupportedModelsRemoveButton"
        Me.SupportedModelsRemoveButton.Size = New System.Drawing.Size(76, 23)
        Me.SupportedModelsRemoveButton.TabIndex = 11
        Me.SupportedModelsRemoveButton.Text = "REMOVE"
        Me.SupportedModelsRemoveButton.UseVisualStyleBackColor = True
        '
        'SupportedControllerLabel
        '
        Me.SupportedControllerLabel.AutoSize = True
        Me.SupportedControllerLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.SupportedControllerLabel.Location = New System.Drawing.Point(12, 190)
        Me.SupportedControllerLabel.Name = "SupportedControllerLabel"
        Me.SupportedControllerLabel.Size = New System.Drawing.Size(120, 13)
        Me.SupportedControllerLabel.TabIndex = 12
        Me.SupportedControllerLabel.Text = "Supported Controller:"
        '
        'MinTemperatureLabel
        '
        Me.MinTemperatureLabel.AutoSize = True
        Me.MinTemperatureLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.MinTemperatureLabel.Location = New System.Drawing.Point(12, 217)
        Me.MinTemperatureLabel.Name = "MinTemperatureLabel"
        Me.MinTemperatureLabel.Size = New System.Drawing.Size(96, 13)
        Me.MinTemperatureLabel.TabIndex = 13
        Me.MinTemperatureLabel.Text = "Min Temperature:"
        '
        'MaxTemperatureLabel
        '
        Me.MaxTemperatureLabel.AutoSize = True
        Me.MaxTemperatureLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.MaxTemperatureLabel.Location = New System.Drawing.Point(229, 217)
        Me.MaxTemperatureLabel.Name = "MaxTemperatureLabel"
        Me.MaxTemperatureLabel.Size = New System.Drawing.Size(31, 13)
        Me.MaxTemperatureLabel.TabIndex = 14
        Me.MaxTemperatureLabel.Text = "Max:"
        '
        'MaxTemperatureTextBox
        '
        Me.MaxTemperatureTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.MaxTemperatureTextBox.Location = New System.Drawing.Point(265, 214)
        Me.MaxTemperatureTextBox.Name = "MaxTemperatureTextBox"
        Me.MaxTemperatureTextBox.ReadOnly = True
        Me.MaxTemperatureTextBox.Size = New System.Drawing.Size(53, 22)
        Me.MaxTemperatureTextBox.TabIndex = 15
        '
        'PrecisionLabel
        '
        Me.PrecisionLabel.AutoSize = True
        Me.PrecisionLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.PrecisionLabel.Location = New System.Drawing.Point(12, 240)
        Me.PrecisionLabel.Name = "PrecisionLabel"
        Me.PrecisionLabel.Size = New System.Drawing.Size(56, 13)
        Me.PrecisionLabel.TabIndex = 16
        Me.PrecisionLabel.Text = "Precision:"
        '
        'PrecisionComboBox
        '
        Me.PrecisionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PrecisionComboBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.PrecisionComboBox.FormattingEnabled = True
        Me.PrecisionComboBox.Location = New System.Drawing.Point(142, 240)
        Me.PrecisionComboBox.Name = "PrecisionComboBox"
        Me.PrecisionComboBox.Size = New System.Drawing.Size(53, 21)
        Me.PrecisionComboBox.TabIndex = 17
        '
        'OperationModesRemoveButton
        '
        Me.OperationModesRemoveButton.Enabled = False
        Me.OperationModesRemoveButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.OperationModesRemoveButton.Location = New System.Drawing.Point(242, 369)
        Me.OperationModesRemoveButton.Name = "OperationModesRemoveButton"
        Me.OperationModesRemoveButton.Size = New System.Drawing.Size(76, 23)
        Me.OperationModesRemoveButton.TabIndex = 21
        Me.OperationModesRemoveButton.Text = "REMOVE"
        Me.OperationModesRemoveButton.UseVisualStyleBackColor = True
        '
        'OperationModesAddButton
        '
        Me.OperationModesAddButton.Enabled = False
        Me.OperationModesAddButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.OperationModesAddButton.Location = New System.Drawing.Point(142, 369)
        Me.OperationModesAddButton.Name = "OperationModesAddButton"
        Me.OperationModesAddButton.Size = New System.Drawing.Size(94, 23)
        Me.OperationModesAddButton.TabIndex = 20
        Me.OperationModesAddButton.Text = "ADD"
        Me.OperationModesAddButton.UseVisualStyleBackColor = True
        '
        'OperationModesLabel
        '
        Me.OperationModesLabel.AutoSize = True
        Me.OperationModesLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.OperationModesLabel.Location = New System.Drawing.Point(12, 267)
        Me.OperationModesLabel.Name = "OperationModesLabel"
        Me.OperationModesLabel.Size = New System.Drawing.Size(101, 13)
        Me.OperationModesLabel.TabIndex = 19
        Me.OperationModesLabel.Text = "Operation Modes:"
        '
        'OperationModesListBox
        '
        Me.OperationModesListBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.OperationModesListBox.FormattingEnabled = True
        Me.OperationModesListBox.Location = New System.Drawing.Point(142, 267)
        Me.OperationModesListBox.Name = "OperationModesListBox"
        Me.OperationModesListBox.Size = New System.Drawing.Size(176, 95)
        Me.OperationModesListBox.TabIndex = 18
        '
        'FanModesRemoveButton
        '
        Me.FanModesRemoveButton.Enabled = False
        Me.FanModesRemoveButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FanModesRemoveButton.Location = New System.Drawing.Point(242, 500)
        Me.FanModesRemoveButton.Name = "FanModesRemoveButton"
        Me.FanModesRemoveButton.Size = New System.Drawing.Size(76, 23)
        Me.FanModesRemoveButton.TabIndex = 25
        Me.FanModesRemoveButton.Text = "REMOVE"
        Me.FanModesRemoveButton.UseVisualStyleBackColor = True
        '
        'FanModesAddButton
        '
        Me.FanModesAddButton.Enabled = False
        Me.FanModesAddButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FanModesAddButton.Location = New System.Drawing.Point(142, 500)
        Me.FanModesAddButton.Name = "FanModesAddButton"
        Me.FanModesAddButton.Size = New System.Drawing.Size(94, 23)
        Me.FanModesAddButton.TabIndex = 24
        Me.FanModesAddButton.Text = "ADD"
        Me.FanModesAddButton.UseVisualStyleBackColor = True
        '
        'FanModesLabel
        '
        Me.FanModesLabel.AutoSize = True
        Me.FanModesLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FanModesLabel.Location = New System.Drawing.Point(12, 398)
        Me.FanModesLabel.Name = "FanModesLabel"
        Me.FanModesLabel.Size = New System.Drawing.Size(67, 13)
        Me.FanModesLabel.TabIndex = 23
        Me.FanModesLabel.Text = "Fan Modes:"
        '
        'FanModesListBox
        '
        Me.FanModesListBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FanModesListBox.FormattingEnabled = True
        Me.FanModesListBox.Location = New System.Drawing.Point(142, 398)
        Me.FanModesListBox.Name = "FanModesListBox"
        Me.FanModesListBox.Size = New System.Drawing.Size(176, 95)
        Me.FanModesListBox.TabIndex = 22
        '
        'INIFileTextBox
        '
        Me.INIFileTextBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.INIFileTextBox.Location = New System.Drawing.Point(142, 6)
        Me.INIFileTextBox.Name = "INIFileTextBox"
        Me.INIFileTextBox.ReadOnly = True
        Me.INIFileTextBox.Size = New System.Drawing.Size(141, 22)
        Me.INIFileTextBox.TabIndex = 26
        '
        'INIFileLabel
        '
        Me.INIFileLabel.AutoSize = True
        Me.INIFileLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.INIFileLabel.Location = New System.Drawing.Point(12, 9)
        Me.INIFileLabel.Name = "INIFileLabel"
        Me.INIFileLabel.Size = New System.Drawing.Size(45, 13)
        Me.INIFileLabel.TabIndex = 27
        Me.INIFileLabel.Text = "INI File:"
        '
        'INIFileButton
        '
        Me.INIFileButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.INIFileButton.Location = New System.Drawing.Point(289, 4)
        Me.INIFileButton.Name = "INIFileButton"
        Me.INIFileButton.Size = New System.Drawing.Size(29, 23)
        Me.INIFileButton.TabIndex = 28
        Me.INIFileButton.Text = "..."
        Me.INIFileButton.UseVisualStyleBackColor = True
        '
        'GenerateJSONButton
        '
        Me.GenerateJSONButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.GenerateJSONButton.Location = New System.Drawing.Point(15, 539)
        Me.GenerateJSONButton.Name = "GenerateJSONButton"
        Me.GenerateJSONButton.Size = New System.Drawing.Size(303, 30)
        Me.GenerateJSONButton.TabIndex = 29
        Me.GenerateJSONButton.Text = "GENERATE JSON FILE"
        Me.GenerateJSONButton.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(338, 581)
        Me.Controls.Add(Me.GenerateJSONButton)
        Me.Controls.Add(Me.INIFileButton)
        Me.Controls.Add(Me.INIFileLabel)
        Me.Controls.Add(Me.INIFileTextBox)
        Me.Controls.Add(Me.FanModesRemoveButton)
        Me.Controls.Add(Me.FanModesAddButton)
        Me.Controls.Add(Me.FanModesLabel)
        Me.Controls.Add(Me.FanModesListBox)
        Me.Controls.Add(Me.OperationModesRemoveButton)
        Me.Controls.Add(Me.OperationModesAddButton)
        Me.Controls.Add(Me.OperationModesLabel)
        Me.Controls.Add(Me.OperationModesListBox)
        Me.Controls.Add(Me.PrecisionComboBox)
        Me.Controls.Add(Me.PrecisionLabel)
        Me.Controls.Add(Me.MaxTemperatureTextBox)
        Me.Controls.Add(Me.MaxTemperatureLabel)
        Me.Controls.Add(Me.MinTemperatureLabel)
        Me.Controls.Add(Me.SupportedControllerLabel)
        Me.Controls.Add(Me.SupportedModelsRemoveButton)
        Me.Controls.Add(Me.SupportedModelsAddButton)
        Me.Controls.Add(Me.SupportedModelsLabel)
        Me.Controls.Add(Me.ManufacturerLabel)
        Me.Controls.Add(Me.MinTemperatureTextBox)
        Me.Controls.Add(Me.SupportedControllerComboBox)
        Me.Controls.Add(Me.SupportedModelsListBox)
        Me.Controls.Add(Me.ManufacturerTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SmartIR INI Converter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ManufacturerTextBox As TextBox
    Friend WithEvents SupportedModelsListBox As ListBox
    Friend WithEvents SupportedControllerComboBox As ComboBox
    Friend WithEvents MinTemperatureTextBox As TextBox
    Friend WithEvents ManufacturerLabel As Label
    Friend WithEvents SupportedModelsLabel As Label
    Friend WithEvents SupportedModelsAddButton As Button
    Friend WithEvents SupportedModelsRemoveButton As Button
    Friend WithEvents SupportedControllerLabel As Label
    Friend WithEvents MinTemperatureLabel As Label
    Friend WithEvents MaxTemperatureLabel As Label
    Friend WithEvents MaxTemperatureTextBox As TextBox
    Friend WithEvents PrecisionLabel As Label
    Friend WithEvents PrecisionComboBox As ComboBox
    Friend WithEvents OperationModesRemoveButton As Button
    Friend WithEvents OperationModesAddButton As Button
    Friend WithEvents OperationModesLabel As Label
    Friend WithEvents OperationModesListBox As ListBox
    Friend WithEvents FanModesRemoveButton As Button
    Friend WithEvents FanModesAddButton As Button
    Friend WithEvents FanModesLabel As Label
    Friend WithEvents FanModesListBox As ListBox
    Friend WithEvents INIFileTextBox As TextBox
    Friend WithEvents INIFileLabel As Label
    Friend WithEvents INIFileButton As Button
    Friend WithEvents GenerateJSONButton As Button
End Class
