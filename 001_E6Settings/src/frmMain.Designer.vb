Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents FormControl01 As System.Windows.Forms.Label
    Friend WithEvents _splitContainer01 As System.Windows.Forms.SplitContainer
    Friend WithEvents FormControl03 As System.Windows.Forms.Button
    Friend WithEvents _button02 As System.Windows.Forms.Button
    Friend WithEvents FormControl05 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FormControl06 As System.Windows.Forms.Button
    Friend WithEvents FormControl07 As System.Windows.Forms.Button
    Friend WithEvents FormControl08 As System.Windows.Forms.Button
    Friend WithEvents FormControl09 As System.Windows.Forms.Button
    Friend WithEvents FormControl10 As System.Windows.Forms.Button
    Friend WithEvents FormControl11 As System.Windows.Forms.GroupBox
    Friend WithEvents FormControl12 As System.Windows.Forms.GroupBox
    Friend WithEvents FormControl13 As System.Windows.Forms.GroupBox
    Friend WithEvents FormControl14 As System.Windows.Forms.GroupBox
    Friend WithEvents _groupBox05 As System.Windows.Forms.GroupBox
    Friend WithEvents _groupBox06 As System.Windows.Forms.GroupBox
    Friend WithEvents FormControl17 As TrackBarGUI.TrackBarGUI
    Friend WithEvents FormControl18 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _optionGui01 As OptionGUI.OptionGUI
    Friend WithEvents _trackBar03 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar04 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar05 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar06 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar07 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar08 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar09 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar10 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar11 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar12 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar13 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar14 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar15 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar16 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar17 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _trackBar18 As TrackBarGUI.TrackBarGUI
    Friend WithEvents _pictureBox01 As System.Windows.Forms.PictureBox
    Friend WithEvents _groupBox07 As System.Windows.Forms.GroupBox
    Friend WithEvents _groupBox08 As System.Windows.Forms.GroupBox
    Friend WithEvents _label02 As System.Windows.Forms.Label
    Friend WithEvents FormControl40 As System.Windows.Forms.GroupBox
    Friend WithEvents _groupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents _label03 As System.Windows.Forms.Label
    Friend WithEvents _textBox01 As System.Windows.Forms.TextBox
    Friend WithEvents _label04 As System.Windows.Forms.Label
    Friend WithEvents _textBox02 As System.Windows.Forms.TextBox
    Friend WithEvents _label05 As System.Windows.Forms.Label
    Friend WithEvents _textBox03 As System.Windows.Forms.TextBox
    Friend WithEvents _groupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents _checkBox01 As System.Windows.Forms.CheckBox
    Friend WithEvents _button08 As System.Windows.Forms.Button
    Friend WithEvents _label06 As System.Windows.Forms.Label
    Friend WithEvents _button09 As System.Windows.Forms.Button
    Friend WithEvents _optionGui02 As OptionGUI.OptionGUI
    Friend WithEvents _label07 As System.Windows.Forms.Label
    Friend WithEvents _label08 As System.Windows.Forms.Label
    Friend WithEvents _button10 As System.Windows.Forms.Button
    Friend WithEvents _groupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents _textBox04 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox05 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox06 As System.Windows.Forms.TextBox
    Friend WithEvents _label09 As System.Windows.Forms.Label
    Friend WithEvents _label10 As System.Windows.Forms.Label
    Friend WithEvents _label11 As System.Windows.Forms.Label
    Friend WithEvents FormControl64 As System.Windows.Forms.Label
    Friend WithEvents _groupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents FormControl66 As TrackBarGUI.TrackBarGUI
    Friend WithEvents nud_show As TrackBarGUI.TrackBarGUI
    Friend WithEvents _button11 As System.Windows.Forms.Button
    Friend WithEvents _button12 As System.Windows.Forms.Button
    Friend WithEvents _button13 As System.Windows.Forms.Button
    Friend WithEvents _button14 As System.Windows.Forms.Button
    Friend WithEvents _button15 As System.Windows.Forms.Button
    Friend WithEvents _button16 As System.Windows.Forms.Button

    ''' <summary>
    ''' Creates the controls that the code uses, each captioned with its own Name where no code sets
    ''' a caption: the title, the section buttons over their pages, the offsets page with the menu
    ''' on the left and the groups of sliders in a scrolling panel on the right, and the Save button.
    ''' </summary>
    Private Sub InitializeComponent()
        SuspendLayout()
        Name = "frmMain"
        Text = Name
        ClientSize = New Size(960, 740)
        KeyPreview = True
        FormControl01 = Make(Of Label)("FormControl01")
        FormControl01.Font = New Font(Font.FontFamily, 20)
        FormControl05 = Make(Of TableLayoutPanel)("FormControl05")
        FormControl05.ColumnCount = 5
        For column = 1 To 5
            FormControl05.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20))
        Next
        _splitContainer01 = Make(Of SplitContainer)("_splitContainer01")
        _splitContainer01.Panel1.AutoScroll = True
        _splitContainer01.Panel2.AutoScroll = True
        FormControl11 = Make(Of GroupBox)("FormControl11")
        FormControl12 = Make(Of GroupBox)("FormControl12")
        FormControl13 = Make(Of GroupBox)("FormControl13")
        FormControl14 = Make(Of GroupBox)("FormControl14")
        FormControl40 = Make(Of GroupBox)("FormControl40")
        FormControl06 = Make(Of Button)("FormControl06")
        FormControl07 = Make(Of Button)("FormControl07")
        FormControl08 = Make(Of Button)("FormControl08")
        FormControl09 = Make(Of Button)("FormControl09")
        FormControl10 = Make(Of Button)("FormControl10")
        ' Each section button carries the page that it shows.
        Dim sectionButtons() As Button = {FormControl06, FormControl07, FormControl08, FormControl09, FormControl10}
        Dim sectionPages() As Control = {FormControl11, FormControl12, _splitContainer01, FormControl13, FormControl14}
        For i = 0 To sectionButtons.Length - 1
            sectionButtons(i).Tag = sectionPages(i)
            sectionButtons(i).Dock = DockStyle.Fill
            FormControl05.Controls.Add(sectionButtons(i))
        Next
        For Each page As Control In {FormControl11, FormControl12, _splitContainer01, FormControl13, FormControl14, FormControl40}
            page.SetBounds(26, 120, 910, 500)
            Controls.Add(page)
        Next
        _splitContainer01.SplitterDistance = 180

        FormControl18 = Make(Of TrackBarGUI.TrackBarGUI)("FormControl18")
        FormControl17 = Make(Of TrackBarGUI.TrackBarGUI)("FormControl17")
        _groupBox06 = Stack(Make(Of GroupBox)("_groupBox06"), FormControl18, FormControl17)
        nud_show = Make(Of TrackBarGUI.TrackBarGUI)("nud_show")
        FormControl66 = Make(Of TrackBarGUI.TrackBarGUI)("FormControl66")
        GetSliderControl02 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl02")
        GetSliderControl01 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl01")
        _groupBox13 = Stack(Make(Of GroupBox)("_groupBox13"), nud_show, FormControl66, GetSliderControl02, GetSliderControl01)
        GetSliderControl06 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl06")
        nud2_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud2_cn")
        GetSliderControl04 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl04")
        GetSliderControl03 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl03")
        groupBox14 = Stack(Make(Of GroupBox)("groupBox14"), GetSliderControl06, nud2_cn, GetSliderControl04, GetSliderControl03)
        GetSliderControl10 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl10")
        nud3_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud3_cn")
        GetSliderControl08 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl08")
        GetSliderControl07 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl07")
        groupBox15 = Stack(Make(Of GroupBox)("groupBox15"), GetSliderControl10, nud3_cn, GetSliderControl08, GetSliderControl07)
        GetSliderControl14 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl14")
        GetSliderControl13 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl13")
        GetSliderControl12 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl12")
        GetSliderControl11 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl11")
        groupBox16 = Stack(Make(Of GroupBox)("groupBox16"), GetSliderControl14, GetSliderControl13, GetSliderControl12, GetSliderControl11)
        GetSliderControl18 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl18")
        GetSliderControl17 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl17")
        GetSliderControl16 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl16")
        GetSliderControl15 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl15")
        groupBox17 = Stack(Make(Of GroupBox)("groupBox17"), GetSliderControl18, GetSliderControl17, GetSliderControl16, GetSliderControl15)
        GetSliderControl22 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl22")
        GetSliderControl21 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl21")
        nud6_x = Make(Of TrackBarGUI.TrackBarGUI)("nud6_x")
        GetSliderControl19 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl19")
        groupBox18 = Stack(Make(Of GroupBox)("groupBox18"), GetSliderControl22, GetSliderControl21, nud6_x, GetSliderControl19)
        nud7_show = Make(Of TrackBarGUI.TrackBarGUI)("nud7_show")
        GetSliderControl25 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl25")
        GetSliderControl24 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl24")
        GetSliderControl23 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl23")
        groupBox19 = Stack(Make(Of GroupBox)("groupBox19"), nud7_show, GetSliderControl25, GetSliderControl24, GetSliderControl23)
        nud8_show = Make(Of TrackBarGUI.TrackBarGUI)("nud8_show")
        GetSliderControl29 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl29")
        GetSliderControl28 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl28")
        GetSliderControl27 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl27")
        groupBox20 = Stack(Make(Of GroupBox)("groupBox20"), nud8_show, GetSliderControl29, GetSliderControl28, GetSliderControl27)
        nud9_show = Make(Of TrackBarGUI.TrackBarGUI)("nud9_show")
        GetSliderControl33 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl33")
        GetSliderControl32 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl32")
        GetSliderControl31 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl31")
        groupBox21 = Stack(Make(Of GroupBox)("groupBox21"), nud9_show, GetSliderControl33, GetSliderControl32, GetSliderControl31)
        ParameterTrackBar03 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar03")
        ParameterTrackBar02 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar02")
        ParameterTrackBar01 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar01")
        GetSliderControl35 = Make(Of TrackBarGUI.TrackBarGUI)("GetSliderControl35")
        groupBox22 = Stack(Make(Of GroupBox)("groupBox22"), ParameterTrackBar03, ParameterTrackBar02, ParameterTrackBar01, GetSliderControl35)
        ParameterTrackBar07 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar07")
        nud11_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud11_cn")
        ParameterTrackBar05 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar05")
        ParameterTrackBar04 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar04")
        SectionGroup01 = Stack(Make(Of GroupBox)("SectionGroup01"), ParameterTrackBar07, nud11_cn, ParameterTrackBar05, ParameterTrackBar04)
        ParameterTrackBar11 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar11")
        nud12_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud12_cn")
        ParameterTrackBar09 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar09")
        ParameterTrackBar08 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar08")
        SectionGroup02 = Stack(Make(Of GroupBox)("SectionGroup02"), ParameterTrackBar11, nud12_cn, ParameterTrackBar09, ParameterTrackBar08)
        ParameterTrackBar15 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar15")
        ParameterTrackBar14 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar14")
        ParameterTrackBar13 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar13")
        ParameterTrackBar12 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar12")
        SectionGroup03 = Stack(Make(Of GroupBox)("SectionGroup03"), ParameterTrackBar15, ParameterTrackBar14, ParameterTrackBar13, ParameterTrackBar12)
        ParameterTrackBar19 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar19")
        ParameterTrackBar18 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar18")
        ParameterTrackBar17 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar17")
        ParameterTrackBar16 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar16")
        SectionGroup04 = Stack(Make(Of GroupBox)("SectionGroup04"), ParameterTrackBar19, ParameterTrackBar18, ParameterTrackBar17, ParameterTrackBar16)
        ParameterTrackBar23 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar23")
        nud18_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud18_cn")
        ParameterTrackBar21 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar21")
        ParameterTrackBar20 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar20")
        SectionGroup05 = Stack(Make(Of GroupBox)("SectionGroup05"), ParameterTrackBar23, nud18_cn, ParameterTrackBar21, ParameterTrackBar20)
        nud17_show = Make(Of TrackBarGUI.TrackBarGUI)("nud17_show")
        ParameterTrackBar26 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar26")
        ParameterTrackBar25 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar25")
        nud17_y = Make(Of TrackBarGUI.TrackBarGUI)("nud17_y")
        SectionGroup06 = Stack(Make(Of GroupBox)("SectionGroup06"), nud17_show, ParameterTrackBar26, ParameterTrackBar25, nud17_y)
        ParameterTrackBar31 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar31")
        ParameterTrackBar30 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar30")
        ParameterTrackBar29 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar29")
        ParameterTrackBar28 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar28")
        SectionGroup07 = Stack(Make(Of GroupBox)("SectionGroup07"), ParameterTrackBar31, ParameterTrackBar30, ParameterTrackBar29, ParameterTrackBar28)
        ParameterTrackBar35 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar35")
        ParameterTrackBar34 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar34")
        nud15_x = Make(Of TrackBarGUI.TrackBarGUI)("nud15_x")
        ParameterTrackBar32 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar32")
        SectionGroup08 = Stack(Make(Of GroupBox)("SectionGroup08"), ParameterTrackBar35, ParameterTrackBar34, nud15_x, ParameterTrackBar32)
        ParameterTrackBar36 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar36")
        nud19_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud19_cn")
        ParameterTrackBar38 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar38")
        CaptionLabel01 = Make(Of Label)("CaptionLabel01")
        ParameterTrackBar39 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar39")
        CaptionLabel02 = Make(Of Label)("CaptionLabel02")
        SectionGroup09 = Stack(Make(Of GroupBox)("SectionGroup09"), ParameterTrackBar36, nud19_cn, ParameterTrackBar38, CaptionLabel01, ParameterTrackBar39, CaptionLabel02)
        ParameterTrackBar40 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar40")
        CaptionLabel03 = Make(Of Label)("CaptionLabel03")
        ParameterTrackBar41 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar41")
        ParameterTrackBar42 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar42")
        ParameterTrackBar43 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar43")
        ParameterTrackBar44 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar44")
        ParameterTrackBar45 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar45")
        SectionGroup10 = Stack(Make(Of GroupBox)("SectionGroup10"), ParameterTrackBar40, CaptionLabel03, ParameterTrackBar41, ParameterTrackBar42, ParameterTrackBar43, ParameterTrackBar44, ParameterTrackBar45)
        ParameterTrackBar46 = Make(Of TrackBarGUI.TrackBarGUI)("ParameterTrackBar46")
        SectionGroup11 = Stack(Make(Of GroupBox)("SectionGroup11"), ParameterTrackBar46)
        Stack(_splitContainer01.Panel2, _groupBox06, _groupBox13, groupBox14, groupBox15, groupBox16, groupBox17, groupBox18, groupBox19, groupBox20, groupBox21, groupBox22, SectionGroup01, SectionGroup02, SectionGroup03, SectionGroup04, SectionGroup05, SectionGroup06, SectionGroup07, SectionGroup08, SectionGroup09, SectionGroup10, SectionGroup11)

        ' The menu: each button carries the group that it brings into view.
        _button11 = Make(Of Button)("_button11")
        _button12 = Make(Of Button)("_button12")
        _button13 = Make(Of Button)("_button13")
        _button14 = Make(Of Button)("_button14")
        _button15 = Make(Of Button)("_button15")
        _button16 = Make(Of Button)("_button16")
        button17 = Make(Of Button)("button17")
        button18 = Make(Of Button)("button18")
        button19 = Make(Of Button)("button19")
        button20 = Make(Of Button)("button20")
        button21 = Make(Of Button)("button21")
        button22 = Make(Of Button)("button22")
        button23 = Make(Of Button)("button23")
        button24 = Make(Of Button)("button24")
        button25 = Make(Of Button)("button25")
        button26 = Make(Of Button)("button26")
        button27 = Make(Of Button)("button27")
        GetClickButton13 = Make(Of Button)("GetClickButton13")
        button29 = Make(Of Button)("button29")
        button30 = Make(Of Button)("button30")
        Dim menuButtons() As Button = {_button11, _button12, _button13, _button14, _button15, _button16, button17, button18, button19, button20, button21, button22, button23, button24, button25, button26, button27, GetClickButton13, button29, button30}
        Dim menuGroups() As GroupBox = {_groupBox13, groupBox14, groupBox15, groupBox16, groupBox17, groupBox18, groupBox19, groupBox20, groupBox21, groupBox22, SectionGroup01, SectionGroup02, SectionGroup03, SectionGroup04, SectionGroup05, SectionGroup06, SectionGroup07, SectionGroup08, SectionGroup09, SectionGroup10}
        For i = 0 To menuButtons.Length - 1
            menuButtons(i).Tag = menuGroups(i)
            AddHandler menuButtons(i).Click, AddressOf OnSectionMenuClicked
        Next
        Stack(_splitContainer01.Panel1, menuButtons)

        FormControl64 = Make(Of Label)("FormControl64")
        FormControl64.SetBounds(26, 628, 800, 20)
        CaptionLabel04 = Make(Of Label)("CaptionLabel04")
        SectionGroup12 = Stack(Make(Of GroupBox)("SectionGroup12"), CaptionLabel04)
        SectionGroup12.Location = New Point(26, 652)
        SectionGroup12.Visible = False
        FormControl03 = Make(Of Button)("FormControl03")
        FormControl03.SetBounds(836, 665, 100, 30)
        Controls.AddRange({FormControl01, FormControl05, FormControl64, SectionGroup12, FormControl03})
        ResumeLayout(False)
    End Sub

    Private Shared Function Make(Of T As {Control, New})(ByVal name As String) As T
        Return New T With {.Name = name, .Text = name}
    End Function

    ''' <summary>
    ''' Places the controls one under the other in the container; a group box takes their height.
    ''' </summary>
    Private Shared Function Stack(ByVal container As Control, ByVal ParamArray items() As Control) As Control
        Dim top As Integer = 20
        For Each item As Control In items
            item.Location = New Point(8, top)
            If TypeOf item Is Label Then item.Width = 640
            If TypeOf item Is Button Then item.Width = 150
            container.Controls.Add(item)
            top += item.Height + 6
        Next
        If TypeOf container Is GroupBox Then container.Size = New Size(660, top)
        Return container
    End Function
End Class
