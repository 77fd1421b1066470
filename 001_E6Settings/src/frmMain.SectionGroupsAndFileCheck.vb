' Declares the form's event-bound controls (group boxes, buttons, labels and track bars) and
' watches three settings files for outside changes. Each time the form is activated, it compares
' each file's current last-write time with the stored time. If any file is newer, it asks the user
' whether to reload. It then stores the times again, so the same change is not reported twice. A
' flag guards against re-entry while the prompt is open.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handler methods in this partial class bind to these controls' events through
    ''' Handles clauses; each nudNN set groups _y, _x, _cn and _show track bars under the same
    ''' number.
    ''' </summary>
    Friend WithEvents nud10_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud10_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud10_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup01 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton01 As System.Windows.Forms.Button
    Friend WithEvents nud11_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud11_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud11_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud11_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup02 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton02 As System.Windows.Forms.Button
    Friend WithEvents nud12_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud12_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud12_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud12_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup03 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton03 As System.Windows.Forms.Button
    Friend WithEvents nud13_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud13_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud13_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud13_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup04 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton04 As System.Windows.Forms.Button
    Friend WithEvents nud14_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud14_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud14_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud14_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup05 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton05 As System.Windows.Forms.Button
    Friend WithEvents nud18_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud18_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud18_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud18_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup06 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton06 As System.Windows.Forms.Button
    Friend WithEvents nud17_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud17_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud17_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud17_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup07 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton07 As System.Windows.Forms.Button
    Friend WithEvents nud16_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud16_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud16_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud16_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup08 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton08 As System.Windows.Forms.Button
    Friend WithEvents nud15_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud15_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud15_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud15_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup09 As System.Windows.Forms.GroupBox
    Friend WithEvents nud19_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud19_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud19_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents CaptionLabel01 As System.Windows.Forms.Label
    Friend WithEvents nud19_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents CaptionLabel02 As System.Windows.Forms.Label
    Friend WithEvents ActionButton09 As System.Windows.Forms.Button
    Friend WithEvents SectionGroup10 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These numbered track bars use the same WithEvents binding but do not follow the per-set
    ''' suffix naming of the nudNN fields.
    ''' </summary>
    Friend WithEvents ParameterTrackBar40 As TrackBarGUI.TrackBarGUI
    Friend WithEvents CaptionLabel03 As System.Windows.Forms.Label
    Friend WithEvents ParameterTrackBar41 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar42 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar43 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar44 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar45 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup11 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton10 As System.Windows.Forms.Button
    Friend WithEvents ParameterTrackBar46 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup12 As System.Windows.Forms.GroupBox
    Friend WithEvents CaptionLabel04 As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs each time the form gains focus, so edits saved in another program are noticed as soon
    ''' as the user switches back.
    ''' </summary>
    Private Sub CheckFilesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Check if any of the settings files has been updated
        If Not _checkingFiles Then
            ' Or does not short-circuit, so all three write times are read on every check, and a
            ' newer time on any one file is enough. Example: stored config time 10:00, file saved
            ' at 10:05, so 10:05 > 10:00 and the prompt is shown.
            If File.GetLastWriteTime(_primaryFilePath) > _primaryLastWrite Or
               File.GetLastWriteTime(_configFilePath) > _configLastWrite Or
               File.GetLastWriteTime(_settingsXmlPath) > _settingsLastWrite Then

                _checkingFiles = True
                ' Only a Yes answer calls RefreshFileState; a No answer leaves the currently
                ' loaded state unchanged.
                If MessageBox.Show(StringDecoder.ea(2043691369), StringDecoder.ea(2043691459), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Call RefreshFileState()

                ' Stored times are refreshed after either answer, so declining the reload silences
                ' the prompt until a file is written again.
                StoreWriteTimes()

                ' Cleared only after the new times are stored, so the next activation compares
                ' against the fresh values.
                _checkingFiles = False
            End If
        End If

    End Sub

End Class
