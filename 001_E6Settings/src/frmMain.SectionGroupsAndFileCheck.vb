Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ParameterTrackBar01 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar02 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar03 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup01 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton01 As System.Windows.Forms.Button
    Friend WithEvents ParameterTrackBar04 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar05 As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud11_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar07 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup02 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton02 As System.Windows.Forms.Button
    Friend WithEvents ParameterTrackBar08 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar09 As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud12_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar11 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup03 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton03 As System.Windows.Forms.Button
    Friend WithEvents ParameterTrackBar12 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar13 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar14 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar15 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup04 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton04 As System.Windows.Forms.Button
    Friend WithEvents ParameterTrackBar16 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar17 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar18 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar19 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup05 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton05 As System.Windows.Forms.Button
    Friend WithEvents ParameterTrackBar20 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar21 As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud18_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar23 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup06 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton06 As System.Windows.Forms.Button
    Friend WithEvents nud17_y As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar25 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar26 As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud17_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup07 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton07 As System.Windows.Forms.Button
    Friend WithEvents ParameterTrackBar28 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar29 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar30 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar31 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup08 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton08 As System.Windows.Forms.Button
    Friend WithEvents ParameterTrackBar32 As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud15_x As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar34 As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar35 As TrackBarGUI.TrackBarGUI
    Friend WithEvents SectionGroup09 As System.Windows.Forms.GroupBox
    Friend WithEvents ParameterTrackBar36 As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud19_cn As TrackBarGUI.TrackBarGUI
    Friend WithEvents ParameterTrackBar38 As TrackBarGUI.TrackBarGUI
    Friend WithEvents CaptionLabel01 As System.Windows.Forms.Label
    Friend WithEvents ParameterTrackBar39 As TrackBarGUI.TrackBarGUI
    Friend WithEvents CaptionLabel02 As System.Windows.Forms.Label
    Friend WithEvents ActionButton09 As System.Windows.Forms.Button
    Friend WithEvents SectionGroup10 As System.Windows.Forms.GroupBox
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
    ''' Runs each time the window is activated. It compares the current write times of the two
    ''' settings files and the settings folder with the times stored at the last check.
    ''' </summary>
    Private Sub CheckFilesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Check if any of the settings files has been updated
        If Not _checkingFiles Then
            ' Or, unlike OrElse, always evaluates all three reads. A missing path gives a fixed
            ' early default time instead of throwing, so a deleted file never counts as changed.
            If File.GetLastWriteTime(_primaryFilePath) > _primaryLastWrite Or
               File.GetLastWriteTime(_configFilePath) > _configLastWrite Or
               File.GetLastWriteTime(_settingsXmlPath) > _settingsLastWrite Then

                ' Closing the modal message box re-activates this form and raises Activated again.
                ' Setting the guard first stops that nested call from prompting a second time for
                ' the same change.
                _checkingFiles = True
                ' Only a Yes answer reloads. With No, the values in the editor stay as they are.
                If MessageBox.Show(StringDecoder.ea(2043691369), StringDecoder.ea(2043691459), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Call RefreshFileState()

                ' The stored times are refreshed whether the user answered Yes or No. A declined
                ' change is therefore not asked about again, and the next prompt needs a newer
                ' write.
                StoreWriteTimes()

                ' The guard is cleared only after the new times are stored, so the next activation
                ' compares against them.
                _checkingFiles = False
            End If
        End If

    End Sub

End Class
