Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents _splitContainer01 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents _button02 As System.Windows.Forms.Button
    Friend WithEvents tlpSections As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSection1 As System.Windows.Forms.Button
    Friend WithEvents btnSection2 As System.Windows.Forms.Button
    Friend WithEvents btnSection3 As System.Windows.Forms.Button
    Friend WithEvents btnSection4 As System.Windows.Forms.Button
    Friend WithEvents btnSection5 As System.Windows.Forms.Button
    Friend WithEvents grpSection1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpSection2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpSection4 As System.Windows.Forms.GroupBox
    Friend WithEvents grpSection5 As System.Windows.Forms.GroupBox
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
    Friend WithEvents nud_cn As TrackBarGUI.TrackBarGUI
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
        lblTitle = Make(Of Label)("lblTitle")
        lblTitle.Font = New Font(Font.FontFamily, 20)
        tlpSections = Make(Of TableLayoutPanel)("tlpSections")
        tlpSections.ColumnCount = 5
        For column = 1 To 5
            tlpSections.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20))
        Next
        _splitContainer01 = Make(Of SplitContainer)("_splitContainer01")
        _splitContainer01.Panel1.AutoScroll = True
        _splitContainer01.Panel2.AutoScroll = True
        grpSection1 = Make(Of GroupBox)("grpSection1")
        grpSection2 = Make(Of GroupBox)("grpSection2")
        grpSection4 = Make(Of GroupBox)("grpSection4")
        grpSection5 = Make(Of GroupBox)("grpSection5")
        FormControl40 = Make(Of GroupBox)("FormControl40")
        btnSection1 = Make(Of Button)("btnSection1")
        btnSection2 = Make(Of Button)("btnSection2")
        btnSection3 = Make(Of Button)("btnSection3")
        btnSection4 = Make(Of Button)("btnSection4")
        btnSection5 = Make(Of Button)("btnSection5")
        ' Each section button carries the page that it shows.
        Dim sectionButtons() As Button = {btnSection1, btnSection2, btnSection3, btnSection4, btnSection5}
        Dim sectionPages() As Control = {grpSection1, grpSection2, _splitContainer01, grpSection4, grpSection5}
        For i = 0 To sectionButtons.Length - 1
            sectionButtons(i).Tag = sectionPages(i)
            sectionButtons(i).Dock = DockStyle.Fill
            tlpSections.Controls.Add(sectionButtons(i))
        Next
        For Each page As Control In sectionPages.Append(FormControl40)
            page.SetBounds(26, 120, 910, 500)
            Controls.Add(page)
        Next
        _splitContainer01.SplitterDistance = 180

        FormControl18 = Make(Of TrackBarGUI.TrackBarGUI)("FormControl18")
        FormControl17 = Make(Of TrackBarGUI.TrackBarGUI)("FormControl17")
        _groupBox06 = Stack(Make(Of GroupBox)("_groupBox06"), FormControl18, FormControl17)
        nud_show = Make(Of TrackBarGUI.TrackBarGUI)("nud_show")
        nud_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud_cn")
        nud_x = Make(Of TrackBarGUI.TrackBarGUI)("nud_x")
        nud_y = Make(Of TrackBarGUI.TrackBarGUI)("nud_y")
        _groupBox13 = Stack(Make(Of GroupBox)("_groupBox13"), nud_show, nud_cn, nud_x, nud_y)
        nud2_show = Make(Of TrackBarGUI.TrackBarGUI)("nud2_show")
        nud2_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud2_cn")
        nud2_x = Make(Of TrackBarGUI.TrackBarGUI)("nud2_x")
        nud2_y = Make(Of TrackBarGUI.TrackBarGUI)("nud2_y")
        groupBox14 = Stack(Make(Of GroupBox)("groupBox14"), nud2_show, nud2_cn, nud2_x, nud2_y)
        nud3_show = Make(Of TrackBarGUI.TrackBarGUI)("nud3_show")
        nud3_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud3_cn")
        nud3_x = Make(Of TrackBarGUI.TrackBarGUI)("nud3_x")
        nud3_y = Make(Of TrackBarGUI.TrackBarGUI)("nud3_y")
        groupBox15 = Stack(Make(Of GroupBox)("groupBox15"), nud3_show, nud3_cn, nud3_x, nud3_y)
        nud4_show = Make(Of TrackBarGUI.TrackBarGUI)("nud4_show")
        nud4_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud4_cn")
        nud4_x = Make(Of TrackBarGUI.TrackBarGUI)("nud4_x")
        nud4_y = Make(Of TrackBarGUI.TrackBarGUI)("nud4_y")
        groupBox16 = Stack(Make(Of GroupBox)("groupBox16"), nud4_show, nud4_cn, nud4_x, nud4_y)
        nud5_show = Make(Of TrackBarGUI.TrackBarGUI)("nud5_show")
        nud5_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud5_cn")
        nud5_x = Make(Of TrackBarGUI.TrackBarGUI)("nud5_x")
        nud5_y = Make(Of TrackBarGUI.TrackBarGUI)("nud5_y")
        groupBox17 = Stack(Make(Of GroupBox)("groupBox17"), nud5_show, nud5_cn, nud5_x, nud5_y)
        nud6_show = Make(Of TrackBarGUI.TrackBarGUI)("nud6_show")
        nud6_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud6_cn")
        nud6_x = Make(Of TrackBarGUI.TrackBarGUI)("nud6_x")
        nud6_y = Make(Of TrackBarGUI.TrackBarGUI)("nud6_y")
        groupBox18 = Stack(Make(Of GroupBox)("groupBox18"), nud6_show, nud6_cn, nud6_x, nud6_y)
        nud7_show = Make(Of TrackBarGUI.TrackBarGUI)("nud7_show")
        nud7_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud7_cn")
        nud7_x = Make(Of TrackBarGUI.TrackBarGUI)("nud7_x")
        nud7_y = Make(Of TrackBarGUI.TrackBarGUI)("nud7_y")
        groupBox19 = Stack(Make(Of GroupBox)("groupBox19"), nud7_show, nud7_cn, nud7_x, nud7_y)
        nud8_show = Make(Of TrackBarGUI.TrackBarGUI)("nud8_show")
        nud8_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud8_cn")
        nud8_x = Make(Of TrackBarGUI.TrackBarGUI)("nud8_x")
        nud8_y = Make(Of TrackBarGUI.TrackBarGUI)("nud8_y")
        groupBox20 = Stack(Make(Of GroupBox)("groupBox20"), nud8_show, nud8_cn, nud8_x, nud8_y)
        nud9_show = Make(Of TrackBarGUI.TrackBarGUI)("nud9_show")
        nud9_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud9_cn")
        nud9_x = Make(Of TrackBarGUI.TrackBarGUI)("nud9_x")
        nud9_y = Make(Of TrackBarGUI.TrackBarGUI)("nud9_y")
        groupBox21 = Stack(Make(Of GroupBox)("groupBox21"), nud9_show, nud9_cn, nud9_x, nud9_y)
        nud10_show = Make(Of TrackBarGUI.TrackBarGUI)("nud10_show")
        nud10_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud10_cn")
        nud10_x = Make(Of TrackBarGUI.TrackBarGUI)("nud10_x")
        nud10_y = Make(Of TrackBarGUI.TrackBarGUI)("nud10_y")
        groupBox22 = Stack(Make(Of GroupBox)("groupBox22"), nud10_show, nud10_cn, nud10_x, nud10_y)
        nud11_show = Make(Of TrackBarGUI.TrackBarGUI)("nud11_show")
        nud11_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud11_cn")
        nud11_x = Make(Of TrackBarGUI.TrackBarGUI)("nud11_x")
        nud11_y = Make(Of TrackBarGUI.TrackBarGUI)("nud11_y")
        SectionGroup01 = Stack(Make(Of GroupBox)("SectionGroup01"), nud11_show, nud11_cn, nud11_x, nud11_y)
        nud12_show = Make(Of TrackBarGUI.TrackBarGUI)("nud12_show")
        nud12_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud12_cn")
        nud12_x = Make(Of TrackBarGUI.TrackBarGUI)("nud12_x")
        nud12_y = Make(Of TrackBarGUI.TrackBarGUI)("nud12_y")
        SectionGroup02 = Stack(Make(Of GroupBox)("SectionGroup02"), nud12_show, nud12_cn, nud12_x, nud12_y)
        nud13_show = Make(Of TrackBarGUI.TrackBarGUI)("nud13_show")
        nud13_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud13_cn")
        nud13_x = Make(Of TrackBarGUI.TrackBarGUI)("nud13_x")
        nud13_y = Make(Of TrackBarGUI.TrackBarGUI)("nud13_y")
        SectionGroup03 = Stack(Make(Of GroupBox)("SectionGroup03"), nud13_show, nud13_cn, nud13_x, nud13_y)
        nud14_show = Make(Of TrackBarGUI.TrackBarGUI)("nud14_show")
        nud14_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud14_cn")
        nud14_x = Make(Of TrackBarGUI.TrackBarGUI)("nud14_x")
        nud14_y = Make(Of TrackBarGUI.TrackBarGUI)("nud14_y")
        SectionGroup04 = Stack(Make(Of GroupBox)("SectionGroup04"), nud14_show, nud14_cn, nud14_x, nud14_y)
        nud18_show = Make(Of TrackBarGUI.TrackBarGUI)("nud18_show")
        nud18_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud18_cn")
        nud18_x = Make(Of TrackBarGUI.TrackBarGUI)("nud18_x")
        nud18_y = Make(Of TrackBarGUI.TrackBarGUI)("nud18_y")
        SectionGroup05 = Stack(Make(Of GroupBox)("SectionGroup05"), nud18_show, nud18_cn, nud18_x, nud18_y)
        nud17_show = Make(Of TrackBarGUI.TrackBarGUI)("nud17_show")
        nud17_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud17_cn")
        nud17_x = Make(Of TrackBarGUI.TrackBarGUI)("nud17_x")
        nud17_y = Make(Of TrackBarGUI.TrackBarGUI)("nud17_y")
        SectionGroup06 = Stack(Make(Of GroupBox)("SectionGroup06"), nud17_show, nud17_cn, nud17_x, nud17_y)
        nud16_show = Make(Of TrackBarGUI.TrackBarGUI)("nud16_show")
        nud16_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud16_cn")
        nud16_x = Make(Of TrackBarGUI.TrackBarGUI)("nud16_x")
        nud16_y = Make(Of TrackBarGUI.TrackBarGUI)("nud16_y")
        SectionGroup07 = Stack(Make(Of GroupBox)("SectionGroup07"), nud16_show, nud16_cn, nud16_x, nud16_y)
        nud15_show = Make(Of TrackBarGUI.TrackBarGUI)("nud15_show")
        nud15_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud15_cn")
        nud15_x = Make(Of TrackBarGUI.TrackBarGUI)("nud15_x")
        nud15_y = Make(Of TrackBarGUI.TrackBarGUI)("nud15_y")
        SectionGroup08 = Stack(Make(Of GroupBox)("SectionGroup08"), nud15_show, nud15_cn, nud15_x, nud15_y)
        nud19_x = Make(Of TrackBarGUI.TrackBarGUI)("nud19_x")
        nud19_cn = Make(Of TrackBarGUI.TrackBarGUI)("nud19_cn")
        nud19_show = Make(Of TrackBarGUI.TrackBarGUI)("nud19_show")
        CaptionLabel01 = Make(Of Label)("CaptionLabel01")
        nud19_y = Make(Of TrackBarGUI.TrackBarGUI)("nud19_y")
        CaptionLabel02 = Make(Of Label)("CaptionLabel02")
        SectionGroup09 = Stack(Make(Of GroupBox)("SectionGroup09"), nud19_x, nud19_cn, nud19_show, CaptionLabel01, nud19_y, CaptionLabel02)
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
        button28 = Make(Of Button)("button28")
        button29 = Make(Of Button)("button29")
        button30 = Make(Of Button)("button30")
        Dim menuButtons() As Button = {_button11, _button12, _button13, _button14, _button15, _button16, button17, button18, button19, button20, button21, button22, button23, button24, button25, button26, button27, button28, button29, button30}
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
        btnSave = Make(Of Button)("btnSave")
        btnSave.SetBounds(836, 665, 100, 30)
        Controls.AddRange({lblTitle, tlpSections, FormControl64, SectionGroup12, btnSave})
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
