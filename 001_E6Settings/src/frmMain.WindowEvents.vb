' Event handlers for the main settings window. On load, it builds the shared and per-application
' data folder paths, creating missing folders, then loads settings and selects the starting
' section. On close, it adds up the pending changes held by the five GUI helper change lists and
' _extraChanges, and asks for confirmation before discarding them. Escape closes the form, which
' runs that same confirmation, and Shift+C lists every pending change key.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Private fields"
#End Region

#Region "Window Control"
    ''' <summary>
    ''' If _preventClose is set, closing is always cancelled. Otherwise the form closes without a
    ''' prompt when no changes are pending, and answering No keeps it open.
    ''' </summary>
    Private Sub ConfirmExitOnClose(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If _preventClose Then
            e.Cancel = True
            Exit Sub
        End If
        Dim changedSettings As Integer = 0
        changedSettings += ImageOptionGUI.ImageOptionGUI.Changes.Count
        changedSettings += OptionGUI.OptionGUI.Changes.Count
        changedSettings += PicSelectGUI.PicSelectGUI.Changes.Count
        changedSettings += TrackBarGUI.TrackBarGUI.Changes.Count
        changedSettings += OptionSliderGUI.OptionSliderGUI.Changes.Count
        changedSettings += _extraChanges.Count
        If changedSettings = 0 Then
            Exit Sub
        Else
            If MsgBox(StringDecoder.ea(2043691519) + changedSettings.ToString + StringDecoder.ea(2043691499), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub ShowChangesOnKeyPress(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Dim thispresskey As Int32 = e.KeyCode
        ' Modifier flags sit above bit 16 of KeyData, so this division leaves only them. Shift+C
        ' is &H10000 + &H43, which gives 1. Ctrl+Shift+C gives 3 and does not match.
        Dim thismodifierkey As Int32 = CInt(e.KeyData) \ &H10000

        If thispresskey = Keys.Escape Then
            ' Close raises FormClosing, so pending changes still get confirmed.
            Me.Close()
        ElseIf thispresskey = Keys.C And thismodifierkey = 1 Then
            Dim changedsettingsdetails As String
            Dim changedSettings As Integer = 0
            changedSettings += ImageOptionGUI.ImageOptionGUI.Changes.Count
            changedSettings += OptionGUI.OptionGUI.Changes.Count
            changedSettings += PicSelectGUI.PicSelectGUI.Changes.Count
            changedSettings += TrackBarGUI.TrackBarGUI.Changes.Count
            changedSettings += OptionSliderGUI.OptionSliderGUI.Changes.Count
            changedSettings += _extraChanges.Count
            ' The text opens with the same total the closing check uses. Each change list then
            ' adds one key per line. Keys from _extraChanges get an extra prefix.
            changedsettingsdetails = StringDecoder.ea(2043692638) + changedSettings.ToString + StringDecoder.ea(2043692621)
            For Each _key As String In TrackBarGUI.TrackBarGUI.Changes
                changedsettingsdetails &= _key + StringDecoder.ea(2043692621)
            Next
            For Each _key As String In PicSelectGUI.PicSelectGUI.Changes
                changedsettingsdetails &= _key + StringDecoder.ea(2043692621)
            Next
            For Each _key As String In OptionGUI.OptionGUI.Changes
                changedsettingsdetails &= _key + StringDecoder.ea(2043692621)
            Next
            For Each _key As String In ImageOptionGUI.ImageOptionGUI.Changes
                changedsettingsdetails &= _key + StringDecoder.ea(2043692621)
            Next
            For Each _key As String In OptionSliderGUI.OptionSliderGUI.Changes
                changedsettingsdetails &= _key + StringDecoder.ea(2043692621)
            Next
            For Each _key As String In _extraChanges
                changedsettingsdetails &= StringDecoder.ea(2043692661) + _key + StringDecoder.ea(2043692621)
            Next
            MsgBox(changedsettingsdetails, MsgBoxStyle.OkOnly, StringDecoder.ea(2043692652))
        End If
    End Sub
#End Region

#Region "Init Form"
    Private Sub LoadSettingsOnStartup(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _appName = StringDecoder.ea(2043692562)
        _appVersion = StringDecoder.ea(2043692556)
        lblTitle.Text = _appName.ToUpper + StringDecoder.ea(2043692592)
        _commonDataFolder = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        _commonDataFolder = Path.Combine(_commonDataFolder, StringDecoder.ea(2043692576))  ' this is our directory
        ' The shared folder is created before the application folder inside it, because MkDir
        ' makes only the last path level.
        If Dir(_commonDataFolder, FileAttribute.Directory) = String.Empty Then
            MkDir(_commonDataFolder)
        End If
        _appDataFolder = Path.Combine(_commonDataFolder, _appName)  ' this is our app dir
        If Dir(_appDataFolder, FileAttribute.Directory) = String.Empty Then
            MkDir(_appDataFolder)
        End If
        _primaryFilePath = Path.Combine(_appDataFolder, StringDecoder.ea(2043692764))
        ' The config file sits in the shared folder, not in the per-application folder.
        _configFilePath = Path.Combine(_commonDataFolder, StringDecoder.ea(2043692788))
        ' The settings XML that the gate, the lock and the activation check read.
        _settingsXmlPath = Path.Combine(_commonDataFolder, StringDecoder.ea(2043692774))
        ' All paths are assigned before loading, refreshing and selecting the starting section and
        ' menu.
        LoadSettingsOnStartup()
        RefreshFileState()
        OnSectionSelected(btnSection3, Nothing)
        OnSectionMenuClicked(button28, Nothing)
        ' The value read is lowercased before comparing, so its case does not matter. On a match,
        ' group 12 is shown and Save is disabled, and the method returns early, so _initialized
        ' keeps its previous value.
        If XmlHelper.ReadXmlText(StringDecoder.ea(2043692700), _settingsXmlPath, StringDecoder.ea(2043692708), False, True).ToLower = StringDecoder.ea(2043692712) Then
            SectionGroup12.Visible = True
            btnSave.Enabled = False
            Exit Sub
        End If
        _initialized = False
    End Sub
#End Region

End Class
