Imports System.Reflection
Imports E6Settings

''' <summary>
''' The jobs of frmMain, run as the program runs them, on the settings files in the common folder.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' These paths are built the same way as in the form's load handler, from the common
    ''' application data folder and the same decoded names, so the tests read and write the very
    ''' files the form loads.
    ''' </summary>
    Private Shared ReadOnly Common As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), StringDecoder.ea(2043692576))
    Private Shared ReadOnly ConfigFile As String = Path.Combine(Common, StringDecoder.ea(2043692788))
    Private Shared ReadOnly SettingsXml As String = Path.Combine(Common, StringDecoder.ea(2043692774))
    Private _form As frmMain

    Public Sub New()
        ' xUnit makes a new instance for each test, so this runs before every test and deletes the
        ' config INI, the settings XML and the primary file in the app folder; each test then
        ' starts with no stored values, no lock value and no gate attribute.
        For Each file In {ConfigFile, SettingsXml, Path.Combine(Common, StringDecoder.ea(2043692562), StringDecoder.ea(2043692764))}
            If IO.File.Exists(file) Then IO.File.Delete(file)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Changes is reached through the type, so it outlives any one form; clearing it stops a
        ' slider moved in one test from counting in the next test's totals and dialogs.
        TrackBarGUI.TrackBarGUI.Changes.Clear()
        _form?.Dispose()
    End Sub

    Private Function Open() As frmMain
        ' The earlier form is disposed first, so a test that opens twice, as the save test does to
        ' mimic a restart, leaves one main form for Answer to skip.
        _form?.Dispose()
        _form = New frmMain()
        ' Show raises Load and so runs LoadSettingsOnStartup; DoEvents then lets the queued
        ' messages run before the test inspects the form.
        _form.Show()
        Application.DoEvents()
        Return _form
    End Function

    Private Shared Function Slider(ByVal control As TrackBarGUI.TrackBarGUI) As TrackBar
        ' The panel's children are read by index: 0 is the TrackBar, 1 the caption checked in the
        ' load test, and 2 the value text read by Shown.
        Return CType(control.Controls(0), TrackBar)
    End Function

    Private Shared Function Shown(ByVal control As TrackBarGUI.TrackBarGUI) As String
        Return control.Controls(2).Text
    End Function

    Private Sub Raise(ByVal handler As String, ByVal e As EventArgs)
        ' OnKeyDown and OnActivated are protected members of Form, so they are called through
        ' reflection; this raises the same events a real key press or activation would.
        GetType(Form).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(_form, {e})
    End Sub

    ''' <summary>
    ''' Runs the action, answers the modal dialog that it opens from a timer on this thread and
    ''' returns the dialog's caption and text (Mono's message box keeps its text in msgbox_text).
    ''' </summary>
    Private Function Answer(ByVal result As DialogResult, ByVal action As Action) As String
        Dim seen As String = Nothing
        ' The WinForms timer ticks on this thread, and the modal dialog's message loop keeps ticks
        ' running while action blocks; after 100 ms the tick finds every open form except the main
        ' one.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' ToList copies the forms first, because answering a dialog closes it and changes
                ' OpenForms during the loop.
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot _form).ToList()
                    seen = dialog.Text & "|" & dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                    timer.Stop()
                    dialog.DialogResult = result
                Next
            End Sub
        timer.Start()
        action()
        ' If the action never opened a dialog, seen stays Nothing and the caller's assertion
        ' fails.
        timer.Dispose()
        Return seen
    End Function

    <Fact>
    Public Sub LoadBindsEverySliderToItsRangeAndCaption()
        Dim form = Open()
        Dim found As New List(Of Control)
        AppUtils.CollectOptionControls(form, found, True)
        Assert.Equal(85, found.Count)
        Assert.All(found, Sub(control) Assert.StartsWith("_", control.Controls(1).Text))
        Assert.Equal({-25, 25}, {Slider(form.nud_show).Minimum, Slider(form.nud_show).Maximum})
        Assert.Equal({0, 300}, {Slider(form.FormControl18).Minimum, Slider(form.FormControl18).Maximum})
        Assert.Equal(StringDecoder.ea(2043693027), form.nud_show.Controls(1).Text)
        Assert.Equal(StringDecoder.ea(2043692562).ToUpper & StringDecoder.ea(2043692592), form.lblTitle.Text)
        Assert.True(form._splitContainer01.Visible)
        ' With no settings XML, load leaves the gated slider disabled, keeps the lock notice
        ' hidden and Save enabled.
        Assert.False(form.nud_cn.Enabled)
        Assert.False(form.SectionGroup12.Visible)
        Assert.True(form.btnSave.Enabled)
    End Sub

    <Fact>
    Public Sub MenuButtonBringsItsGroupIntoView()
        Dim form = Open()
        Dim panel = form._splitContainer01.Panel2
        ' Before the click the group lies outside Panel2's visible area; the menu button scrolls
        ' it into view.
        Assert.False(panel.ClientRectangle.Contains(form._groupBox13.Bounds))
        form._button11.PerformClick()
        Assert.True(panel.ClientRectangle.Contains(form._groupBox13.Bounds))
    End Sub

    <Fact>
    Public Sub SectionButtonShowsItsPage()
        Dim form = Open()
        ' The section button starts disabled, and PerformClick does nothing on a disabled button.
        form.btnSection1.Enabled = True
        form.btnSection1.PerformClick()
        Assert.True(form.grpSection1.Visible)
        Assert.False(form._splitContainer01.Visible)
    End Sub

    <Fact>
    Public Sub MovedSliderIsOnePendingChange()
        Dim form = Open()
        Slider(form.nud_show).Value = 7
        Slider(form.nud_show).Value = 8
        ' Two moves of one slider leave a single entry, so Changes holds one item per setting,
        ' made of the file name, the section in brackets, then the key.
        Assert.Equal({StringDecoder.ea(2043692788) & " [" & StringDecoder.ea(2043692947) & "] " & StringDecoder.ea(2043697878)}, TrackBarGUI.TrackBarGUI.Changes)
    End Sub

    <Fact>
    Public Sub SaveWritesThePendingValueAndARestartShowsIt()
        Dim form = Open()
        Slider(form.nud_show).Value = 7
        form.btnSave.PerformClick()
        Assert.Empty(TrackBarGUI.TrackBarGUI.Changes)
        ' Save clears the pending list and writes the value to the config INI; reopening the form
        ' loads it back from that file.
        Assert.Equal("7", AppUtils.ReadIniValue(StringDecoder.ea(2043692947), StringDecoder.ea(2043697878), "", ConfigFile))
        Assert.Equal("7", Shown(Open().nud_show))
    End Sub

    <Fact>
    Public Sub ShiftCListsThePendingChanges()
        Dim form = Open()
        Slider(form.nud_show).Value = 7
        ' KeyData is Shift (&H10000) Or C (&H43) = &H10043, and &H10043 \ &H10000 = 1, so the
        ' handler's Shift+C branch runs.
        Dim dialog = Answer(DialogResult.OK, Sub() Raise("OnKeyDown", New KeyEventArgs(Keys.Shift Or Keys.C)))
        ' The expected text follows the handler's build order: caption, then header, count 1,
        ' separator, the one pending key and its separator.
        Assert.Equal(StringDecoder.ea(2043692652) & "|" & StringDecoder.ea(2043692638) & "1" & StringDecoder.ea(2043692621) & TrackBarGUI.TrackBarGUI.Changes(0) & StringDecoder.ea(2043692621), dialog)
    End Sub

    <Fact>
    Public Sub ClosingWithPendingChangesAsksAndNoKeepsTheWindow()
        Dim form = Open()
        Slider(form.nud_show).Value = 7
        ' Answering No sets e.Cancel in the closing handler, so the form stays open.
        Dim dialog = Answer(DialogResult.No, Sub() form.Close())
        Assert.Contains(StringDecoder.ea(2043691519) & "1" & StringDecoder.ea(2043691499), dialog)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub ActivationAfterAFileChangedAsksAndYesReloads()
        Dim form = Open()
        AppUtils.WriteIniValue(StringDecoder.ea(2043692947), StringDecoder.ea(2043697878), "9", ConfigFile)
        ' The write time is moved a minute ahead so it differs from the file the form saw at load;
        ' answering Yes then reloads it and the slider shows 9.
        IO.File.SetLastWriteTime(ConfigFile, DateTime.Now.AddMinutes(1))
        Dim dialog = Answer(DialogResult.Yes, Sub() Raise("OnActivated", EventArgs.Empty))
        Assert.StartsWith(StringDecoder.ea(2043691459) & "|", dialog)
        Assert.Equal("9", Shown(form.nud_show))
    End Sub

    <Fact>
    Public Sub LockValueDisablesSaveAndShowsTheNotice()
        ' The root element holds the text the load handler compares after lowercasing, so load
        ' shows the notice and disables Save.
        IO.File.WriteAllText(SettingsXml, "<_2043692700>_2043692712</_2043692700>")
        Dim form = Open()
        Assert.True(form.SectionGroup12.Visible)
        Assert.False(form.btnSave.Enabled)
    End Sub

    <Fact>
    Public Sub GateAttributeEnablesTheCnSliders()
        ' The gate is an attribute on a root element; when it is present, both cn sliders start
        ' enabled.
        IO.File.WriteAllText(SettingsXml, "<_2043692840 _2043692836=""_2043693055"" />")
        Dim form = Open()
        Assert.True(form.nud_cn.Enabled)
        Assert.True(form.nud19_cn.Enabled)
    End Sub
End Class
