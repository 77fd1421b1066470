' Startup setup for the main settings form: it places the title and section strip, decides which
' section groups and section buttons start shown or usable, and then binds numeric controls to
' stored settings. Each control gets two calls in a fixed order: InitParms with three numbers, two
' text arguments and two flags, then InitINI with three lookup arguments and a target file. Only
' after both calls are its Visible and Enabled flags set. Seventy-six of the controls form
' nineteen groups of four roles (show, cn, x, y), and a few others stand alone. One attribute read
' from the XML at _settingsXmlPath decides whether the cn control in each group accepts input. The
' fields _primaryFilePath and _configFilePath, plus one constant string, decide which file each
' control is bound to.
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' The method has no If statements, so the resulting form state depends only on the three path
    ''' fields, the XML attribute and what InitParms and InitINI do with their arguments. The XML
    ''' gate has to be read before the first cn control is configured, because enbBtns is used from
    ''' nud_cn onward; moving the gate read lower would leave enbBtns undeclared at its first use.
    ''' </summary>
    Private Sub LoadSettingsOnStartup()

        'set double buffering for smooth scrolling
        DoubleBuffered = True
        ' These fixed pixel values replace whatever position and size lblTitle and tlpSections had
        ' when this runs. The title's top is 9 and its height 44, so it ends at y = 53. The strip
        ' starts at y = 73, leaving a 20-pixel gap between them.
        lblTitle.Location = New Point(116, 9)
        lblTitle.Size = New Size(827, 44)

        ' The strip runs from x = 26 to 26 + 856 = 882, while the title runs from 116 to 116 + 827
        ' = 943. If the form width changes, both pairs of numbers need adjusting together.
        tlpSections.Location = New Point(26, 73)
        tlpSections.Size = New Size(856, 39)

        ' grpSection1, grpSection2 and grpSection4 are disabled here and hidden just below, so
        ' they can't receive mouse or keyboard input until other code turns them back on.
        grpSection1.Enabled = False
        grpSection2.Enabled = False
        grpSection4.Enabled = False
        ' grpSection5 is enabled here but hidden just below, so it takes no input until
        ' something makes it visible.
        grpSection5.Enabled = True
        ' FormControl40 is disabled here and hidden below, the same treatment as sections 1, 2 and
        ' 4. SectionGroup10 is enabled, and its Visible flag is not set anywhere in this method.
        FormControl40.Enabled = False
        SectionGroup10.Enabled = True

        ' Visibility is set after Enabled. In WinForms a hidden control gets no input whatever its
        ' Enabled value, so for these controls the hiding is what keeps them out of reach.
        grpSection1.Visible = False
        grpSection2.Visible = False
        grpSection4.Visible = False
        grpSection5.Visible = False
        FormControl40.Visible = False
        ' btnSection4 and btnSection5 start disabled, matching the hidden grpSection4 and
        ' grpSection5.
        btnSection4.Enabled = False

        btnSection5.Enabled = False
        ' Of this block, only btnSection3 starts enabled.
        btnSection3.Enabled = True
        btnSection2.Enabled = False
        ' btnSection1 and btnSection2 start disabled, like their groups, which are both disabled
        ' and hidden above.
        btnSection1.Enabled = False

        ' FormControl18 and FormControl17 are bound to _primaryFilePath, unlike the sliders below.
        ' Their numeric triples also differ: FormControl18 passes 0, 0, 300 and FormControl17
        ' passes 5, 1, 20, whereas every slider below passes 0, -25, 25. In each triple the first
        ' number lies within the span of the other two. Both controls end InitParms with two False
        ' flags.
        FormControl18.InitParms(0, 0, 300, StringDecoder.ea(2043692883), StringDecoder.ea(2043692914), False, False)
        ' The third InitINI argument here is the same text that the sliders pass as their fifth
        ' InitParms argument.
        FormControl18.InitINI(StringDecoder.ea(2043692898), StringDecoder.ea(2043692821), StringDecoder.ea(2043696262), _primaryFilePath)

        ' FormControl17 passes the same decoded text as its fourth InitParms argument and as its
        ' second InitINI argument. It also shares its first InitINI argument with FormControl18,
        ' so the two differ in InitINI only by the second and third arguments.
        FormControl17.InitParms(5, 1, 20, StringDecoder.ea(2043692805), StringDecoder.ea(2043696262), False, False)
        FormControl17.InitINI(StringDecoder.ea(2043692898), StringDecoder.ea(2043692805), StringDecoder.ea(2043692860), _primaryFilePath)

        ' This attribute is read from the XML in _settingsXmlPath, not from _configFilePath, so the
        ' switch is stored apart from the offsets it governs. Upper-casing makes the stored text
        ' match regardless of its case, but only if the value it is compared with on the next line
        ' is itself upper case.
        Dim gateValue = XmlHelper.ReadXmlAttribute(StringDecoder.ea(2043692836), StringDecoder.ea(2043692840), _settingsXmlPath, StringDecoder.ea(2043693047), False, False).ToUpper()
        ' With Dim and type inference, the first = assigns and the second compares two strings, so
        ' enbBtns is a Boolean. Unless the project sets Option Compare Text, the comparison is
        ' binary and case-sensitive, which is why gateValue was upper-cased first. ToUpper also
        ' uses the current culture. ToUpper is called directly on the XmlHelper result, so a
        ' Nothing result would throw NullReferenceException here, before any slider is set up.
        Dim enbBtns = gateValue = StringDecoder.ea(2043693055)

        ' This is the first of nineteen four-control groups. Within a group, all four controls
        ' share the second InitINI argument. Each role has its own first InitINI argument and its
        ' own fourth InitParms argument, and these repeat unchanged across the groups. For groups
        ' bound to _configFilePath, the last InitParms flag is True.
        nud_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        ' The third InitINI argument of a show control varies between groups; this one is also
        ' used by nud2_show. In groups 1 to 18, the cn and x controls pass
        ' StringDecoder.ea(2043692960) here.
        nud_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697878), StringDecoder.ea(2043692932), _configFilePath)
        nud_show.Visible = True
        nud_show.Enabled = True

        ' cn is the only role whose Enabled follows enbBtns. It is still made visible, so when the
        ' XML value does not match, the control shows its loaded value but does not accept input.
        nud_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697878), StringDecoder.ea(2043692960), _configFilePath)

        nud_cn.Visible = True
        ' This relies on the XML gate above having been read already. The same assignment is
        ' repeated in each of the nineteen groups, so a change to the gating rule must be made in
        ' every one of them.
        nud_cn.Enabled = enbBtns

        'x-axis
        nud_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        ' The x role always passes StringDecoder.ea(2043692123) as its first InitINI argument. The
        ' standalone trackbars further down reuse this same argument.
        nud_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697878), StringDecoder.ea(2043692960), _configFilePath)
        nud_x.Visible = True
        nud_x.Enabled = True

        'y-axis
        nud_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        ' The y role always passes StringDecoder.ea(2043692132) as its first InitINI argument. It
        ' differs from the x control only in that argument and in its caption.
        nud_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697878), StringDecoder.ea(2043692960), _configFilePath)
        nud_y.Visible = True
        nud_y.Enabled = True

        ' The second group matches the first except for its control names and its shared second
        ' InitINI argument. It even shares nud_show's third argument.
        nud2_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud2_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697700), StringDecoder.ea(2043692932), _configFilePath)
        nud2_show.Visible = True
        nud2_show.Enabled = True

        nud2_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud2_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697700), StringDecoder.ea(2043692960), _configFilePath)

        nud2_cn.Visible = True
        nud2_cn.Enabled = enbBtns

        'x-axis
        nud2_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud2_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697700), StringDecoder.ea(2043692960), _configFilePath)
        nud2_x.Visible = True
        nud2_x.Enabled = True

        'y-axis
        nud2_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud2_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697700), StringDecoder.ea(2043692960), _configFilePath)
        nud2_y.Visible = True
        nud2_y.Enabled = True

        ' nud3 and nud4 share the show third argument StringDecoder.ea(2043692141). Apart from
        ' their control names, they differ only in their second InitINI argument.
        nud3_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud3_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697674), StringDecoder.ea(2043692141), _configFilePath)
        nud3_show.Visible = True
        nud3_show.Enabled = True

        nud3_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud3_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697674), StringDecoder.ea(2043692960), _configFilePath)

        nud3_cn.Visible = True
        nud3_cn.Enabled = enbBtns

        'x-axis
        nud3_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud3_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697674), StringDecoder.ea(2043692960), _configFilePath)
        nud3_x.Visible = True
        nud3_x.Enabled = True

        'y-axis
        nud3_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud3_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697674), StringDecoder.ea(2043692960), _configFilePath)
        nud3_y.Visible = True
        nud3_y.Enabled = True

        ' This group's second InitINI argument, StringDecoder.ea(2043697688), is used by no other
        ' group. A mismatch here would make two groups share stored values.
        nud4_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud4_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697688), StringDecoder.ea(2043692141), _configFilePath)
        nud4_show.Visible = True
        nud4_show.Enabled = True

        nud4_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud4_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697688), StringDecoder.ea(2043692960), _configFilePath)

        nud4_cn.Visible = True
        nud4_cn.Enabled = enbBtns

        'x-axis
        nud4_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud4_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697688), StringDecoder.ea(2043692960), _configFilePath)
        nud4_x.Visible = True
        nud4_x.Enabled = True

        'y-axis
        nud4_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud4_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697688), StringDecoder.ea(2043692960), _configFilePath)
        nud4_y.Visible = True
        nud4_y.Enabled = True


        ' nud5_show's third InitINI argument, StringDecoder.ea(2043692048), appears in no other
        ' call in this method.
        nud5_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud5_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697774), StringDecoder.ea(2043692048), _configFilePath)


        nud5_show.Visible = True
        nud5_show.Enabled = True

        nud5_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud5_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697774), StringDecoder.ea(2043692960), _configFilePath)

        nud5_cn.Visible = True
        nud5_cn.Enabled = enbBtns

        'x-axis
        nud5_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud5_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697774), StringDecoder.ea(2043692960), _configFilePath)
        nud5_x.Visible = True
        nud5_x.Enabled = True

        'y-axis
        nud5_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud5_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697774), StringDecoder.ea(2043692960), _configFilePath)
        nud5_y.Visible = True
        nud5_y.Enabled = True

        ' nud6_show, nud7_show and nud14_show pass the same third InitINI argument,
        ' StringDecoder.ea(2043692059).
        nud6_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud6_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697788), StringDecoder.ea(2043692059), _configFilePath)


        nud6_show.Visible = True
        nud6_show.Enabled = True

        nud6_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud6_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697788), StringDecoder.ea(2043692960), _configFilePath)

        nud6_cn.Visible = True
        nud6_cn.Enabled = enbBtns

        'x-axis
        nud6_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud6_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697788), StringDecoder.ea(2043692960), _configFilePath)
        nud6_x.Visible = True
        nud6_x.Enabled = True

        'y-axis
        nud6_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud6_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697788), StringDecoder.ea(2043692960), _configFilePath)
        nud6_y.Visible = True
        nud6_y.Enabled = True


        ' Group seven follows the same role pattern and the same enbBtns gating on its cn control
        ' as group six. Only the control names and the shared second argument change.
        nud7_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud7_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697730), StringDecoder.ea(2043692059), _configFilePath)


        nud7_show.Visible = True
        nud7_show.Enabled = True

        nud7_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud7_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697730), StringDecoder.ea(2043692960), _configFilePath)

        nud7_cn.Visible = True
        nud7_cn.Enabled = enbBtns

        'x-axis
        nud7_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud7_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697730), StringDecoder.ea(2043692960), _configFilePath)
        nud7_x.Visible = True
        nud7_x.Enabled = True

        'y-axis
        nud7_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud7_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697730), StringDecoder.ea(2043692960), _configFilePath)
        nud7_y.Visible = True
        nud7_y.Enabled = True

        ' From nud8 through nud13, the show controls all pass StringDecoder.ea(2043692046) as
        ' their third argument. That is the longest run of one value among the show roles.
        nud8_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud8_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043697744), StringDecoder.ea(2043692046), _configFilePath)


        nud8_show.Visible = True
        nud8_show.Enabled = True

        nud8_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud8_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043697744), StringDecoder.ea(2043692960), _configFilePath)

        nud8_cn.Visible = True
        nud8_cn.Enabled = enbBtns

        'x-axis
        nud8_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud8_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043697744), StringDecoder.ea(2043692960), _configFilePath)
        nud8_x.Visible = True
        nud8_x.Enabled = True

        'y-axis
        nud8_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud8_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043697744), StringDecoder.ea(2043692960), _configFilePath)
        nud8_y.Visible = True
        nud8_y.Enabled = True

        ' In groups 9 to 17, the second InitINI argument comes from a different numeric block than
        ' in groups 1 to 8. The role arguments stay unchanged.
        nud9_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud9_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696550), StringDecoder.ea(2043692046), _configFilePath)
        nud9_show.Visible = True
        nud9_show.Enabled = True

        nud9_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud9_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696550), StringDecoder.ea(2043692960), _configFilePath)

        nud9_cn.Visible = True
        nud9_cn.Enabled = enbBtns

        'x-axis
        nud9_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud9_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696550), StringDecoder.ea(2043692960), _configFilePath)
        nud9_x.Visible = True
        nud9_x.Enabled = True

        'y-axis
        nud9_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud9_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696550), StringDecoder.ea(2043692960), _configFilePath)
        nud9_y.Visible = True
        nud9_y.Enabled = True

        ' The tenth group matches the ninth apart from its control names and its second InitINI
        ' argument.
        nud10_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud10_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696564), StringDecoder.ea(2043692046), _configFilePath)
        nud10_show.Visible = True
        nud10_show.Enabled = True

        nud10_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud10_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696564), StringDecoder.ea(2043692960), _configFilePath)

        nud10_cn.Visible = True
        nud10_cn.Enabled = enbBtns

        'x-axis
        nud10_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud10_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696564), StringDecoder.ea(2043692960), _configFilePath)
        nud10_x.Visible = True
        nud10_x.Enabled = True

        'y-axis
        nud10_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud10_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696564), StringDecoder.ea(2043692960), _configFilePath)
        nud10_y.Visible = True
        nud10_y.Enabled = True

        ' The eleventh group keeps the StringDecoder.ea(2043692046) show argument shared since
        ' nud8.
        nud11_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud11_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696538), StringDecoder.ea(2043692046), _configFilePath)
        nud11_show.Visible = True
        nud11_show.Enabled = True

        nud11_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud11_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696538), StringDecoder.ea(2043692960), _configFilePath)

        nud11_cn.Visible = True
        nud11_cn.Enabled = enbBtns

        'x-axis
        nud11_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud11_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696538), StringDecoder.ea(2043692960), _configFilePath)
        nud11_x.Visible = True
        nud11_x.Enabled = True

        'y-axis
        nud11_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud11_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696538), StringDecoder.ea(2043692960), _configFilePath)
        nud11_y.Visible = True
        nud11_y.Enabled = True


        ' The twelfth group likewise uses the show argument shared from nud8 onward, with its own
        ' second InitINI argument.
        nud12_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud12_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696616), StringDecoder.ea(2043692046), _configFilePath)
        nud12_show.Visible = True
        nud12_show.Enabled = True

        nud12_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud12_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696616), StringDecoder.ea(2043692960), _configFilePath)

        nud12_cn.Visible = True
        nud12_cn.Enabled = enbBtns

        'x-axis
        nud12_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud12_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696616), StringDecoder.ea(2043692960), _configFilePath)
        nud12_x.Visible = True
        nud12_x.Enabled = True

        'y-axis
        nud12_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud12_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696616), StringDecoder.ea(2043692960), _configFilePath)
        nud12_y.Visible = True
        nud12_y.Enabled = True

        ' In group thirteen, the show, cn and x controls keep the usual third arguments, but the y
        ' control below does not.
        nud13_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud13_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696638), StringDecoder.ea(2043692046), _configFilePath)
        nud13_show.Visible = True
        nud13_show.Enabled = True

        nud13_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud13_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696638), StringDecoder.ea(2043692960), _configFilePath)

        nud13_cn.Visible = True
        nud13_cn.Enabled = enbBtns


        'x-axis
        nud13_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud13_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696638), StringDecoder.ea(2043692960), _configFilePath)
        nud13_x.Visible = True
        nud13_x.Enabled = True

        'y-axis
        nud13_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        ' nud13_y passes StringDecoder.ea(2043692081) as its third argument, the value nud15_show
        ' and nud16_show use. The other y controls in groups 1 to 18 pass
        ' StringDecoder.ea(2043692960).
        nud13_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696638), StringDecoder.ea(2043692081), _configFilePath)
        nud13_y.Visible = True
        nud13_y.Enabled = True


        ' The fourteenth group's show control returns to the third argument used by nud6_show and
        ' nud7_show.
        nud14_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud14_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696588), StringDecoder.ea(2043692059), _configFilePath)
        nud14_show.Visible = True
        nud14_show.Enabled = True

        nud14_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud14_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696588), StringDecoder.ea(2043692960), _configFilePath)

        nud14_cn.Visible = True
        nud14_cn.Enabled = enbBtns


        'x-axis
        nud14_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud14_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696588), StringDecoder.ea(2043692960), _configFilePath)
        nud14_x.Visible = True
        nud14_x.Enabled = True

        'y-axis
        nud14_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud14_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696588), StringDecoder.ea(2043692960), _configFilePath)
        nud14_y.Visible = True
        nud14_y.Enabled = True

        ' nud15_show and nud16_show share their third InitINI argument with nud13_y.
        nud15_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud15_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696594), StringDecoder.ea(2043692081), _configFilePath)
        nud15_show.Visible = True
        nud15_show.Enabled = True

        nud15_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud15_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696594), StringDecoder.ea(2043692960), _configFilePath)

        nud15_cn.Visible = True
        nud15_cn.Enabled = enbBtns


        'x-axis
        nud15_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud15_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696594), StringDecoder.ea(2043692960), _configFilePath)
        nud15_x.Visible = True
        nud15_x.Enabled = True

        'y-axis
        nud15_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud15_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696594), StringDecoder.ea(2043692960), _configFilePath)
        nud15_y.Visible = True
        nud15_y.Enabled = True


        ' Group sixteen's second InitINI argument, StringDecoder.ea(2043696425), is next to group
        ' seventeen's in value, but each is distinct, so the two groups stay separate.
        nud16_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud16_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696425), StringDecoder.ea(2043692081), _configFilePath)
        nud16_show.Visible = True
        nud16_show.Enabled = True

        nud16_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud16_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696425), StringDecoder.ea(2043692960), _configFilePath)

        nud16_cn.Visible = True
        nud16_cn.Enabled = enbBtns


        'x-axis
        nud16_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud16_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696425), StringDecoder.ea(2043692960), _configFilePath)
        nud16_x.Visible = True
        nud16_x.Enabled = True

        'y-axis
        nud16_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud16_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696425), StringDecoder.ea(2043692960), _configFilePath)
        nud16_y.Visible = True
        nud16_y.Enabled = True

        ' nud17_show's third argument, StringDecoder.ea(2043692068), appears nowhere else in this
        ' method.
        nud17_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud17_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043696416), StringDecoder.ea(2043692068), _configFilePath)
        nud17_show.Visible = True
        nud17_show.Enabled = True

        nud17_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud17_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043696416), StringDecoder.ea(2043692960), _configFilePath)

        nud17_cn.Visible = True
        nud17_cn.Enabled = enbBtns


        'x-axis
        nud17_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud17_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043696416), StringDecoder.ea(2043692960), _configFilePath)
        nud17_x.Visible = True
        nud17_x.Enabled = True

        'y-axis
        nud17_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud17_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043696416), StringDecoder.ea(2043692960), _configFilePath)
        nud17_y.Visible = True
        nud17_y.Enabled = True


        ' nud18_show passes StringDecoder.ea(2043692960) as its third argument. That is the value
        ' the cn, x and y roles use; the other show controls in groups 1 to 17 pass a different
        ' one.
        nud18_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, True)
        nud18_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043699055), StringDecoder.ea(2043692960), _configFilePath)
        nud18_show.Visible = True
        nud18_show.Enabled = True

        nud18_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, True)
        nud18_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043699055), StringDecoder.ea(2043692960), _configFilePath)

        nud18_cn.Visible = True
        nud18_cn.Enabled = enbBtns


        'x-axis
        nud18_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, True)
        nud18_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043699055), StringDecoder.ea(2043692960), _configFilePath)
        nud18_x.Visible = True
        nud18_x.Enabled = True

        'y-axis
        nud18_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, True)
        nud18_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043699055), StringDecoder.ea(2043692960), _configFilePath)
        nud18_y.Visible = True
        nud18_y.Enabled = True

        ' The nineteenth group ends InitParms with False instead of True. In InitINI it also
        ' replaces both the third argument and the file. The third argument is the same text
        ' passed as the fifth InitParms argument. The file is the constant
        ' StringDecoder.ea(2043692241) rather than _configFilePath, so this group's file is chosen
        ' independently of _configFilePath.
        nud19_show.InitParms(0, -25, 25, StringDecoder.ea(2043693027), StringDecoder.ea(2043696262), False, False)
        nud19_show.InitINI(StringDecoder.ea(2043692947), StringDecoder.ea(2043692079), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))
        nud19_show.Visible = True
        nud19_show.Enabled = True

        nud19_cn.InitParms(0, -25, 25, StringDecoder.ea(2043692943), StringDecoder.ea(2043696262), False, False)
        nud19_cn.InitINI(StringDecoder.ea(2043692991), StringDecoder.ea(2043692079), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))

        nud19_cn.Visible = True
        ' Even though its storage differs, nud19_cn is still gated by the same XML attribute as
        ' the other cn controls.
        nud19_cn.Enabled = enbBtns

        'x-axis
        nud19_x.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, False)
        nud19_x.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692079), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))
        nud19_x.Visible = True
        nud19_x.Enabled = True

        'y-axis
        nud19_y.InitParms(0, -25, 25, StringDecoder.ea(2043692107), StringDecoder.ea(2043696262), False, False)
        nud19_y.InitINI(StringDecoder.ea(2043692132), StringDecoder.ea(2043692079), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))
        nud19_y.Visible = True
        nud19_y.Enabled = True

        ' ParameterTrackBar40 to 45 use the same 0, -25, 25 triple, third InitINI argument and
        ' _configFilePath as the groups. Each passes the x role's first InitINI argument together
        ' with its own second argument and caption. So they stand alone rather than forming groups
        ' of four, and none of them is tied to enbBtns.
        ParameterTrackBar40.InitParms(0, -25, 25, StringDecoder.ea(2043692224), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar40.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692261), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar40.Visible = True
        ParameterTrackBar40.Enabled = True

        ' The trackbars are set up in the order 40, 43, 42, 41, 44, 45. No call in this method
        ' takes a value produced by another, so the order only matters if InitINI or InitParms has
        ' side effects beyond the control itself.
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
        ' ParameterTrackBar41 passes the same first InitINI argument as ParameterTrackBar42 and
        ' the other trackbars. Its second argument and caption are what set it apart.
        ParameterTrackBar41.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692313), StringDecoder.ea(2043692960), _configFilePath)


        ParameterTrackBar41.Visible = True
        ParameterTrackBar41.Enabled = True

        ParameterTrackBar44.InitParms(0, -25, 25, StringDecoder.ea(2043692336), StringDecoder.ea(2043696262), False, True)
        ' ParameterTrackBar44 and ParameterTrackBar45 follow the same pattern, each with its own
        ' second argument and caption.
        ParameterTrackBar44.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692496), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar44.Visible = True
        ParameterTrackBar44.Enabled = True

        ParameterTrackBar45.InitParms(0, -25, 25, StringDecoder.ea(2043692495), StringDecoder.ea(2043696262), False, True)
        ParameterTrackBar45.InitINI(StringDecoder.ea(2043692123), StringDecoder.ea(2043692527), StringDecoder.ea(2043692960), _configFilePath)

        ParameterTrackBar45.Visible = True
        ParameterTrackBar45.Enabled = True

        ' BringToFront moves SectionGroup11 to the top of its parent's z-order. Where it overlaps
        ' sibling controls, it is drawn above them and receives mouse input in the overlapping
        ' area.
        SectionGroup11.BringToFront()

        ' Like the group starting at nud19_show, this control ends InitParms with False
        ' and stores to the same constant string instead of _configFilePath. Its first InitINI
        ' argument matches none of the group roles above.
        ParameterTrackBar46.InitParms(0, -25, 25, StringDecoder.ea(2043692970), StringDecoder.ea(2043696262), False, False)
        ' Its fourth InitParms argument is the x role's caption text, shared with the x controls
        ' in each group.
        ParameterTrackBar46.InitINI(StringDecoder.ea(2043692421), StringDecoder.ea(2043692431), StringDecoder.ea(2043696262), StringDecoder.ea(2043692241))


        ParameterTrackBar46.Visible = True
        ParameterTrackBar45.Enabled = True

        ' The caption is two decoded strings joined with &, so there is no separator between them
        ' unless one of the parts contains it.
        FormControl64.Text = StringDecoder.ea(2043692465) & StringDecoder.ea(2043693798)
    End Sub


End Class
