Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Runs once when the form loads. It fixes the header layout and sets the starting enabled and
    ''' visible state. It then binds every offset control to its range and stored value before the
    ''' user can change anything.
    ''' </summary>
    Private Sub LoadSettingsOnStartup()

        'set double buffering for smooth scrolling
        DoubleBuffered = True
        ' Positions and sizes are in pixels and replace whatever the designer set, each time the
        ' form loads.
        FormControl01.Location = New Point(116, 9)
        FormControl01.Size = New Size(827, 44)

        FormControl05.Location = New Point(26, 73)
        FormControl05.Size = New Size(856, 39)

        ' Starting state: these controls begin disabled, and the next block also hides them.
        FormControl11.Enabled = False
        FormControl12.Enabled = False
        FormControl13.Enabled = False
        ' FormControl14 is enabled here but hidden just below, so it takes no input until
        ' something makes it visible.
        FormControl14.Enabled = True
        FormControl40.Enabled = False
        SectionGroup10.Enabled = True

        ' A hidden control is neither drawn nor given input, whatever its Enabled value.
        FormControl11.Visible = False
        FormControl12.Visible = False
        FormControl13.Visible = False
        FormControl14.Visible = False
        FormControl40.Visible = False
        FormControl09.Enabled = False

        FormControl10.Enabled = False
        ' Of this block, only FormControl08 starts enabled.
        FormControl08.Enabled = True
        FormControl07.Enabled = False
        FormControl06.Enabled = False

        ' Arguments follow the same order as the offset controls below, where -25 and 25 are the
        ' bounds. Here the bounds are 0 to 300, and the leading 0 sits at the lower end of that
        ' range.
        FormControl18.InitParms(0, 0, 300, StringDecoder.ea(2043692883), StringDecoder.ea(2043692914), False, False)
        ' InitParms always comes before InitINI in each pair in this method. Keep that order when
        ' adding a control, so that the range is set before the stored value is bound.
        FormControl18.InitINI(StringDecoder.ea(2043692898), StringDecoder.ea(2043692821), StringDecoder.ea(2043696262), _primaryFilePath)

        ' The bounds are 1 to 20, and the leading 5 lies inside them. Like FormControl18, this
        ' control stores to _primaryFilePath rather than _configFilePath, and both calls end with
        ' two False flags.
        FormControl17.InitParms(5, 1, 20, StringDecoder.ea(2043692805), StringDecoder.ea(2043696262), False, False)
        FormControl17.InitINI(StringDecoder.ea(2043692898), StringDecoder.ea(2043692805), StringDecoder.ea(2043692860), _primaryFilePath)

        ' This attribute is read from the XML in _settingsXmlPath, not from _configFilePath, so the
        ' switch is stored apart from the offsets it governs. Upper-casing makes the stored text
        ' match regardless of its case, but only if the value it is compared with on the next line
        ' is itself upper case.
        Dim gateValue = XmlHelper.ReadXmlAttribute(StringDecoder.ea(2043692836), StringDecoder.ea(2043692840), _settingsXmlPath, StringDecoder.ea(2043693047), False, False).ToUpper()
        ' In VB the second = is a comparison, not an assignment. So enbBtns is a Boolean, True
        ' only when the upper-cased attribute equals the expected text exactly. Any other stored
        ' value leaves it False and keeps every gated control below disabled.
        Dim enbBtns = gateValue = StringDecoder.ea(2043693055)

        ' Each display element gets a group of four controls in a fixed order: a first control, a
        ' second one gated by enbBtns, then the x-axis and y-axis offsets. All four pass the same
        ' second InitINI argument, which ties them to one element. The first InitINI argument
        ' picks the role and is the same for that role in every group.
        nud_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ' In every call here the last InitParms flag is True exactly when InitINI gets
        ' _configFilePath as its file. Keep that pairing when adding a control.
        nud_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697878), StringDecoder.ea(2043692932), _configFilePath)
        nud_show.Visible = True
        nud_show.Enabled = True

        FormControl66.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        FormControl66.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697878), StringDecoder.ea(2043692960), _configFilePath)

        FormControl66.Visible = True
        ' Only the second control of each group follows enbBtns. The first control and the x and y
        ' offsets of the same group are always enabled here. Every group below repeats this rule,
        ' so a new group needs the same line.
        FormControl66.Enabled = enbBtns

        'x-axis
        GetSliderControl02.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ' Each offset spans -25 to 25 with 0 as the leading value, so a control can move its
        ' element up to 25 steps either side of centre. For example, -25 and 25 are the two
        ' extremes and 0 is the middle.
        GetSliderControl02.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697878), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl02.Visible = True
        GetSliderControl02.Enabled = True

        'y-axis
        GetSliderControl01.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl01.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697878), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl01.Visible = True
        GetSliderControl01.Enabled = True

        GetSliderControl06.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ' Second group, in the same four-role order as the first. Its element key is shared by all
        ' four of its controls.
        GetSliderControl06.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697700), StringDecoder.ea(2043692932), _configFilePath)
        GetSliderControl06.Visible = True
        GetSliderControl06.Enabled = True

        nud2_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud2_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697700), StringDecoder.ea(2043692960), _configFilePath)

        nud2_cn.Visible = True
        ' Gated by enbBtns, like the second control of every group.
        nud2_cn.Enabled = enbBtns

        'x-axis
        GetSliderControl04.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        GetSliderControl04.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697700), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl04.Visible = True
        GetSliderControl04.Enabled = True

        'y-axis
        GetSliderControl03.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl03.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697700), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl03.Visible = True
        GetSliderControl03.Enabled = True

        GetSliderControl10.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ' Here, as in most groups, only the first control passes its own third InitINI argument.
        ' Its three partners share one value with the other groups.
        GetSliderControl10.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697674), StringDecoder.ea(2043692141), _configFilePath)
        GetSliderControl10.Visible = True
        GetSliderControl10.Enabled = True

        nud3_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud3_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697674), StringDecoder.ea(2043692960), _configFilePath)

        nud3_cn.Visible = True
        nud3_cn.Enabled = enbBtns

        'x-axis
        GetSliderControl08.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        GetSliderControl08.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697674), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl08.Visible = True
        GetSliderControl08.Enabled = True

        'y-axis
        GetSliderControl07.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl07.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697674), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl07.Visible = True
        GetSliderControl07.Enabled = True

        GetSliderControl14.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        GetSliderControl14.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697688), StringDecoder.ea(2043692141), _configFilePath)
        GetSliderControl14.Visible = True
        GetSliderControl14.Enabled = True

        GetSliderControl13.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        GetSliderControl13.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697688), StringDecoder.ea(2043692960), _configFilePath)

        GetSliderControl13.Visible = True
        GetSliderControl13.Enabled = enbBtns

        'x-axis
        GetSliderControl12.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        GetSliderControl12.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697688), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl12.Visible = True
        GetSliderControl12.Enabled = True

        'y-axis
        GetSliderControl11.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl11.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697688), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl11.Visible = True
        GetSliderControl11.Enabled = True


        ' Fifth group. Its first control has a third InitINI argument not used by any other group.
        GetSliderControl18.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        GetSliderControl18.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697774), StringDecoder.ea(2043692048), _configFilePath)


        GetSliderControl18.Visible = True
        GetSliderControl18.Enabled = True

        GetSliderControl17.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        GetSliderControl17.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697774), StringDecoder.ea(2043692960), _configFilePath)

        GetSliderControl17.Visible = True
        GetSliderControl17.Enabled = enbBtns

        'x-axis
        GetSliderControl16.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        GetSliderControl16.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697774), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl16.Visible = True
        GetSliderControl16.Enabled = True

        'y-axis
        GetSliderControl15.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl15.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697774), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl15.Visible = True
        GetSliderControl15.Enabled = True

        GetSliderControl22.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        GetSliderControl22.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697788), StringDecoder.ea(2043692059), _configFilePath)


        GetSliderControl22.Visible = True
        GetSliderControl22.Enabled = True

        GetSliderControl21.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        GetSliderControl21.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697788), StringDecoder.ea(2043692960), _configFilePath)

        GetSliderControl21.Visible = True
        GetSliderControl21.Enabled = enbBtns

        'x-axis
        nud6_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud6_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697788), StringDecoder.ea(2043692960), _configFilePath)
        nud6_x.Visible = True
        nud6_x.Enabled = True

        'y-axis
        GetSliderControl19.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl19.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697788), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl19.Visible = True
        GetSliderControl19.Enabled = True


        nud7_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud7_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697730), StringDecoder.ea(2043692059), _configFilePath)


        nud7_show.Visible = True
        nud7_show.Enabled = True

        GetSliderControl25.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        GetSliderControl25.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697730), StringDecoder.ea(2043692960), _configFilePath)

        GetSliderControl25.Visible = True
        GetSliderControl25.Enabled = enbBtns

        'x-axis
        GetSliderControl24.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        GetSliderControl24.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697730), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl24.Visible = True
        GetSliderControl24.Enabled = True

        'y-axis
        GetSliderControl23.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl23.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697730), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl23.Visible = True
        GetSliderControl23.Enabled = True

        nud8_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud8_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697744), StringDecoder.ea(2043692046), _configFilePath)


        nud8_show.Visible = True
        nud8_show.Enabled = True

        GetSliderControl29.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        GetSliderControl29.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697744), StringDecoder.ea(2043692960), _configFilePath)

        GetSliderControl29.Visible = True
        GetSliderControl29.Enabled = enbBtns

        'x-axis
        GetSliderControl28.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        GetSliderControl28.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697744), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl28.Visible = True
        GetSliderControl28.Enabled = True

        'y-axis
        GetSliderControl27.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl27.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697744), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl27.Visible = True
        GetSliderControl27.Enabled = True

        nud9_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud9_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696550), StringDecoder.ea(2043692046), _configFilePath)
        nud9_show.Visible = True
        nud9_show.Enabled = True

        GetSliderControl33.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        GetSliderControl33.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696550), StringDecoder.ea(2043692960), _configFilePath)

        GetSliderControl33.Visible = True
        GetSliderControl33.Enabled = enbBtns

        'x-axis
        GetSliderControl32.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        GetSliderControl32.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696550), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl32.Visible = True
        GetSliderControl32.Enabled = True

        'y-axis
        GetSliderControl31.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl31.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696550), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl31.Visible = True
        GetSliderControl31.Enabled = True

        ' Groups keep the four-role order even where the control names switch to the
        ' ParameterTrackBar series. Go by the InitINI arguments, not the names, to see which role
        ' a control fills.
        ParameterTrackBar03.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar03.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696564), StringDecoder.ea(2043692046), _configFilePath)
        ParameterTrackBar03.Visible = True
        ParameterTrackBar03.Enabled = True

        ParameterTrackBar02.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar02.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696564), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar02.Visible = True
        ParameterTrackBar02.Enabled = enbBtns

        'x-axis
        ParameterTrackBar01.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar01.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696564), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar01.Visible = True
        ParameterTrackBar01.Enabled = True

        'y-axis
        GetSliderControl35.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        GetSliderControl35.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696564), StringDecoder.ea(2043692960), _configFilePath)
        GetSliderControl35.Visible = True
        GetSliderControl35.Enabled = True

        ParameterTrackBar07.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar07.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696538), StringDecoder.ea(2043692046), _configFilePath)
        ParameterTrackBar07.Visible = True
        ParameterTrackBar07.Enabled = True

        nud11_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud11_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696538), StringDecoder.ea(2043692960), _configFilePath)

        nud11_cn.Visible = True
        nud11_cn.Enabled = enbBtns

        'x-axis
        ParameterTrackBar05.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar05.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696538), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar05.Visible = True
        ParameterTrackBar05.Enabled = True

        'y-axis
        ParameterTrackBar04.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar04.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696538), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar04.Visible = True
        ParameterTrackBar04.Enabled = True


        ParameterTrackBar11.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar11.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696616), StringDecoder.ea(2043692046), _configFilePath)
        ParameterTrackBar11.Visible = True
        ParameterTrackBar11.Enabled = True

        nud12_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud12_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696616), StringDecoder.ea(2043692960), _configFilePath)

        nud12_cn.Visible = True
        nud12_cn.Enabled = enbBtns

        'x-axis
        ParameterTrackBar09.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar09.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696616), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar09.Visible = True
        ParameterTrackBar09.Enabled = True

        'y-axis
        ParameterTrackBar08.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar08.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696616), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar08.Visible = True
        ParameterTrackBar08.Enabled = True

        ParameterTrackBar15.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar15.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696638), StringDecoder.ea(2043692046), _configFilePath)
        ParameterTrackBar15.Visible = True
        ParameterTrackBar15.Enabled = True

        ParameterTrackBar14.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar14.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696638), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar14.Visible = True
        ParameterTrackBar14.Enabled = enbBtns


        'x-axis
        ParameterTrackBar13.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar13.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696638), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar13.Visible = True
        ParameterTrackBar13.Enabled = True

        'y-axis
        ParameterTrackBar12.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        ' The third InitINI argument of this y-axis control differs from the one the other y-axis
        ' offsets share.
        ParameterTrackBar12.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696638), StringDecoder.ea(2043692081), _configFilePath)
        ParameterTrackBar12.Visible = True
        ParameterTrackBar12.Enabled = True


        ParameterTrackBar19.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar19.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696588), StringDecoder.ea(2043692059), _configFilePath)
        ParameterTrackBar19.Visible = True
        ParameterTrackBar19.Enabled = True

        ParameterTrackBar18.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar18.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696588), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar18.Visible = True
        ParameterTrackBar18.Enabled = enbBtns


        'x-axis
        ParameterTrackBar17.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar17.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696588), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar17.Visible = True
        ParameterTrackBar17.Enabled = True

        'y-axis
        ParameterTrackBar16.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar16.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696588), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar16.Visible = True
        ParameterTrackBar16.Enabled = True

        ParameterTrackBar35.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar35.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696594), StringDecoder.ea(2043692081), _configFilePath)
        ParameterTrackBar35.Visible = True
        ParameterTrackBar35.Enabled = True

        ParameterTrackBar34.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar34.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696594), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar34.Visible = True
        ParameterTrackBar34.Enabled = enbBtns


        'x-axis
        nud15_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud15_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696594), StringDecoder.ea(2043692960), _configFilePath)
        nud15_x.Visible = True
        nud15_x.Enabled = True

        'y-axis
        ParameterTrackBar32.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar32.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696594), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar32.Visible = True
        ParameterTrackBar32.Enabled = True


        ParameterTrackBar31.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar31.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696425), StringDecoder.ea(2043692081), _configFilePath)
        ParameterTrackBar31.Visible = True
        ParameterTrackBar31.Enabled = True

        ParameterTrackBar30.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar30.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696425), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar30.Visible = True
        ParameterTrackBar30.Enabled = enbBtns


        'x-axis
        ParameterTrackBar29.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar29.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696425), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar29.Visible = True
        ParameterTrackBar29.Enabled = True

        'y-axis
        ParameterTrackBar28.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar28.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696425), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar28.Visible = True
        ParameterTrackBar28.Enabled = True

        nud17_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud17_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696416), StringDecoder.ea(2043692068), _configFilePath)
        nud17_show.Visible = True
        nud17_show.Enabled = True

        ParameterTrackBar26.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar26.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696416), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar26.Visible = True
        ParameterTrackBar26.Enabled = enbBtns


        'x-axis
        ParameterTrackBar25.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar25.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696416), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar25.Visible = True
        ParameterTrackBar25.Enabled = True

        'y-axis
        nud17_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud17_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696416), StringDecoder.ea(2043692960), _configFilePath)
        nud17_y.Visible = True
        nud17_y.Enabled = True


        ' In this group, all four controls pass the same third InitINI argument, the first control
        ' included.
        ParameterTrackBar23.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar23.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043699055), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar23.Visible = True
        ParameterTrackBar23.Enabled = True

        nud18_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud18_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043699055), StringDecoder.ea(2043692960), _configFilePath)

        nud18_cn.Visible = True
        nud18_cn.Enabled = enbBtns


        'x-axis
        ParameterTrackBar21.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar21.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043699055), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar21.Visible = True
        ParameterTrackBar21.Enabled = True

        'y-axis
        ParameterTrackBar20.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar20.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043699055), StringDecoder.ea(2043692960), _configFilePath)
        ParameterTrackBar20.Visible = True
        ParameterTrackBar20.Enabled = True

        ' This last group differs from the others. Its InitParms calls end with False, and InitINI
        ' gets a constant string where the other groups pass _configFilePath. Its third InitINI
        ' argument is also the same value passed fifth to InitParms. Its four values are therefore
        ' kept apart from the offsets above.
        ParameterTrackBar38.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, False)
        ParameterTrackBar38.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043692079), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))
        ParameterTrackBar38.Visible = True
        ParameterTrackBar38.Enabled = True

        nud19_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, False)
        nud19_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043692079), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))

        nud19_cn.Visible = True
        ' Still gated by enbBtns, even though this group is stored apart from the others.
        nud19_cn.Enabled = enbBtns

        'x-axis
        ParameterTrackBar36.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, False)
        ParameterTrackBar36.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692079), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))
        ParameterTrackBar36.Visible = True
        ParameterTrackBar36.Enabled = True

        'y-axis
        ParameterTrackBar39.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, False)
        ParameterTrackBar39.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043692079), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))
        ParameterTrackBar39.Visible = True
        ParameterTrackBar39.Enabled = True

        ' From here the controls stand alone rather than in groups of four. Each has its own label
        ' and its own element key, but all of them pass the same first InitINI argument as the
        ' x-axis offsets, including the ones marked x-axis and y-axis.
        ParameterTrackBar40.InitParms(0, -25, 25, StringDecoder.ea(2043692224), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar40.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692261), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar40.Visible = True
        ParameterTrackBar40.Enabled = True

        ParameterTrackBar43.InitParms(0, -25, 25, StringDecoder.ea(2043692177), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar43.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692215), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar43.Visible = True
        ParameterTrackBar43.Enabled = True

        'x-axis
        ParameterTrackBar42.InitParms(0, -25, 25, StringDecoder.ea(2043692204), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar42.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692355), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar42.Visible = True
        ParameterTrackBar42.Enabled = True

        'y-axis
        ParameterTrackBar41.InitParms(0, -25, 25, StringDecoder.ea(2043692409), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar41.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692313), StringDecoder.ea(2043692960), _configFilePath)


        ParameterTrackBar41.Visible = True
        ParameterTrackBar41.Enabled = True

        ParameterTrackBar44.InitParms(0, -25, 25, StringDecoder.ea(2043692336), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar44.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692496), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar44.Visible = True
        ParameterTrackBar44.Enabled = True

        ParameterTrackBar45.InitParms(0, -25, 25, StringDecoder.ea(2043692495), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar45.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692527), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar45.Visible = True
        ParameterTrackBar45.Enabled = True

        ' BringToFront changes only the z-order among controls that share the same parent.
        ' SectionGroup11 then draws over any sibling it overlaps and receives the mouse where they
        ' overlap.
        SectionGroup11.BringToFront()

        ' Like the group starting at ParameterTrackBar38, this control ends InitParms with False
        ' and stores to the same constant string instead of _configFilePath. Its first InitINI
        ' argument matches none of the group roles above.
        ParameterTrackBar46.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, False)
        ParameterTrackBar46.InitINI(StringDecoder.ea(2043692421), StringDecoder.ea(2043692431), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))


        ParameterTrackBar46.Visible = True
        ParameterTrackBar45.Enabled = True

        FormControl64.Text = StringDecoder.ea(2043692465) & StringDecoder.ea(2043693798)
    End Sub


End Class
