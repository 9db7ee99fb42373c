' A Windows form turns an INI file of infrared command codes into a JSON commands file, and can
' upload the result. Loading an INI fills the mode lists and the temperature range from its
' section and key names. The user can then edit those fields. Generating builds a JSON skeleton
' from the fields and reads the INI again to fill in every code. Generating depends on the INI
' path chosen earlier, so loading must come first, and the file must still exist.
Imports IniParser
Imports IniParser.Model
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net

Public Class MainForm

    ''' <summary>
    ''' Sets the defaults: the single controller choice and a precision of 1 (index 2). Generation
    ''' later reads both back as text.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SupportedControllerComboBox.Items.Add("Broadlink")
        PrecisionComboBox.Items.AddRange(New Object() {0.1, 0.5, 1})

        SupportedControllerComboBox.SelectedIndex = 0
        PrecisionComboBox.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Parses the chosen INI and rebuilds the mode lists and the temperature range from its
    ''' structure, not from stored values.
    ''' </summary>
    Private Sub INIFileButton_Click(sender As Object, e As EventArgs) Handles INIFileButton.Click
        Dim ofd = New OpenFileDialog With {.Filter = "INI Files|*.ini", .Title = "Select an INI File"}

        If ofd.ShowDialog() = DialogResult.OK Then
            INIFileTextBox.Text = ofd.FileName

            Try
                ' Wrapping the parsed data makes section and key lookups ignore case, so the
                ' lowered names used later still find their sections.
                Dim data = New IniDataCaseInsensitive(New FileIniDataParser().ReadFile(INIFileTextBox.Text))

                'Clear include controls
                ManufacturerTextBox.Text = Nothing
                ' Supported models are cleared along with the rest, so any manual entries are lost
                ' when a file is loaded.
                SupportedModelsListBox.Items.Clear()
                MinTemperatureTextBox.Text = Nothing
                MaxTemperatureTextBox.Text = Nothing
                OperationModesListBox.Items.Clear()
                FanModesListBox.Items.Clear()

                'Iterate all sections to find supported operation modes
                For Each section In data.Sections
                    Dim mode = section.SectionName.ToLower
                    ' Every section except "off" and "idle" counts as an operation mode. For
                    ' example, sections off, cool, heat give the modes cool and heat.
                    If mode <> "off" And mode <> "idle" Then
                        OperationModesListBox.Items.Add(mode)
                    End If
                Next

                'Check if any operation modes found
                If OperationModesListBox.Items.Count > 0 Then
                    ' Only the first mode's keys are read, on the assumption that every mode
                    ' section uses the same fan/temperature key set.
                    Dim modeKeysCollection = data.Sections(OperationModesListBox.Items(0))
                    Dim modeKeys = New List(Of String)
                    Dim fanModeKeys = New List(Of String)

                    'Add keys to a list
                    For Each key In modeKeysCollection
                        ' Keys look like "fan_temperature". For example, low_16, low_17 and
                        ' high_16 give the fan modes low and high. A key without an underscore
                        ' makes index 1 fail below, which lands in the catch.
                        modeKeys.Add(key.KeyName)

                        'Split key name and extract fan mode only
                        fanModeKeys.Add(key.KeyName.Split("_"c)(0))
                    Next

                    For Each fanMode In fanModeKeys.Distinct
                        FanModesListBox.Items.Add(fanMode)
                    Next

                    'Check if any fan modes found
                    If FanModesListBox.Items.Count > 0 Then
                        ' The trailing underscore keeps "low" from matching keys of a fan named
                        ' "lowest".
                        Dim fanModeName = String.Format("{0}_", FanModesListBox.Items(0))
                        Dim results = modeKeys.FindAll(Function(x) x.Contains(fanModeName))
                        Dim temperatures = New List(Of Double)
                        For Each res As String In results
                            ' The text after the underscore is converted implicitly to Double.
                            ' With low_16 and low_17 this gives a minimum of 16 and a maximum of
                            ' 17.
                            temperatures.Add(res.Split("_"c)(1))
                        Next
                        MinTemperatureTextBox.Text = temperatures.Min
                        MaxTemperatureTextBox.Text = temperatures.Max
                    End If
                End If
            Catch ex As Exception
                ' Any failure lands here, including bad numbers or missing sections, not only
                ' comments in the file.
                MsgBox("Error reading INI file. Make sure it doesn't contain any comments", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub SupportedModelsAddButton_Click(sender As Object, e As EventArgs) Handles SupportedModelsAddButton.Click
        Dim input As String = InputBox("Enter model name", Me.Text)
        ' Blank or whitespace input is ignored, but duplicates are accepted.
        If Not String.IsNullOrWhiteSpace(input) Then
            SupportedModelsListBox.Items.Add(input)
        End If
    End Sub

    Private Sub SupportedModelsRemoveButton_Click(sender As Object, e As EventArgs) Handles SupportedModelsRemoveButton.Click
        SupportedModelsListBox.Items.Remove(SupportedModelsListBox.SelectedItem)
    End Sub

    Private Sub OperationModesAddButton_Click(sender As Object, e As EventArgs) Handles OperationModesAddButton.Click
        Dim input As String = InputBox("Enter operation mode", Me.Text)
        If Not String.IsNullOrWhiteSpace(input) Then
            ' A duplicate mode, or one named "off", later makes the dictionary Add in generation
            ' throw. It is then reported as a generic JSON error.
            OperationModesListBox.Items.Add(input)
        End If
    End Sub

    Private Sub OperationModesRemoveButton_Click(sender As Object, e As EventArgs) Handles OperationModesRemoveButton.Click
        OperationModesListBox.Items.Remove(OperationModesListBox.SelectedItem)
    End Sub

    Private Sub FanModesAddButton_Click(sender As Object, e As EventArgs) Handles FanModesAddButton.Click
        Dim input As String = InputBox("Enter fan mode", Me.Text)
        If Not String.IsNullOrWhiteSpace(input) Then
            ' A duplicate fan mode makes fans.Add throw during generation.
            FanModesListBox.Items.Add(input)
        End If
    End Sub

    Private Sub FanModesRemoveButton_Click(sender As Object, e As EventArgs) Handles FanModesRemoveButton.Click
        FanModesListBox.Items.Remove(FanModesListBox.SelectedItem)
    End Sub

    Private Sub GenerateJSONButton_Click(sender As Object, e As EventArgs) Handles GenerateJSONButton.Click

        'Make sure at least [manufacturer] and [supportedModels] are not empty
        If String.IsNullOrEmpty(ManufacturerTextBox.Text) Then
            MessageBox.Show("Manufacturer field cannot be empty", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If SupportedModelsListBox.Items.Count = 0 Then
            MessageBox.Show("Supported models field cannot be empty", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Non-numeric temperature or precision text, a missing INI path and duplicate modes all
        ' end in the catch below.
        Try
            'Create commands with "off" key only
            Dim newJSON = New JsonModel With {
            .manufacturer = ManufacturerTextBox.Text,
            .supportedModels = SupportedModelsListBox.Items.OfType(Of String).ToArray,
            .supportedController = SupportedControllerComboBox.Text,
            .commandsEncoding = "Base64",
            .minTemperature = MinTemperatureTextBox.Text,
            .maxTemperature = MaxTemperatureTextBox.Text,
            .precision = PrecisionComboBox.Text,
            .operationModes = OperationModesListBox.Items.OfType(Of String).ToArray,
            .fanModes = FanModesListBox.Items.OfType(Of String).ToArray
            }

            'Create temperature JObjects for each fan mode
            Dim temps = New JObject
            Dim temperatures = New List(Of Double)
            ' The loop walks from the minimum to the maximum in precision steps. For example, 16
            ' to 18 with a step of 0.5 gives 16, 16.5, 17, 17.5 and 18. Rounding to one decimal
            ' removes drift from adding 0.1 repeatedly.
            For temp = CDbl(MinTemperatureTextBox.Text) To CDbl(MaxTemperatureTextBox.Text) Step CDbl(PrecisionComboBox.Text)
                Dim celsius = Math.Round(temp, 1)
                ' The list keeps the exact values used as JSON keys, so the fill loop below writes
                ' to the same property names.
                temperatures.Add(celsius)
                temps.Add(celsius, Nothing)
            Next

            'Create fan modes JObjects for each operation mode
            Dim fans = New JObject
            For Each fan In FanModesListBox.Items
                ' Each fan gets a null slot for every temperature.
                fans.Add(fan, temps)
            Next

            'Create operation modes Dictionary
            Dim modes = New Dictionary(Of String, JObject) From {
                {"off", Nothing}
            }
            For Each mode In OperationModesListBox.Items
                modes.Add(mode, fans)
            Next

            ' The same fans object sits under every mode. Serializing and parsing back gives each
            ' mode its own copy, so the writes below change only one mode.
            newJSON.commands = modes

            'Generate JSON string
            Dim jsonFile = JsonConvert.SerializeObject(newJSON)

            'Create JObject from JSON string
            Dim newObject As JObject = JObject.Parse(jsonFile)

            'Get INI data again
            Dim data = New IniDataCaseInsensitive(New FileIniDataParser().ReadFile(INIFileTextBox.Text))

            'Add the TURN OFF for ALL commands
            'This needs to be done first
            newObject("commands")("off") = data.Sections("off")("off_command")

            'Iterate all sections from INI file
            For Each mode In OperationModesListBox.Items
                ' Each code comes from the section named after the mode and the key
                ' "fan_temperature". For example, mode cool, fan low and 16.5 read cool/low_16.5.
                ' A missing key leaves null in the JSON.
                For Each fan In FanModesListBox.Items
                    For Each temperature In temperatures
                        Dim command As String = data.Sections(mode)(String.Format("{0}_{1}", fan, temperature))
                        ' ToString on the Double produces the same property name that was created
                        ' when the temperature keys were added.
                        newObject("commands")(mode)(fan)(temperature.ToString) = command
                    Next
                Next
            Next

            'Generate JSON string (formatted this time)
            jsonFile = JsonConvert.SerializeObject(newObject, Formatting.Indented)

            ' This is only a reminder, and the chosen name is not checked.
            MessageBox.Show("REMINDER: Use only numbers for the file name!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

            'Save JSON to file
            Dim jsonSave = New SaveFileDialog With {.Filter = "JSON|*.json", .Title = "Save JSON File"}
            jsonSave.ShowDialog()
            ' When the dialog is cancelled, FileName is empty and nothing is written or shared.
            If Not String.IsNullOrWhiteSpace(jsonSave.FileName) Then
                ' The indented JSON is written, replacing any existing file.
                System.IO.File.WriteAllText(jsonSave.FileName, jsonFile)

                If MessageBox.Show("Would you like to share your file? By pressing YES your file will be submitted automatically for review.", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Only a saved file is offered for upload.
                    SubmitFile(jsonSave.FileName)
                End If
            End If
        Catch ex As Exception
            MsgBox("Error creating JSON file", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the saved file with WebClient.UploadFile. Any network or server failure only shows a
    ''' warning, because the local file is already written.
    ''' </summary>
    Private Sub SubmitFile(fileName As String)
        Try
            Using webClient As New WebClient
                webClient.UploadFile("http://www.uploads.example/SmartIR/scripts/upload_commands_file.php", fileName)
                MessageBox.Show("The file has been successfully submitted. Thank you!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        Catch ex As Exception
            MessageBox.Show("There was an error submitting the file. However, has been successfully converted.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
