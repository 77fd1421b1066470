' Hosts a settings window whose many slider controls sit in group boxes across several pages. The
' Save button asks each slider to save, then reloads every slider, empties the shared change lists
' and records the last-write times of three files. Those write times are the state this form keeps
' between saves. Section buttons show one page at a time through the control held in each button's
' Tag, and menu buttons scroll a group box into view in the right-hand panel.
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Variables "
    Private _trackBar56 As TrackBarGUI.TrackBarGUI
    Private _trackBar57 As TrackBarGUI.TrackBarGUI
    Private _trackBar58 As TrackBarGUI.TrackBarGUI
    Private _groupBox23 As System.Windows.Forms.GroupBox
    Private _button40 As System.Windows.Forms.Button
    Private _trackBar59 As TrackBarGUI.TrackBarGUI
    Private _trackBar60 As TrackBarGUI.TrackBarGUI
    Private _trackBar61 As TrackBarGUI.TrackBarGUI
    Private _trackBar62 As TrackBarGUI.TrackBarGUI
    Private _groupBox24 As System.Windows.Forms.GroupBox
    Private _button41 As System.Windows.Forms.Button
    Private _trackBar63 As TrackBarGUI.TrackBarGUI
    Private _trackBar64 As TrackBarGUI.TrackBarGUI
    Private _trackBar65 As TrackBarGUI.TrackBarGUI
    Private _trackBar66 As TrackBarGUI.TrackBarGUI
    Private _groupBox25 As System.Windows.Forms.GroupBox
    Private _button42 As System.Windows.Forms.Button
    Private _trackBar67 As TrackBarGUI.TrackBarGUI
    Private _trackBar68 As TrackBarGUI.TrackBarGUI
    Private _trackBar69 As TrackBarGUI.TrackBarGUI
    Private _trackBar70 As TrackBarGUI.TrackBarGUI
    Private _groupBox26 As System.Windows.Forms.GroupBox
    Private _button43 As System.Windows.Forms.Button
    Private _trackBar71 As TrackBarGUI.TrackBarGUI
    Private _trackBar72 As TrackBarGUI.TrackBarGUI
    Private _trackBar73 As TrackBarGUI.TrackBarGUI
    Private _trackBar74 As TrackBarGUI.TrackBarGUI
    Private _groupBox27 As System.Windows.Forms.GroupBox
    Private _button44 As System.Windows.Forms.Button
    Private _trackBar75 As TrackBarGUI.TrackBarGUI
    Private _trackBar76 As TrackBarGUI.TrackBarGUI
    Private _trackBar77 As TrackBarGUI.TrackBarGUI
    Private _trackBar78 As TrackBarGUI.TrackBarGUI
    Private _groupBox28 As System.Windows.Forms.GroupBox
    Private _button45 As System.Windows.Forms.Button
    Private _trackBar79 As TrackBarGUI.TrackBarGUI
    Private _trackBar80 As TrackBarGUI.TrackBarGUI
    Private _trackBar81 As TrackBarGUI.TrackBarGUI
    Private _trackBar82 As TrackBarGUI.TrackBarGUI
    Private _groupBox29 As System.Windows.Forms.GroupBox
    Private _button46 As System.Windows.Forms.Button
    Private _trackBar83 As TrackBarGUI.TrackBarGUI
    Private _trackBar84 As TrackBarGUI.TrackBarGUI
    Private _trackBar85 As TrackBarGUI.TrackBarGUI
    Private _trackBar86 As TrackBarGUI.TrackBarGUI
    Private _groupBox30 As System.Windows.Forms.GroupBox
    Private _button47 As System.Windows.Forms.Button
    Private _trackBar87 As TrackBarGUI.TrackBarGUI
    Private _trackBar88 As TrackBarGUI.TrackBarGUI
    Private _trackBar89 As TrackBarGUI.TrackBarGUI
    Private _trackBar90 As TrackBarGUI.TrackBarGUI
    Private _groupBox31 As System.Windows.Forms.GroupBox
    Private _trackBar91 As TrackBarGUI.TrackBarGUI
    Private _trackBar92 As TrackBarGUI.TrackBarGUI
    Private _trackBar93 As TrackBarGUI.TrackBarGUI
    Private _label13 As System.Windows.Forms.Label
    Private _trackBar94 As TrackBarGUI.TrackBarGUI
    Private _label14 As System.Windows.Forms.Label
    Private _button48 As System.Windows.Forms.Button
    Private _groupBox32 As System.Windows.Forms.GroupBox
    Private _trackBar95 As TrackBarGUI.TrackBarGUI
    Private _label15 As System.Windows.Forms.Label
    Private _trackBar96 As TrackBarGUI.TrackBarGUI
    Private _trackBar97 As TrackBarGUI.TrackBarGUI
    Private _trackBar98 As TrackBarGUI.TrackBarGUI
    Private _trackBar99 As TrackBarGUI.TrackBarGUI
    Private _trackBar100 As TrackBarGUI.TrackBarGUI
    Private _groupBox33 As System.Windows.Forms.GroupBox
    Private _button49 As System.Windows.Forms.Button
    Private _trackBar101 As TrackBarGUI.TrackBarGUI
    Private _groupBox34 As System.Windows.Forms.GroupBox
    Private _label16 As System.Windows.Forms.Label
    Private _initialized As Boolean = True
    ''' <summary>
    ''' Read only by StoreWriteTimes here. File.GetLastWriteTime throws on a null path, so this must
    ''' be set before the first save or refresh.
    ''' </summary>
    Private _primaryFilePath As String
    Private _appName As String
    Private _appVersion As String
    Private _appDataFolder As String
    Private _commonDataFolder As String
    Private _savedText06 As String
    Private _primaryLastWrite As DateTime
    ''' <summary>
    ''' Emptied together with the shared Changes lists of the option control types, so it tracks
    ''' pending edits for this form alone.
    ''' </summary>
    Private _extraChanges As New List(Of String)
    Private _invalidFields As New List(Of String)
    Private _preventClose As Boolean
    Private _flag02 As Boolean
    Private _configFilePath As String
    Private _settingsXmlPath As String = ""
    ''' <summary>
    ''' Both hold DateTime.MinValue until assigned, the same as the last-write field above.
    ''' </summary>
    Private _configLastWrite As DateTime
    Private _settingsLastWrite As DateTime
    Private _checkingFiles As Boolean
#End Region

#Region " Methods "
    ''' <summary>
    ''' InitializeComponent must finish before any handler runs, because every handler reads
    ''' controls or their Tag values that it creates.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Disposes the component container only for an explicit Dispose call. Finally makes sure the
    ''' base form is disposed even if the container throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads every option control from its file, clears the pending changes and stores the write
    ''' times that CheckFilesChanged compares.
    ''' </summary>
    Private Sub RefreshFileState()
        ' Each slider reloads first. The lists are cleared afterwards, so the form ends up with no
        ' pending changes whatever the reloads recorded.
        For Each slider In OptionSliders()
            slider.ReloadINI()
        Next
        ' These Changes members are reached through type names, so they are Shared. Clearing them
        ' empties the lists for every control of those types in the process, not just this form's.
        ImageOptionGUI.ImageOptionGUI.Changes.Clear()
        OptionGUI.OptionGUI.Changes.Clear()
        PicSelectGUI.PicSelectGUI.Changes.Clear()
        TrackBarGUI.TrackBarGUI.Changes.Clear()
        OptionSliderGUI.OptionSliderGUI.Changes.Clear()
        _extraChanges.Clear()
        ' Runs last, so the stored times come after any writes made by a save just before.
        StoreWriteTimes()
    End Sub

    Private Sub StoreWriteTimes()
        ' For a path with no file, GetLastWriteTime returns a fixed early date rather than
        ' throwing. A missing file therefore still stores a value different from
        ' DateTime.MinValue.
        _primaryLastWrite = System.IO.File.GetLastWriteTime(_primaryFilePath)
        _configLastWrite = System.IO.File.GetLastWriteTime(_configFilePath)
        _settingsLastWrite = System.IO.File.GetLastWriteTime(_settingsXmlPath)
    End Sub

    ''' <summary>
    ''' Builds a fresh list on each call by walking the form from Me, so controls added later are
    ''' picked up. OfType drops every collected control that is not a TrackBarGUI.
    ''' </summary>
    Private Function OptionSliders() As IEnumerable(Of TrackBarGUI.TrackBarGUI)
        Dim found As New List(Of Control)
        AppUtils.CollectOptionControls(Me, found, True)
        Return found.OfType(Of TrackBarGUI.TrackBarGUI)()
    End Function

    ''' <summary>
    ''' The Save button: writes every pending value to its file, then reloads.
    ''' </summary>
    Private Sub SaveChanges(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' Saves every slider before the refresh. The reload then reads back the values just
        ' written, and the stored write times include this save's own writes.
        For Each slider In OptionSliders()
            slider.SaveINI()
        Next
        RefreshFileState()
    End Sub

    ''' <summary>
    ''' Shows the page of the section button clicked and hides the other pages.
    ''' </summary>
    Private Sub OnSectionSelected(ByVal sender As Object, ByVal e As EventArgs) Handles btnSection1.Click, btnSection2.Click, btnSection3.Click, btnSection4.Click, btnSection5.Click
        ' Walks every control in tlpSections, not only the five buttons, so each one needs a
        ' Control in its Tag. A Tag of Nothing makes the Visible access throw, and a non-Control
        ' Tag fails the cast. Example: clicking btnSection2 makes its tagged page visible and
        ' hides the pages of the other four.
        For Each button As Control In tlpSections.Controls
            CType(button.Tag, Control).Visible = button Is sender
        Next
    End Sub

    ''' <summary>
    ''' Brings the group box of the menu button clicked into view.
    ''' </summary>
    Private Sub OnSectionMenuClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Has no Handles clause, so it runs only for buttons attached with AddHandler. sender is
        ' an Object, so sender.Tag is resolved by late binding at run time. The Tag must be a
        ' Control inside Panel2.
        _splitContainer01.Panel2.ScrollControlIntoView(CType(sender.Tag, Control))
    End Sub
#End Region

#Region " Form Component Designers "

    ''' <summary>
    ''' Disposed by Dispose when it is not Nothing.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

#End Region

End Class
