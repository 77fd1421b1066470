' Holds small helpers for a Windows Forms program: pulling digits out of text, finding controls by
' name or by exact type in a control tree, saving an image list as numbered PNG files, a brief
' text flicker and INI file access through the Windows profile-string API. The control searches
' take the container as Object, reach its Controls collection late bound and recurse into child
' collections when asked. BlinkControlText relies on PauseMilliseconds pumping messages so that
' each text change is painted. ReadIniValueOrDefault combines ReadIniValue and WriteIniValue, and
' the delete routines pass Nothing to the write API.
Imports System.Runtime.InteropServices
Imports System.Text

Module AppUtils
    ' The strings go as plain wide strings, so that a Nothing argument reaches the API as NULL.
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileString" (<MarshalAs(UnmanagedType.LPWStr)> ByVal section As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal key As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal value As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal fileName As String) As Boolean


    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileString" (<MarshalAs(UnmanagedType.LPWStr)> ByVal section As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal key As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal defaultValue As String, ByVal result As StringBuilder, ByVal size As Integer, <MarshalAs(UnmanagedType.LPWStr)> ByVal fileName As String) As Integer

    ''' <summary>
    ''' Keeps, in order, each character IsNumeric accepts and reads the joined digits as one number,
    ''' so "x7y4" gives 74; text with no digits, including an empty string, gives -1.
    ''' </summary>
    Public Function ParseDigits(ByVal text As String) As Integer
        Dim ch As String = String.Empty
        Dim digits As String = String.Empty
        For i = 0 To Len(text) - 1

            ch = text.Substring(i, 1)
            If IsNumeric(ch) Then
                digits = digits + ch
            End If
        Next

        If digits = String.Empty Then Return -1
        Return CInt(Val(digits))
    End Function


    ''' <summary>
    ''' Searches depth first, comparing each control's own name before searching its children, so
    ''' the first match in Controls order wins. Names compare case-insensitively through UCase, and
    ''' Nothing comes back when no control matches.
    ''' </summary>
    Public Function FindControlByName(ByVal container As Object, ByVal controlName As String, ByVal recursive As Boolean) As Windows.Forms.Control
        For Each ctl As Windows.Forms.Control In container.Controls
            If UCase(ctl.Name) = UCase(controlName) Then
                FindControlByName = ctl

                Exit Function
            Else


                If recursive And ctl.Controls.Count > 0 Then
                    Dim found As Windows.Forms.Control = FindControlByName(ctl, controlName, recursive)
                    If found IsNot Nothing Then
                        If UCase(found.Name) = UCase(controlName) Then
                            FindControlByName = found

                            Exit Function
                        End If
                    End If
                End If

            End If
        Next

        FindControlByName = Nothing
    End Function

    ''' <summary>
    ''' Matches the exact runtime type only, so subclasses of controlType are not collected. Results
    ''' are appended to the caller's list, and the result is True whenever that list ends up
    ''' non-empty, counting entries it already held before the call.
    ''' </summary>
    Public Function CollectControlsByType(ByVal container As Object, ByVal controlType As Type, ByRef found As List(Of Windows.Forms.Control), ByVal recursive As Boolean) As Boolean

        For Each ctl As Windows.Forms.Control In container.Controls

            If ctl.GetType Is controlType Then found.Add(ctl)


            If recursive And ctl.Controls.Count > 0 Then Call CollectControlsByType(ctl, controlType, found, recursive)
        Next

        Return found.Count > 0

    End Function

    Public Function CollectOptionControls(ByVal container As Object, ByRef found As List(Of Windows.Forms.Control), ByVal recursive As Boolean) As Boolean

        For Each ctl As Windows.Forms.Control In container.Controls

            Dim controlType As Type = ctl.GetType
            ' The same exact-type test as CollectControlsByType, made against a fixed set of five
            ' option control types.
            If controlType Is GetType(ImageOptionGUI.ImageOptionGUI) Or controlType Is GetType(OptionGUI.OptionGUI) Or controlType Is GetType(OptionSliderGUI.OptionSliderGUI) Or controlType Is GetType(PicSelectGUI.PicSelectGUI) Or controlType Is GetType(TrackBarGUI.TrackBarGUI) Then
                found.Add(ctl)
            End If


            If recursive And ctl.Controls.Count > 0 Then Call CollectOptionControls(ctl, found, recursive)
        Next

        Return found.Count > 0

    End Function


    ''' <summary>
    ''' Returns the last backslash-separated segment of the application folder, so a folder ending
    ''' in "\tools\e6" yields "e6".
    ''' </summary>
    Public Function GetAppFolderName() As String
        Dim parts() As String = Split(My.Application.Info.DirectoryPath, "\")

        Return parts(parts.Count - 1)
    End Function


    ''' <summary>
    ''' Files are named folder + prefix + index + ".png", with the index counting from 0 in list
    ''' order, so prefix "icon" gives icon0.png, icon1.png and so on. An empty folder means the
    ''' executable's own folder. On an error a message box shows it and False comes back; files
    ''' written before the error stay on disk.
    ''' </summary>
    Public Function SaveImagesAsPng(ByVal images As ImageList, ByVal prefix As String, ByVal folder As String) As Boolean
        Try
            Dim filePrefix As String
            If folder <> String.Empty Then


                If Not folder.EndsWith("\") Then folder &= "\"
                filePrefix = folder & prefix

            Else


                folder = Application.ExecutablePath
                ' Cuts the executable's file name off its path and keeps the trailing backslash.
                folder = folder.Substring(0, folder.LastIndexOf("\")) & "\"
                filePrefix = folder & prefix
            End If

            Dim index As Integer = 0

            For Each img As Image In images.Images

                img.Save(filePrefix & index.ToString & ".png", Imaging.ImageFormat.Png)
                index += 1
            Next

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SaveImageListToFiles")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Shows a short run of slash frames, each held 20 ms by PauseMilliseconds (about 160 ms in
    ''' all), then restores the original text.
    ''' </summary>
    Public Sub BlinkControlText(ByVal target As Windows.Forms.Control)
        Dim originalText As String = target.Text
        Dim delay As Integer = 20
        target.Text = ""
        PauseMilliseconds(delay)
        target.Text = "/"
        PauseMilliseconds(delay)
        target.Text = ""
        PauseMilliseconds(delay)
        target.Text = ""
        PauseMilliseconds(delay)
        target.Text = "/"
        PauseMilliseconds(delay)
        target.Text = ""
        PauseMilliseconds(delay)
        target.Text = "\"
        PauseMilliseconds(delay)
        target.Text = ""
        PauseMilliseconds(delay)
        target.Text = originalText
    End Sub


    ''' <summary>
    ''' Waits on the clock while calling DoEvents, so the window keeps painting and handling input,
    ''' and other event handlers can run during the pause; a zero or negative value still runs the
    ''' loop once.
    ''' </summary>
    Public Sub PauseMilliseconds(ByVal milliseconds As Integer)
        Dim endTime As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
        Loop While Now <= endTime
    End Sub


    ''' <summary>
    ''' The buffer holds 128 characters, so the API cuts longer values short; a missing key or file
    ''' yields defaultValue.
    ''' </summary>
    Public Function ReadIniValue(ByVal section As String, ByVal key As String, ByVal defaultValue As String, ByVal fileName As String) As String
        Dim result As New StringBuilder(128)
        GetPrivateProfileString(section, key, defaultValue, result, result.Capacity, fileName)
        Return result.ToString
    End Function


    ''' <summary>
    ''' An empty stored value counts as missing: the default is returned and also written back, so
    ''' the key appears in the file after the first read.
    ''' </summary>
    Public Function ReadIniValueOrDefault(ByVal section As String, ByVal key As String, ByVal defaultValue As String, ByVal fileName As String) As String
        Dim value As String = ReadIniValue(section, key, "", fileName)
        If value = "" Then
            value = defaultValue
            WriteIniValue(section, key, defaultValue, fileName)
        End If
        Return value
    End Function


    Public Sub WriteIniValue(ByVal section As String, ByVal key As String, ByVal value As String, ByVal fileName As String)
        WritePrivateProfileString(section, key, value, fileName)
    End Sub


    Public Sub DeleteIniKey(ByVal section As String, ByVal key As String, ByVal fileName As String)
        ' A Nothing value makes the API remove the key.
        WritePrivateProfileString(section, key, Nothing, fileName)
    End Sub


    Public Sub DeleteIniSection(ByVal section As String, ByVal fileName As String)
        ' With key and value both Nothing, the API removes the entire section.
        WritePrivateProfileString(section, Nothing, Nothing, fileName)
    End Sub


End Module
