Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports Newtonsoft.Json.Linq

''' <summary>
''' Each test drives MainForm as the program shows it, through its buttons, and answers the dialogs
''' that they open as a user would.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' Sample device INI with an off section, cool and heat sections keyed fan_temperature in mixed
    ''' order over 16, 16.5 and 17, and an idle section; the tests expect only cool and heat to be
    ''' listed as operation modes and no idle entry in the written JSON.
    ''' </summary>
    Private Const Device As String = "[off]
off_command=b2ZmIQ==
[cool]
low_17=cl17
low_16=cl16
low_16.5=cl16.5
high_16=ch16
high_16.5=ch16.5
high_17=ch17
[idle]
idle_command=idle
[heat]
low_16=hl16
low_16.5=hl16.5
low_17=hl17
high_16=hh16
high_16.5=hh16.5
high_17=hh17
"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a fresh MainForm and a
    ''' fresh temporary folder, and Dispose cleans both up afterwards.
    ''' </summary>
    Private ReadOnly Form As New MainForm
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' Showing the form makes its buttons selectable, which PerformClick needs, and puts the
        ' form in Application.OpenForms.
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        ' The share tests replace the default proxy, so it is cleared here to keep later tests
        ' from routing through it.
        WebRequest.DefaultWebProxy = Nothing
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Clicks the button and answers the dialogs it opens in turn: a message box with the button
    ''' named, an input box with the text typed, a file dialog with the path typed. Returns each
    ''' message box's message, or the title of any other dialog.
    ''' </summary>
    Private Function Click(button As Button, ParamArray answers As String()) As List(Of String)
        Dim shown = New List(Of String)
        ' The main form is marked as handled up front, so the timer only picks up dialogs opened
        ' by the click.
        Dim handled = New HashSet(Of Form) From {Form}
        ' A Windows Forms timer ticks on the UI thread, and the modal dialog's message loop keeps
        ' pumping its ticks while PerformClick is blocked.
        Dim timer = New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) Not handled.Contains(f))
                If dialog Is Nothing Then Exit Sub
                handled.Add(dialog)
                ' Message boxes are recognised by a private msgbox_text field; any dialog without
                ' that field is treated as an input box or a file dialog.
                Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                shown.Add(If(message Is Nothing, dialog.Text, message.GetValue(dialog)))
                ' Once the answers run out, each further dialog is recorded and closed. With
                ' Generate("Yes"), for example, the fourth answer OK closes the success message,
                ' and a fifth dialog would be closed unanswered.
                If shown.Count > answers.Length Then
                    dialog.Close()
                ElseIf message IsNot Nothing Then
                    ' The button whose caption equals the answer is clicked; First throws if no
                    ' caption matches.
                    dialog.Controls.OfType(Of Button).First(Function(b) b.Text = answers(shown.Count - 1)).PerformClick()
                Else
                    ' An input box has one TextBox; a file dialog's file-name box is its last plain ComboBox.
                    Dim box As Control = dialog.Controls.OfType(Of TextBox).FirstOrDefault()
                    If box Is Nothing Then box = dialog.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType() Is GetType(ComboBox))
                    box.Text = answers(shown.Count - 1)
                    dialog.AcceptButton.PerformClick()
                End If
            End Sub
        timer.Start()
        ' PerformClick returns only after the handler and every modal dialog it opened have
        ' finished, so shown is complete by the time it is returned.
        button.PerformClick()
        timer.Dispose()
        Return shown
    End Function

    Private Function OpenIni(text As String) As List(Of String)
        Dim ini = Path.Combine(Folder, "device.ini")
        File.WriteAllText(ini, text)
        ' The file dialog is answered with the INI path.
        Return Click(Form.INIFileButton, ini)
    End Function

    ''' <summary>Opens the INI, the device's by default, fills in what a user must, and generates with precision 0.5.</summary>
    Private Function Generate(share As String, Optional ini As String = Device) As List(Of String)
        OpenIni(ini)
        Form.ManufacturerTextBox.Text = "Acme"
        Click(Form.SupportedModelsAddButton, "A1")
        ' Index 1 selects 0.5 from the items 0.1, 0.5 and 1.
        Form.PrecisionComboBox.SelectedIndex = 1
        ' Answers in order: OK on the numeric-name reminder, 1000.json in the save dialog, the
        ' share choice, then OK on the final message.
        Return Click(Form.GenerateJSONButton, "OK", Path.Combine(Folder, "1000.json"), share, "OK")
    End Function

    <Fact>
    Public Sub StartShowsTheDefaults()
        Assert.Equal("Broadlink", Form.SupportedControllerComboBox.Text)
        Assert.Equal({0.1, 0.5, 1}, Form.PrecisionComboBox.Items.Cast(Of Object))
        Assert.Equal("1", Form.PrecisionComboBox.Text)
    End Sub

    <Fact>
    Public Sub OpeningAnIniFillsTheModesAndTemperatures()
        Form.ManufacturerTextBox.Text = "Acme"
        Form.SupportedModelsListBox.Items.Add("A1")

        ' Opening an INI shows only the file dialog.
        Assert.Equal({"Select an INI File"}, OpenIni(Device))

        Assert.Equal(Path.Combine(Folder, "device.ini"), Form.INIFileTextBox.Text)
        ' Fan modes follow the order in which their key prefixes first appear: low, then high.
        Assert.Equal({"cool", "heat"}, Form.OperationModesListBox.Items.Cast(Of String))
        Assert.Equal({"low", "high"}, Form.FanModesListBox.Items.Cast(Of String))
        ' The lowest and highest temperatures among 16, 16.5 and 17 become the limits 16 and 17.
        Assert.Equal("16", Form.MinTemperatureTextBox.Text)
        Assert.Equal("17", Form.MaxTemperatureTextBox.Text)
        ' Loading an INI clears the manufacturer and models that were entered before.
        Assert.Equal("", Form.ManufacturerTextBox.Text)
        Assert.Empty(Form.SupportedModelsListBox.Items)
    End Sub

    <Fact>
    Public Sub AnIniKeyWithoutATemperatureIsReported()
        ' The key has nothing numeric after its underscore, so reading fails with a message and
        ' the form stays open.
        Dim shown = OpenIni("[cool]" & vbLf & "low_warm=x" & vbLf)

        Assert.Equal({"Select an INI File", "Error reading INI file. Make sure it doesn't contain any comments"}, shown)
        Assert.True(Form.Visible)
    End Sub

    <Fact>
    Public Sub ModelsAreAddedByNameAndRemovedWhenSelected()
        Click(Form.SupportedModelsAddButton, "A1")
        ' A blank name adds nothing to the list.
        Click(Form.SupportedModelsAddButton, " ")
        Click(Form.SupportedModelsAddButton, "B2")
        Assert.Equal({"A1", "B2"}, Form.SupportedModelsListBox.Items.Cast(Of String))

        Form.SupportedModelsListBox.SelectedIndex = 0
        Click(Form.SupportedModelsRemoveButton)
        Assert.Equal({"B2"}, Form.SupportedModelsListBox.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub GenerateWritesTheDeviceFile()
        Dim shown = Generate("No")

        ' Choosing No ends after the share question, so no completion message appears.
        Assert.Equal({"REMINDER: Use only numbers for the file name!", "Save JSON File",
                      "Would you like to share your file? By pressing YES your file will be submitted automatically for review."}, shown)
        ' off becomes a plain string, and each mode maps fan mode to temperature to command, with
        ' the temperatures written as string keys.
        Dim expected = JObject.Parse("{manufacturer: 'Acme', supportedModels: ['A1'], supportedController: 'Broadlink',
            commandsEncoding: 'Base64', minTemperature: 16.0, maxTemperature: 17.0, precision: 0.5,
            operationModes: ['cool', 'heat'], fanModes: ['low', 'high'], commands: {off: 'b2ZmIQ==',
            cool: {low: {'16': 'cl16', '16.5': 'cl16.5', '17': 'cl17'}, high: {'16': 'ch16', '16.5': 'ch16.5', '17': 'ch17'}},
            heat: {low: {'16': 'hl16', '16.5': 'hl16.5', '17': 'hl17'}, high: {'16': 'hh16', '16.5': 'hh16.5', '17': 'hh17'}}}}")
        Dim written = JObject.Parse(File.ReadAllText(Path.Combine(Folder, "1000.json")))
        Assert.True(JToken.DeepEquals(expected, written), written.ToString())

        ' Section names are matched whatever their case; the modes are written in lower case.
        File.Delete(Path.Combine(Folder, "1000.json"))
        ' The output file was deleted just before, so this run writes a new 1000.json rather than
        ' leaving the previous one in place.
        Generate("No", Device.Replace("[off]", "[OFF]").Replace("[cool]", "[Cool]"))
        written = JObject.Parse(File.ReadAllText(Path.Combine(Folder, "1000.json")))
        Assert.True(JToken.DeepEquals(expected, written), written.ToString())
    End Sub

    <Fact>
    Public Sub GenerateNeedsAManufacturerAndAModel()
        OpenIni(Device)
        Assert.Equal({"Manufacturer field cannot be empty"}, Click(Form.GenerateJSONButton, "OK"))

        Form.ManufacturerTextBox.Text = "Acme"
        Assert.Equal({"Supported models field cannot be empty"}, Click(Form.GenerateJSONButton, "OK"))
        ' A failed validation returns before the save dialog, so the folder still holds only the
        ' INI.
        Assert.Equal({Path.Combine(Folder, "device.ini")}, Directory.GetFiles(Folder))
    End Sub

    <Fact>
    Public Sub ShareUploadsTheSavedFile()
        Dim port = FreePort()
        Dim received = Directory.CreateDirectory(Path.Combine(Folder, "received")).FullName
        ' The upload server runs on a background thread so that it cannot keep the test process
        ' alive.
        Dim server = New Thread(Sub() UploadServer.UploadServer.Main({port.ToString(), received})) With {.IsBackground = True}
        server.Start()
        ' The proxy sends the upload request to the local server, which accepts any host name.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", port)
        ' The pause gives the listener time to start before the upload is sent.
        Thread.Sleep(1000)

        Dim shown = Generate("Yes")

        Assert.Equal("The file has been successfully submitted. Thank you!", shown.Last())
        ' The received bytes must equal the saved file byte for byte.
        Assert.Equal(File.ReadAllBytes(Path.Combine(Folder, "1000.json")), File.ReadAllBytes(Path.Combine(received, "1000.json")))
    End Sub

    <Fact>
    Public Sub AFailedShareOnlyWarns()
        ' Nothing listens on this port, so the upload fails after the file has already been saved.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", FreePort())

        Dim shown = Generate("Yes")

        Assert.Equal("There was an error submitting the file. However, has been successfully converted.", shown.Last())
        Assert.True(File.Exists(Path.Combine(Folder, "1000.json")))
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the operating system choose an unused port, which is read back and then
        ' released.
        Dim probe = New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function
End Class
