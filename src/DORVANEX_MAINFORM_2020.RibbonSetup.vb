' Builds the main form's ribbon at run time. It creates the tab items, puts them in the ribbon
' header, styles the ribbon and its title-bar buttons, then fills each tab's panel with tool
' strips. Most strips follow one pattern: items are created and added in a fixed order, the strip
' is placed on a tab panel, each item is read back into a form field by its position, and only
' then are event handlers attached. Several tabs, strips and buttons depend on
' ApplicationEmpresaUser, Utilities._AppID or Utilities.Version1, so the same method yields a
' different ribbon for each user. Every icon is loaded from a file under Resources_Dir.
Imports Syncfusion.Windows.Forms.Tools

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Runs as one long sequence with no error handling. DORVANEXRibbon, Resources_Dir,
    ''' Font_Arial_9 and ApplicationEmpresaUser must already hold usable values before the call.
    ''' Image.FromFile throws FileNotFoundException when a file is missing, and OutOfMemoryException
    ''' when a file is not a valid image. Either exception stops the method at that point. Every
    ''' strip and handler after the failing line is then never built or wired, so one missing icon
    ''' can leave whole tabs empty.
    ''' </summary>
    Public Sub Initialize_DORVANEX_Ribbon()

        ' Each tab item gets its own Font instance, with size 9.5 in the regular style. The family
        ' names are plain strings ("SEGOE" here, "ARIAL" for the Map tab). System.Drawing falls
        ' back to a default family when a name does not match an installed font, so a misspelled
        ' name changes the look without raising an error. Preferences, Traffic_Demog, OUTLET, MAP,
        ' Planner, Support, Clear, Window and DORVANEX_PROD set AutoSize; TRADEAREA and
        ' Areas_Polygons leave it at its default.
        Preferences = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "Preferences",
            .AutoSize = True,
            .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }

        Traffic_Demog = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "Traffic / Demographics",
            .AutoSize = True,
            .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }

        ' TRADEAREA is created like the other tabs but has no AutoSize setting, so its width
        ' follows the control's default sizing.
        TRADEAREA = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
         .Text = "Trade Area",
         .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }

        OUTLET = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "Outlet",
            .AutoSize = True,
            .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }

        MAP = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "Map",
            .AutoSize = True,
            .Font = New System.Drawing.Font("ARIAL", 9.5, FontStyle.Regular)
        }

        Planner = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "Planner",
            .AutoSize = True,
            .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }

        Support = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "Support",
            .AutoSize = True,
            .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }

        Areas_Polygons = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "Areas / Polygons",
            .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }

        Clear = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "Clear",
            .AutoSize = True,
            .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }
        Window = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "Window",
            .AutoSize = True,
            .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }
        DORVANEX_PROD = New Syncfusion.Windows.Forms.Tools.ToolStripTabItem With {
            .Text = "DORVANEX Prod",
            .AutoSize = True,
            .Font = New System.Drawing.Font("SEGOE", 9.5, FontStyle.Regular)
        }
        ' The order of the AddMainItem calls is the order in which the tabs are added to the
        ' header. The sequence is Preferences, Traffic / Demographics, Outlet, Map, then
        ' optionally Planner, then Support, Areas / Polygons, Clear, Window, and optionally
        ' DORVANEX Prod.
        With DORVANEXRibbon

            ' Add the tabs to the .Header.MainItems collection.
            With .Header
                .AddMainItem(Preferences)

                .AddMainItem(Traffic_Demog)

                .AddMainItem(OUTLET)
                .AddMainItem(MAP)
                ' The Planner tab joins the header only when the application ID is Planner. Its
                ' panel is still filled with the Analysis, Simulations and Quadrant strips further
                ' down for any application ID, because those strips are added without this check.
                If Utilities._AppID = Utilities.AppID.Planner Then
                    .AddMainItem(Planner)
                End If

                .AddMainItem(Support)
                .AddMainItem(Areas_Polygons)
                .AddMainItem(Clear)
                .AddMainItem(Window)
                ' The string comparison is an exact, case-sensitive match. A user value of
                ' "Dorvanex" does not get the production tab. Other blocks below use the same
                ' literal with the same comparison, so they agree on one user.
                If ApplicationEmpresaUser = "DORVANEX" Then
                    .AddMainItem(DORVANEX_PROD)
                End If


            End With

            ' Auto display lets the ribbon decide how it shows its panels, and Office2007 picks
            ' the renderer that the colour-scheme buttons on the Preferences tab work against.
            .DisplayOption = Syncfusion.Windows.Forms.Tools.RibbonDisplayOption.Auto
            .RibbonStyle = Syncfusion.Windows.Forms.Tools.RibbonStyle.Office2007


            ' The file path is built by plain string concatenation, so Resources_Dir must end with
            ' a path separator. For example, "Res\" gives "Res\DORVANEX transp.png", while "Res"
            ' would give "ResDORVANEX transp.png" and FromFile would throw. Every other image in
            ' this method depends on the same rule.
            .MenuButtonImage = Image.FromFile(Resources_Dir & "DORVANEX transp.png")
            .MenuButtonAutoSize = True
            ' The Outlet tab is selected when the form first shows, even though Preferences and
            ' Traffic / Demographics come before it in the header.
            .SelectedTab = OUTLET
            ' A height of 110 is set together with AutoSize. The ribbon may therefore resize
            ' itself once its strips are laid out, so 110 acts only as a starting height.
            .Height = 110
            .AutoSize = True
            ' Update forces the ribbon to repaint now with the header tabs and style just applied,
            ' before the title buttons and strips are added.
            .Update()
        End With

        'customize ribbon Titlebar bottoms.

        Dim Close_titleButton As New Syncfusion.Windows.Forms.Tools.RibbonTitleButton() With {
            .Image = Image.FromFile(Resources_Dir & "iconsclose24.png"),
            .ToolTipText = "Close form",
            .HoverBackColor = Color.Gray
        }
        ' Assigning new RibbonTitleButton objects replaces the ribbon's own close, minimise and
        ' maximise buttons. Each one gets its own icon file, its tooltip and a gray hover colour,
        ' and the same Resources_Dir path rule applies to each icon.
        DORVANEXRibbon.CloseButton = Close_titleButton

        Dim Min_titleButton As New Syncfusion.Windows.Forms.Tools.RibbonTitleButton() With {
            .Image = Image.FromFile(Resources_Dir & "icons8-minimize-window-24.png"),
            .ToolTipText = "Min form",
            .HoverBackColor = Color.Gray
        }

        DORVANEXRibbon.MinimizeButton = Min_titleButton

        Dim Max_titleButton As New Syncfusion.Windows.Forms.Tools.RibbonTitleButton() With {
            .Image = Image.FromFile(Resources_Dir & "iconMaximize.png"),
            .ToolTipText = "Max form",
            .HoverBackColor = Color.Gray
        }

        DORVANEXRibbon.MaximizeButton = Max_titleButton


        ' With automatic tool-strip layout on, the ribbon arranges the strips added below within
        ' each tab panel. That is why most strips also set AutoSize, and why their Size values act
        ' as starting sizes.
        DORVANEXRibbon.AutoLayoutToolStrip = True

        ' Positions are assigned after the tabs are already in the header. They give Outlet, Trade
        ' Area, Traffic / Demographics and Map the ranks one to four.
        OUTLET.Position = 1
        TRADEAREA.Position = 2
        Traffic_Demog.Position = 3
        MAP.Position = 4

        ' *******************************************************
        '  Preferences TAB TOOL STRIPS >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
        '******************************************************
        Dim ts_panel As New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        ' Four Preferences and Traffic strips are declared together: ts_panel holds Settings,
        ' ts_panel2 holds Color Scheme, TS_panel3 holds the MAP check boxes and TS_panel4 holds
        ' Traffic. The colour-scheme strip is added to the Preferences panel first, so it appears
        ' before Settings despite its number.
        Dim ts_panel2 As New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Dim TS_panel3 As New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Dim TS_panel4 As New Syncfusion.Windows.Forms.Tools.ToolStripEx()

        With ts_panel2

            .Text = "Color Scheme"

            .Font = Font_Arial_9
            .AutoSize = True
            .Size = New System.Drawing.Size(170, 33)
            .ImageScalingSize = New System.Drawing.Size(25, 25)

            ' The string given to the ToolStripButton constructor becomes the button's initial
            ' Text, not its Name, and the .Text in the initializer replaces it straight away.
            ' Fields are bound by position below, not by this string, so the string has no effect
            ' on binding.
            .Items.Add(New ToolStripButton("TS_btn_Black") With {
               .Text = "Black",
                .Image = Image.FromFile(Resources_Dir & "black.png")
            })

            .Items.Add(New ToolStripButton("TS_btn_Blue") With {
                .Text = "Blue",
                .Image = Image.FromFile(Resources_Dir & "blue.png")
            })

            .Items.Add(New ToolStripButton("TS_btn_Silver") With {
                .Text = "Gray",
                .Image = Image.FromFile(Resources_Dir & "gray.png")
            })
        End With

        Me.Preferences.Panel.AddToolStrip(ts_panel2)
        ' The read-back relies entirely on the order of Items.Add above: 0 is Black, 1 is Blue and
        ' 2 is the button shown as Gray, stored in TS_btn_Silver. Reordering the adds would
        ' silently attach each handler to a different colour.
        TS_btn_Black = CType(ts_panel2.Items(0), ToolStripButton)
        TS_btn_Blue = CType(ts_panel2.Items(1), ToolStripButton)
        TS_btn_Silver = CType(ts_panel2.Items(2), ToolStripButton)

        ' Handlers are attached only after the fields hold the added buttons, so each click routes
        ' to the handler named for that button's colour.
        AddHandler TS_btn_Black.Click, AddressOf BlackColorSchemeButton_Click
        AddHandler TS_btn_Blue.Click, AddressOf BlueColorSchemeButton_Click
        AddHandler TS_btn_Silver.Click, AddressOf SilverColorSchemeButton_Click
        '   Settings

        With ts_panel

            .Text = "Settings"
            .AutoSize = True

            .Font = Font_Arial_9

            .Size = New System.Drawing.Size(220, 33)


            .ImageScalingSize = New System.Drawing.Size(25, 25)
            ' The General button is made with the parameterless constructor and is bound to the
            ' Settings field through index 0. Any button inserted before it would move it and
            ' break that binding.
            .Items.Add(New ToolStripButton() With {
                .Text = "General",
                .Image = Image.FromFile(Resources_Dir & "Settings3.png")
            })
            .Items.Add(New ToolStripButton("TS_TRADEAREA_SETTINGS") With {
                .Text = "Trade Area",
                .Image = Image.FromFile(Resources_Dir & "TradeAreaNew.png")
            })

            ' This button sets an explicit 40 by 35 size, but AutoSize is also on, so the text and
            ' image decide the final size. SizeToFit scales its image to the strip's 25 by 25
            ' ImageScalingSize.
            .Items.Add(New ToolStripButton("TS_btn_Demog_Settings") With {
                .Text = "Traf. & Demog.",
                .AutoSize = True,
                .TextAlign = ContentAlignment.MiddleCenter,
                .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .TextImageRelation = TextImageRelation.ImageBeforeText,
                .Image = Image.FromFile(Resources_Dir & "Settings3.png"),
                .Size = New System.Drawing.Size(40, 35)
            })

        End With

        Me.Preferences.Panel.AddToolStrip(ts_panel)

        ' Index 0 is General, 1 is Trade Area and 2 is Traf. & Demog. All three are
        ' ToolStripButtons, so a reorder would not throw an exception; it would only attach the
        ' wrong handler to each button.
        Settings = CType(ts_panel.Items(0), ToolStripButton)
        TS_TRADEAREA_SETTINGS = CType(ts_panel.Items(1), ToolStripButton)
        TS_btn_Demog_Settings = CType(ts_panel.Items(2), ToolStripButton)

        AddHandler Settings.Click, AddressOf Preferences_Settings_Click
        AddHandler TS_TRADEAREA_SETTINGS.Click, AddressOf TS_TRADEAREA_SETTINGS_Click
        AddHandler TS_btn_Demog_Settings.Click, AddressOf TS_btn_Traf_Demog_settingsClick

        '  MAP AREA SHOWS ON MAP >>>>>>>>>>>>>>>>>>>>
        With TS_panel3

            .Text = "MAP"
            .Font = Font_Arial_9
            .AutoSize = True

            .Size = New System.Drawing.Size(320, 33)
            .ImageScalingSize = New System.Drawing.Size(25, 25)


            ' Each check box is stored in its form field before it is added, and then read back
            ' from the same slot further down. As long as the add order stays the same, the
            ' read-back returns the very same object, so the field and the strip item never
            ' differ.
            Me.TSckbxQuickPanel = New ToolStripCheckBox With {
                .Text = "Quick Panel",
                .BackColor = Color.Transparent
            }

            .Items.Add(TSckbxQuickPanel)

            Me.TS_CKBX_ZOOMToolView = New ToolStripCheckBox With {
                .Text = "View Zoom",
                .BackColor = Color.Transparent
            }

            .Items.Add(TS_CKBX_ZOOMToolView)

            Me.ckbx_center_cross = New ToolStripCheckBox With {
                .Text = "Center Cross",
                .BackColor = Color.Transparent
            }


            .Items.Add(ckbx_center_cross)
            ' Added only for "DORVANEX", after the three fixed check boxes, so it always lands at
            ' slot 3 when present.
            If ApplicationEmpresaUser = "DORVANEX" Then
                Me.TS_CHECK_Production = New ToolStripCheckBox With {
                    .Text = "DORVANEX Prod",
                    .BackColor = Color.Transparent
                }


                .Items.Add(TS_CHECK_Production)
            End If
        End With

        Me.Preferences.Panel.AddToolStrip(TS_panel3)
        TSckbxQuickPanel = CType(TS_panel3.Items(0), ToolStripCheckBox)
        TSckbxQuickPanel.Checked = True  ' required to start-up with Quick panel showing.

        TS_CKBX_ZOOMToolView = CType(TS_panel3.Items(1), ToolStripCheckBox)
        ' The initial checked states are set before any handler is attached further down. These
        ' start-up values therefore do not run the View Zoom, Center Cross or Quick Panel
        ' handlers.
        TS_CKBX_ZOOMToolView.Checked = True

        ckbx_center_cross = CType(TS_panel3.Items(2), ToolStripCheckBox)
        ckbx_center_cross.Checked = True


        ' Slot 3 exists only when the "DORVANEX" check box was added above, so this read must stay
        ' under the same condition. Without the condition, Items(3) throws
        ' ArgumentOutOfRangeException for other users.
        If ApplicationEmpresaUser = "DORVANEX" Then
            TS_CHECK_Production = CType(TS_panel3.Items(3), ToolStripCheckBox)
        End If


        ' Quick Panel is wired to Click, while View Zoom and Center Cross are wired to
        ' CheckStateChanged. Quick Panel's handler therefore follows user clicks rather than every
        ' change to Checked.
        AddHandler TSckbxQuickPanel.Click, AddressOf TSckbxQuickPanel_CheckStateChanged

        AddHandler TS_CKBX_ZOOMToolView.CheckStateChanged, AddressOf TS_CKBX_ZOOMToolView_CheckStateChanged


        ' The production check box is created, read back and wired only under this same condition.
        ' The field is not assigned anywhere else in this method, so the condition has to stay
        ' identical at all three points.
        If ApplicationEmpresaUser = "DORVANEX" Then
            AddHandler TS_CHECK_Production.Click, AddressOf TS_CHECK_Production_Click
        End If
        AddHandler ckbx_center_cross.CheckStateChanged, AddressOf Tckbx_center_cross_CheckedChanged

        '******************************************************************
        '***********   TRAFFIC / DEMOGRAPHICS   TOOL STRIPS ***************
        'AREA CONTAINING THE TRAFFIC SWITCH <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

        With TS_panel4
            .Text = "Traffic"
            .Font = Font_Arial_9
            ' The Metro launcher style gives the strip a launcher button in its caption area. No
            ' launcher handler is attached in this method.
            .LauncherStyle() = Syncfusion.Windows.Forms.Tools.LauncherStyle.Metro
            .AutoSize = True
            .Size = New System.Drawing.Size(300, 33)
            .ImageScalingSize = New System.Drawing.Size(25, 30)
            ' Slot 0 is a fixed 55 by 33 image with empty text and no scaling, so the traffic icon
            ' keeps its native size. It is never read into a field or given a handler, which is
            ' why the bound traffic items start at index 1.
            .Items.Add(New ToolStripButton("Traffic_btn") With {
                .Text = "",
                .TextAlign = ContentAlignment.MiddleCenter,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .AutoSize = False,
                .Size = New System.Drawing.Size(55, 33),
                .ImageScaling = ToolStripItemImageScaling.None,
                .Image = Image.FromFile(Resources_Dir & "TrafficSmall6.png")
            })

            ' The three check boxes below start unchecked, and Labels gets a fixed 70-pixel width
            ' because its AutoSize is off.
            Me.CkBx_Traffic_Show = New ToolStripCheckBox With {
                .Text = "Turn On",
                .Checked = False,
                .BackColor = Color.Transparent
            }

            .Items.Add(CkBx_Traffic_Show)


            Me.CkBox_Traffic_Label = New ToolStripCheckBox With {
                .Text = "Labels",
                .Checked = False,
                .Size = New System.Drawing.Size(70, 33),
                .AutoSize = False,
                .BackColor = Color.Transparent
            }

            .Items.Add(CkBox_Traffic_Label)

            Me.ckbxMoveTraffic = New ToolStripCheckBox With {
                .AutoSize = True,
                .Text = "Reposition",
                .Checked = False,
                .Size = New System.Drawing.Size(100, 33),
                .BackColor = Color.Transparent
            }

            .Items.Add(ckbxMoveTraffic)

            Me.CkBxNewTraffic = New ToolStripCheckBox With {
                .AutoSize = True,
                .Text = "New",
                .Checked = False,
                .BackColor = Color.Transparent
            }

            .Items.Add(CkBxNewTraffic)

            .Items.Add(New ToolStripButton("TS_btn_ReloadTraffic") With {
                .AutoSize = True,
                .Text = "Reload TC",
                .TextAlign = ContentAlignment.MiddleCenter,
                .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .Image = Image.FromFile(Resources_Dir & "Reload.png")
            })

            ' Visualize is a ToolStripButton with CheckOnClick, not a check box. Each click flips
            ' its Checked property and raises CheckedChanged, which is the event wired to it
            ' below, so it behaves as a toggle despite the CKBX in its field name.
            Me.TS_CKBX_Traffic_Visualize = New ToolStripButton With {
                .AutoSize = True,
                .CheckOnClick = True,
                .Text = "Visualize",
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .Size = New System.Drawing.Size(69, 33),
                .BackColor = Color.Transparent,
                .Image = Image.FromFile(Resources_Dir & "Visualize.png")
            }


            .Items.Add(TS_CKBX_Traffic_Visualize)


            ' TC Seq. is a check box that also shows an image from a .jpg file, using ImageAndText
            ' display.
            Me.tsbCrearSequence = New ToolStripCheckBox() With {
                .AutoSize = True,
                .Text = "TC Seq.",
                .Checked = False,
                .Size = New System.Drawing.Size(55, 33),
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .Image = Image.FromFile(Resources_Dir & "ImageList.jpg")
            }


            .Items.Add(tsbCrearSequence)

            Me.TS_btn_Traf_Them_Create = New ToolStripButton With {
                .AutoSize = True,
                .Text = "Vis_Create",
                .Image = Image.FromFile(Resources_Dir & "Thematic_Small.png"),
                .Size = New System.Drawing.Size(75, 33),
                .BackColor = Color.Transparent,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            }

            .Items.Add(TS_btn_Traf_Them_Create)

            .Items.Add(New ToolStripButton("TS_Calc_Traffic_btn") With {
                .Text = "Process Traf.",
                .TextAlign = ContentAlignment.MiddleCenter,
                .Size = New System.Drawing.Size(60, 33),
                .AutoSize = True,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .Image = Image.FromFile(Resources_Dir & "Calc_traf_3.png")
            })

        End With

        Me.Traffic_Demog.Panel.AddToolStrip(TS_panel4)

        ' The positions map as follows: 1 Turn On, 2 Labels, 3 Reposition, 4 New, 5 Reload TC, 6
        ' Visualize, 7 TC Seq., 8 Vis_Create, 9 Process Traf. A check box and a button cannot cast
        ' into each other's type. If an item is inserted, for example before New, the
        ' ToolStripButton Reload TC lands in slot 4, and that CType throws InvalidCastException.
        CkBx_Traffic_Show = CType(TS_panel4.Items(1), ToolStripCheckBox)
        CkBox_Traffic_Label = CType(TS_panel4.Items(2), ToolStripCheckBox)
        ckbxMoveTraffic = CType(TS_panel4.Items(3), ToolStripCheckBox)
        CkBxNewTraffic = CType(TS_panel4.Items(4), ToolStripCheckBox)
        TS_btn_ReloadTraffic = CType(TS_panel4.Items(5), ToolStripButton)
        TS_CKBX_Traffic_Visualize = CType(TS_panel4.Items(6), ToolStripButton)
        tsbCrearSequence = CType(TS_panel4.Items(7), ToolStripCheckBox)
        TS_btn_Traf_Them_Create = CType(TS_panel4.Items(8), ToolStripButton)
        TS_Calc_Traffic_btn = CType(TS_panel4.Items(9), ToolStripButton)

        ' For every user other than "DORVANEX", the strip keeps its 300 width and the three extra
        ' buttons stay in the strip but hidden. Because hidden items keep their index, the
        ' read-back above stays valid for every user.
        If ApplicationEmpresaUser <> "DORVANEX" Then
            tsbCrearSequence.Visible = False
            TS_btn_Traf_Them_Create.Visible = False
            TS_Calc_Traffic_btn.Visible = False
        ElseIf ApplicationEmpresaUser = "DORVANEX" Then
            ' Widens the strip from 300 to 550 to make room for the three buttons shown only for
            ' "DORVANEX".
            TS_panel4.Size = New System.Drawing.Size(550, 33)
            tsbCrearSequence.Visible = True
            TS_btn_Traf_Them_Create.Visible = True
            TS_Calc_Traffic_btn.Visible = True
        End If

        ' Visualize is hidden when Utilities.Version1 is below 12. For example, a value of 11
        ' hides it and 12 shows it. Its handler is still attached below, but a hidden button
        ' cannot be clicked.
        If Utilities.Version1 < 12 Then
            TS_CKBX_Traffic_Visualize.Visible = False
        End If

        ' Each traffic control is wired to a single event. Turn On, Reposition, New, TC Seq. and
        ' Visualize use CheckedChanged, so they react to both checking and unchecking. Labels,
        ' Reload TC, Vis_Create and Process Traf. use Click.
        AddHandler CkBx_Traffic_Show.CheckedChanged, AddressOf Traf_show_CheckedChanged_1
        AddHandler CkBox_Traffic_Label.Click, AddressOf CkBox_Traffic_Label_Click

        AddHandler ckbxMoveTraffic.CheckedChanged, AddressOf CkbxMoveTraffic_CheckedChanged

        AddHandler tsbCrearSequence.CheckedChanged, AddressOf tsbCrearSequence_CheckedChanged
        AddHandler CkBxNewTraffic.CheckedChanged, AddressOf TS_CKBX_NewTraffic_CheckedChanged

        AddHandler TS_btn_ReloadTraffic.Click, AddressOf TS_btn_ReloadTraffic_Click

        AddHandler TS_CKBX_Traffic_Visualize.CheckedChanged, AddressOf TS_CKBX_Traffic_Visualize_CheckedChanged
        AddHandler TS_btn_Traf_Them_Create.Click, AddressOf TS_btn_Traf_Them_Create_Click

        ' Process Traf. has no handler of its own; it shares DataEntryToolStripMenuItem_Click. Any
        ' change to that handler also changes what this ribbon button does.
        AddHandler TS_Calc_Traffic_btn.Click, AddressOf DataEntryToolStripMenuItem_Click

        'DEMOGRAPHICS<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

        Dim TS_demographics As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_demographics

            .Text = "Demographics"

            ' With HorizontalStackWithOverflow, items that do not fit in the strip's width go to
            ' an overflow drop-down instead of being clipped.
            .LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow
            .LauncherStyle() = Syncfusion.Windows.Forms.Tools.LauncherStyle.Metro
            .AutoSize = True

            .Font = Font_Arial_9


            .Size = New System.Drawing.Size(275, 43)
            .ImageScalingSize = New System.Drawing.Size(30, 30)


            ' As on the Traffic strip, slot 0 is a decorative image button with empty text and no
            ' scaling, and it is never bound. The Demographics controls are therefore read back
            ' from slots 1 to 4.
            .Items.Add(New ToolStripButton("DEMOGRPAHICS_btn") With {
                .Text = "",
                .AutoSize = True,
                .ImageScaling = ToolStripItemImageScaling.None,
                .Size = New System.Drawing.Size(110, 50),
                .TextAlign = ContentAlignment.MiddleCenter,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .Image = Image.FromFile(Resources_Dir & "pop4_small.png")
            })


            Me.ckbx_Demographics_TurnOn = New ToolStripCheckBox With {
                .Text = "Turn on",
                .Checked = False,
                .Size = New System.Drawing.Size(60, 33),
                .BackColor = Color.Transparent
            }

            .Items.Add(ckbx_Demographics_TurnOn)

            Me.ckbxMoveDemographic = New ToolStripCheckBox With {
                .Text = "Reposition",
                .Checked = False,
                .Size = New System.Drawing.Size(60, 33),
                .BackColor = Color.Transparent
            }

            .Items.Add(ckbxMoveDemographic)

            Me.tchNewDemographics = New ToolStripCheckBox With {
                .Text = "New Demog",
                .Checked = False,
                .Size = New System.Drawing.Size(60, 33),
                .BackColor = Color.Transparent
            }

            .Items.Add(tchNewDemographics)


            .Items.Add(New ToolStripButton("TS_RELOAD_DEM") With {
                .Text = "Reload",
                .TextAlign = ContentAlignment.MiddleCenter,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                 .Image = Image.FromFile(Resources_Dir & "Reload.png"),
           .ImageScaling = ToolStripItemImageScaling.SizeToFit
           })
        End With

        Me.Traffic_Demog.Panel.AddToolStrip(TS_demographics)

        ' Turn on is slot 1, Reposition is slot 2, New Demog is slot 3 and Reload is slot 4.
        ' Reload is the only ToolStripButton among them, so moving it before a check box would
        ' make one of these casts throw.
        ckbx_Demographics_TurnOn = CType(TS_demographics.Items(1), ToolStripCheckBox)
        ckbxMoveDemographic = CType(TS_demographics.Items(2), ToolStripCheckBox)
        tchNewDemographics = CType(TS_demographics.Items(3), ToolStripCheckBox)
        TS_RELOAD_DEM = CType(TS_demographics.Items(4), ToolStripButton)


        ' Only Turn on uses CheckedChanged. New Demog and Reposition are wired to Click even
        ' though their handler names end in CheckedChanged, so their handlers run on user clicks.
        AddHandler ckbx_Demographics_TurnOn.CheckedChanged, AddressOf CkBxDemographics_CheckedChanged
        AddHandler tchNewDemographics.Click, AddressOf tchNewDemographics_CheckedChanged
        AddHandler ckbxMoveDemographic.Click, AddressOf CkbxMoveDemographic_CheckedChanged
        AddHandler TS_RELOAD_DEM.Click, AddressOf TS_RELOAD_DEM_Click

        'MARKET DEMOGRAPHICS AREAS <<<<<<<<
        Dim TS_MD As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_MD
            .Text = "Areas"
            .Size = New System.Drawing.Size(70, 43)
            .Font = Font_Arial_9
            .AutoSize = True
            .ImageScalingSize = New System.Drawing.Size(25, 25)
            ' Both Areas buttons have empty text, put their image above the text and use
            ' CheckOnClick. Each click therefore toggles their Checked state, but they are wired
            ' to Click below rather than CheckedChanged.
            .Items.Add(New ToolStripButton("TS_BTN_Loasd_Mkt_Dem_Areas") With {
                .Text = "",
                .TextAlign = ContentAlignment.MiddleCenter,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .TextImageRelation = TextImageRelation.ImageAboveText,
                .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                .Image = Image.FromFile(Resources_Dir & "THEMATIC_SMALL.png"),
                .Size = New System.Drawing.Size(50, 35),
                .CheckOnClick = True
            })
            ' The separator takes index 1 in the Items collection, even though it is not a button.
            .Items.Add(New ToolStripSeparator())
            .Items.Add(New ToolStripButton("TS_btn_DrawDemog_for_blue_square") With {
                .Text = "",
                .TextAlign = ContentAlignment.MiddleCenter,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .TextImageRelation = TextImageRelation.ImageAboveText,
                .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                .Image = Image.FromFile(Resources_Dir & "THEMATIC_SMALL SQR.png"),
                .Size = New System.Drawing.Size(50, 35),
                .CheckOnClick = True
            })
        End With
        Me.Traffic_Demog.Panel.AddToolStrip(TS_MD)
        ' Because the separator sits at index 1, the second button is read from index 2, not 1.
        ' Removing the separator would make Items(2) throw ArgumentOutOfRangeException, since only
        ' two items would remain.
        TS_BTN_Loasd_Mkt_Dem_Areas = CType(TS_MD.Items(0), ToolStripButton)
        TS_btn_DrawDemog_for_blue_square = CType(TS_MD.Items(2), ToolStripButton)


        AddHandler TS_BTN_Loasd_Mkt_Dem_Areas.Click, AddressOf TS_BTN_Loasd_Mkt_Dem_Areas_Click
        AddHandler TS_btn_DrawDemog_for_blue_square.Click, AddressOf TS_btn_DrawDemog_for_blue_square_Click


        '****************************************************************
        ' OUTLET TAB ON TOP RIBBON TOOL STRIP AREAS <<<<<<<<<<<<<<<<<<<<<<<<<<<<
        'SELECT OUTLET START WITH TOOL STRIPS


        Dim Ts_Select_Outl_Pan As New Syncfusion.Windows.Forms.Tools.ToolStripEx


        ' Unlike most strips, Select Outlets turns AutoSize off and fixes its width at 505. With
        ' the overflow layout, items that do not fit that width move into the overflow drop-down
        ' instead of widening the strip.
        With Ts_Select_Outl_Pan
            .Text = "Select Outlets"
            .Font = Font_Arial_9

            .LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow

            .LauncherStyle() = Syncfusion.Windows.Forms.Tools.LauncherStyle.Metro

            .AutoSize = False
            .Size = New System.Drawing.Size(505, 33)

            .ImageScalingSize = New System.Drawing.Size(25, 25)
            ' ToolStripComboBox and ToolStripTextBox take the string as their Name, unlike
            ' ToolStripButton, where the string becomes the initial Text.
            .Items.Add(New ToolStripComboBox("cboLogoAction") With {
                .AutoSize = True,
                .Size = New System.Drawing.Size(85, 33)
            })

            ' Action puts its text before a right arrow, and Filter below shows a left arrow.
            .Items.Add(New ToolStripButton("btn_LogoAction") With {
                .Text = "Action",
                .TextAlign = ContentAlignment.MiddleLeft,
                .TextImageRelation = TextImageRelation.TextBeforeImage,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .Image = Image.FromFile(Resources_Dir & "RightArrow.png")
            })

            ' main outlets combo box for outlet tab ribbon
            .Items.Add(New ToolStripComboBox("cboOutlets") With {
                .AutoSize = False,
                .Size = New System.Drawing.Size(200, 33)
            })

            .Items.Add(New ToolStripButton("lbl_Filter") With {
                .Text = "Filter",
                .TextAlign = ContentAlignment.MiddleCenter,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .Image = Image.FromFile(Resources_Dir & "LeftArrow.png")
            })

            .Items.Add(New ToolStripTextBox("txt_Outl_Filter"))

        End With

        Me.OUTLET.Panel.AddToolStrip(Ts_Select_Outl_Pan)

        ' The slots are 0 cboLogoAction, 1 Action, 2 cboOutlets, 3 Filter and 4 txt_Outl_Filter.
        ' Combo boxes, buttons and the text box are all different types, so swapping any two adds
        ' makes the matching CType throw InvalidCastException.
        cboLogoAction = CType(Ts_Select_Outl_Pan.Items(0), ToolStripComboBox)
        btn_LogoAction = CType(Ts_Select_Outl_Pan.Items(1), ToolStripButton)
        cboOutlets = CType(Ts_Select_Outl_Pan.Items(2), ToolStripComboBox)
        lbl_Filter = CType(Ts_Select_Outl_Pan.Items(3), ToolStripButton)
        txt_Outl_Filter = CType(Ts_Select_Outl_Pan.Items(4), ToolStripTextBox)

        ' cboOutlets reacts both to a change of selection and to KeyUp. A selection made by typing
        ' can therefore reach both CboOutlets_KeyUp and cboOutlets_SelectedIndexChanged.
        AddHandler cboOutlets.SelectedIndexChanged, AddressOf cboOutlets_SelectedIndexChanged

        AddHandler cboOutlets.KeyUp, AddressOf CboOutlets_KeyUp

        ' cboLogoAction is wired to Click, not SelectedIndexChanged, even though its handler name
        ' suggests a selection change. The handler runs when the combo is clicked, which can be
        ' before the user picks a new entry.
        AddHandler cboLogoAction.Click, AddressOf cboAction_SelectedIndexChanged

        AddHandler lbl_Filter.Click, AddressOf Lbl_Filter_Click
        AddHandler btn_LogoAction.Click, AddressOf Btn_LogoAction_Click

        'START DEFINING AREA FOR THE LABELS ON THE OUTLET TAB OF THE TOP RIBBON.<<<<<<<<

        Dim Ts_OutlL_Labels_Pan As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        ' Labels also fixes its width, at 314, with AutoSize off. This strip sets no overflow
        ' layout style.
        With Ts_OutlL_Labels_Pan
            .Text = "Labels"

            .Font = Font_Arial_9

            .LauncherStyle() = Syncfusion.Windows.Forms.Tools.LauncherStyle.Metro

            .AutoSize = False
            .Size = New System.Drawing.Size(314, 33)

            .ImageScalingSize = New System.Drawing.Size(25, 25)

            ' Choose is given an 85 by 33 size without AutoSize being turned off, so its text and
            ' image may still decide its final size.
            .Items.Add(New ToolStripButton("TSB_Choose_Label") With {
                .Text = "Choose",
                .Size = New System.Drawing.Size(85, 33),
                .Image = Image.FromFile(Resources_Dir & "label.png")
            })

            Me.CkbxOutl_labels = New ToolStripCheckBox With {
                .Text = "Display",
                .Checked = False,
                .BackColor = Color.Transparent
            }

            .Items.Add(CkbxOutl_labels)

            Me.Ckbx_OUTL_SQUARES = New ToolStripCheckBox With {
                .Text = "Sqr. Labels",
                .BackColor = Color.Transparent
            }

            .Items.Add(Ckbx_OUTL_SQUARES)

            .Items.Add(New ToolStripComboBox("cbo_Square_vars"))
        End With

        Me.OUTLET.Panel.AddToolStrip(Ts_OutlL_Labels_Pan)
        ' The slots are 0 Choose, 1 Display, 2 Sqr. Labels and 3 cbo_Square_vars.
        TSB_Choose_Label = CType(Ts_OutlL_Labels_Pan.Items(0), ToolStripButton)
        CkbxOutl_labels = CType(Ts_OutlL_Labels_Pan.Items(1), ToolStripCheckBox)
        Ckbx_OUTL_SQUARES = CType(Ts_OutlL_Labels_Pan.Items(2), ToolStripCheckBox)
        cbo_Square_vars = CType(Ts_OutlL_Labels_Pan.Items(3), ToolStripComboBox)

        AddHandler TSB_Choose_Label.Click, AddressOf TSB_Choose_Label_Click_1
        ' Sqr. Labels is wired to Click and Display to CheckedChanged, so only Display also reacts
        ' when its Checked property is changed in code.
        AddHandler Ckbx_OUTL_SQUARES.Click, AddressOf Ckbx_Out_Squares_click
        AddHandler CkbxOutl_labels.CheckedChanged, AddressOf CkbxOutl_labels_CheckedChanged

        AddHandler cbo_Square_vars.SelectedIndexChanged, AddressOf Cbo_Square_vars_SelectedIndexChanged


        'AREA FOR CONTROLLING OUTLET LOGOS. <<<<<<<<

        Dim Ts_Logos_Pan As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With Ts_Logos_Pan
            .Size = New System.Drawing.Size(120, 33)

            .Text = "Logos"

            .Font = Font_Arial_9

            .ImageScalingSize = New System.Drawing.Size(25, 25)

            ' Display starts checked in its initializer, before CkbxDisplayOUTL_CheckedChanged is
            ' attached below, so its start-up state does not run that handler.
            Me.ckbxDisplayOUTL = New ToolStripCheckBox With {
                .Text = "Display",
                .BackColor = Color.Transparent,
                .Checked = True
            }

            .Items.Add(ckbxDisplayOUTL)

            .Items.Add(New ToolStripButton("btn_ReloadOutl") With {
                .Text = "Reload",
                .Size = New System.Drawing.Size(85, 33),
                .Image = Image.FromFile(Resources_Dir & "Reload.png")
            })


        End With

        Me.OUTLET.Panel.AddToolStrip(Ts_Logos_Pan)
        ckbxDisplayOUTL = CType(Ts_Logos_Pan.Items(0), ToolStripCheckBox)
        btn_ReloadOutl = CType(Ts_Logos_Pan.Items(1), ToolStripButton)

        AddHandler ckbxDisplayOUTL.CheckedChanged, AddressOf CkbxDisplayOUTL_CheckedChanged
        AddHandler btn_ReloadOutl.Click, AddressOf btn_ReloadOutl_Click

        'AREA FOR MARKET DEMOGRAPHICS ON OUTLET TAB.<<<<<<<<

        Dim Ts_THEMATIC_MD_Pan As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With Ts_THEMATIC_MD_Pan

            .Size = New System.Drawing.Size(96, 33)
            ' The image scaling size of 35 by 45 is taller than the strip's 33. SizeToFit on the
            ' Thematic Map button scales its icon to that size, and the ribbon layout has to
            ' accommodate it. The strip also has an empty caption.
            .ImageScalingSize = New System.Drawing.Size(35, 45)
            .Font = Font_Arial_9
            .Text = ""

            ' The button's initial text "ckbx_Theme" is replaced by "Thematic Map". The button is
            ' bound to the btn_Theme field by its position at index 0, not by that string.
            .Items.Add(New ToolStripButton("ckbx_Theme") With {
                .Text = "Thematic Map",
                .Image = Image.FromFile(Resources_Dir & "Thematic.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })
        End With

        Me.OUTLET.Panel.AddToolStrip(Ts_THEMATIC_MD_Pan)

        btn_Theme = CType(Ts_THEMATIC_MD_Pan.Items(0), ToolStripButton)
        AddHandler btn_Theme.Click, AddressOf TSB_CREATE_THEMATIC_MAP_Click


        ' MAP PROVIDER AREA   ON MAP TAB  <<<<<<<<<<<<<<<<<<<<<<<
        Dim TS_MapProv_Pan As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_MapProv_Pan
            .Size = New System.Drawing.Size(220, 33)
            .ImageScalingSize = New System.Drawing.Size(25, 25)

            .AutoSize = True
            .Text = "Map Provider"

            .Font = Font_Arial_9

            .Items.Add(New ToolStripComboBox("cboMapType") With {
                .Size = New System.Drawing.Size(190, 33)
            })

        End With
        Me.MAP.Panel.AddToolStrip(TS_MapProv_Pan)
        ' cboMapType is the only item on the Map Provider strip. Its list of entries is not filled
        ' in this method, so selection changes only begin once that list is loaded.
        cboMapType = CType(TS_MapProv_Pan.Items(0), ToolStripComboBox)
        AddHandler cboMapType.SelectedIndexChanged, AddressOf CboMapType_SelectedIndexChanged_1

        'SECTION FOR MAP ACTIONS   ON MAP TAB    <<<<<<<<<
        Dim butSize As Size = New Size(35, 33)

        Dim TS_MapAct_Pan As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_MapAct_Pan
            .Size = New System.Drawing.Size(240, 33)
            .Text = "Map Actions"
            .Font = Font_Arial_9
            .ImageScalingSize = New System.Drawing.Size(35, 35)
            .AutoSize = True

            ' All three Map Actions buttons use CheckOnClick and are wired to CheckedChanged. Each
            ' handler therefore runs both when a mode is switched on and when it is switched off,
            ' and must read Checked to know which happened.
            .Items.Add(New ToolStripButton("TSB_NewOutlet") With {
                .Text = "New Outlet",
                .Size = butSize,
                .Image = Image.FromFile(Resources_Dir & "FuelStation2.png"),
                .CheckOnClick = True
            })

            .Items.Add(New ToolStripButton("TSB_LOCATION_INFO") With {
                .Text = "Loc Info",
                .Size = butSize,
                .Image = Image.FromFile(Resources_Dir & "Loc_Info.png"),
                .CheckOnClick = True
            })

            .Items.Add(New ToolStripButton("TSB_DISTANCE") With {
                .Text = "Distance",
                .Size = butSize,
                .Image = Image.FromFile(Resources_Dir & "distance_SMALL.png"),
                .CheckOnClick = True
            })
        End With

        Me.MAP.Panel.AddToolStrip(TS_MapAct_Pan)
        TSB_NewOutlet = CType(TS_MapAct_Pan.Items(0), ToolStripButton)
        TSB_LOCATION_INFO = CType(TS_MapAct_Pan.Items(1), ToolStripButton)
        TSB_DISTANCE = CType(TS_MapAct_Pan.Items(2), ToolStripButton)

        AddHandler TSB_NewOutlet.CheckedChanged, AddressOf CkbxNewOutlet_CheckedChanged
        AddHandler TSB_LOCATION_INFO.CheckedChanged, AddressOf TSB_LOCATION_INFO_CheckedChanged
        AddHandler TSB_DISTANCE.CheckedChanged, AddressOf TSB_DISTANCE_CheckedChanged


        'LAYERS     <<<<<<<<<<<<<<<<<<<<<<<<
        Dim TS_LAYER_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_LAYER_PAN
            .Size = New System.Drawing.Size(280, 33)
            .AutoSize = True
            .Font = Font_Arial_9

            .ImageScalingSize = New System.Drawing.Size(25, 25)
            .Text = "Layers"

            .Items.Add(New ToolStripButton("TS_BOUNDARY_btn") With {
                .Text = "Boundary",
                .Image = Image.FromFile(Resources_Dir & "boundary.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TS_KML_btn") With {
                .Text = "KML",
                .Image = Image.FromFile(Resources_Dir & "KML.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                .DisplayStyle = Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
            })

            .Items.Add(New ToolStripButton("TS_ImageOverlay_btn") With {
                .Text = "Image Overlay",
                .Image = Image.FromFile(Resources_Dir & "ImageOverlay.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                .DisplayStyle = Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
            })

            .Items.Add(New ToolStripButton("TS_LayerControl_btn") With {
                .Text = "Layer Control",
                .Image = Image.FromFile(Resources_Dir & "LAYER1.png")
            })

        End With

        Me.MAP.Panel.AddToolStrip(TS_LAYER_PAN)
        ' The slots are 0 Boundary, 1 KML, 2 Image Overlay and 3 Layer Control. The KML and Image
        ' Overlay buttons reuse handlers whose names point to other controls.
        TS_Boundary_btn = CType(TS_LAYER_PAN.Items(0), ToolStripButton)
        TS_KML_btn = CType(TS_LAYER_PAN.Items(1), ToolStripButton)
        TS_ImageOverlay_btn = CType(TS_LAYER_PAN.Items(2), ToolStripButton)
        TS_LayerControl_btn = CType(TS_LAYER_PAN.Items(3), ToolStripButton)

        AddHandler TS_Boundary_btn.Click, AddressOf TS_Boundary_btn_Click
        AddHandler TS_KML_btn.Click, AddressOf LoadKML_TS_btn_Clicl
        AddHandler TS_ImageOverlay_btn.Click, AddressOf ImageOverlayStripMenuItem_Click
        AddHandler TS_LayerControl_btn.Click, AddressOf Btn_Layer_control_Click

        '  ------ POI SECTIONS FOR THE MAIN MAP >>>>>>>
        If ApplicationEmpresaUser = "DORVANEX" Then
            Dim TS_POIMENU_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

            With TS_POIMENU_PAN
                .Size = New System.Drawing.Size(120, 33)
                .Text = "POI"
                .Font = Font_Arial_9
                .ImageScalingSize = New System.Drawing.Size(35, 35)
                .AutoSize = True

                .Items.Add(New ToolStripButton("TS_btn_POI") With {
                    .Text = "POI",
                    .Image = Image.FromFile(Resources_Dir & "POI_Small2.png"),
                    .ImageScaling = ToolStripItemImageScaling.SizeToFit
                })

                Me.TSB_GETPOI = New ToolStripCheckBox With {
                    .Text = "POI OSM"
                }

                .Items.Add(TSB_GETPOI)
            End With

            Me.MAP.Panel.AddToolStrip(TS_POIMENU_PAN)
            TS_btn_POI = CType(TS_POIMENU_PAN.Items(0), ToolStripButton)
            ' POI is slot 0 and the POI OSM check box is slot 1. The check box is wired to
            ' CheckStateChanged, so it reacts to every change of its state.
            TSB_GETPOI = CType(TS_POIMENU_PAN.Items(1), ToolStripCheckBox)

            AddHandler TS_btn_POI.Click, AddressOf TS_btN_POI_Click

            AddHandler TSB_GETPOI.CheckStateChanged, AddressOf TSRB_GETPOI_CheckStateChanged

        End If

        ' ISOCHRONES     ON MAP TAB       <<<<<<<<<<<<<<<<<<<<<<

        Dim TS_MAP_ISO_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx()

        With TS_MAP_ISO_PAN
            .Size = New System.Drawing.Size(120, 33)
            .Text = ""

            .Font = Font_Arial_9
            .ImageScalingSize = New System.Drawing.Size(35, 35)
            .AutoSize = True

            .Items.Add(New ToolStripButton("ISOChrone_btn") With {
                .Text = "Isochrones",
                .Image = Image.FromFile(Resources_Dir & "isodistance.png")
            })
        End With

        Me.MAP.Panel.AddToolStrip(TS_MAP_ISO_PAN)
        ' The Isochrones button is bound from the strip's only slot and set visible for every
        ' user. Its click goes to TravelToolStripButton65_Click.
        ISOChrone_btn = CType(TS_MAP_ISO_PAN.Items(0), ToolStripButton)
        ISOChrone_btn.Visible = True
        AddHandler ISOChrone_btn.Click, AddressOf TravelToolStripButton65_Click

        'ANALYSIS 
        Dim TS_Analysis_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        ' Analysis, Simulations and Quadrant Performance all go onto the Planner panel. They can
        ' only be reached when the Planner tab was added to the header.
        With TS_Analysis_PAN
            .Text = "Analysis"
            .AutoSize = True
            .Font = Font_Arial_9
            .Size = New System.Drawing.Size(370, 33)
            .ImageScalingSize = New System.Drawing.Size(30, 30)

            .Items.Add(New ToolStripButton("TSBtn_Market_Review") With {
                .Text = "Market",
                .Size = New System.Drawing.Size(30, 30),
                .Image = Image.FromFile(Resources_Dir & "Market.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })


            ' The Outlet button uses ImageScaling None with an 18 by 18 size, so its icon is drawn
            ' at the image file's own size rather than scaled to 30 by 30 like its neighbours.
            .Items.Add(New ToolStripButton("Btn_OUTLET_REVIEW") With {
                .Text = "Outlet",
                .Size = New System.Drawing.Size(18, 18),
                .Image = Image.FromFile(Resources_Dir & "gazstation.png"),
                .ImageScaling = ToolStripItemImageScaling.None
            })


            .Items.Add(New ToolStripButton("TSBtn_Exec_SUM") With {
                .Text = "Executive Summary",
                .Size = New System.Drawing.Size(45, 33),
                .Image = Image.FromFile(Resources_Dir & "base_chartsflat.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TS_BTN_TREND") With {
                .Text = "Trends",
                .Size = butSize,
                .Image = Image.FromFile(Resources_Dir & "Trends.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("tsbFacMerch") With {
                .Text = "Var Detail",
                .Size = butSize,
                .Image = Image.FromFile(Resources_Dir & "Var_detail_small.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("tsNewAnalysisReport") With {
                .Text = "New Filter Analisys",
                .Size = butSize,
                .Image = Image.FromFile(Resources_Dir & "ANALISYS.jpg"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })
        End With

        Me.Planner.Panel.AddToolStrip(TS_Analysis_PAN)

        ' The slots are 0 Market, 1 Outlet, 2 Executive Summary, 3 Trends, 4 Var Detail and 5 New
        ' Filter Analisys. All six are buttons, so a reorder gives wrong handlers without
        ' throwing.
        TSBtn_Market_Review = CType(TS_Analysis_PAN.Items(0), ToolStripButton)
        Btn_OUTLET_REVIEW = CType(TS_Analysis_PAN.Items(1), ToolStripButton)
        TSBtn_Exec_SUM = CType(TS_Analysis_PAN.Items(2), ToolStripButton)
        TS_BTN_TREND = CType(TS_Analysis_PAN.Items(3), ToolStripButton)
        tsbFacMerch = CType(TS_Analysis_PAN.Items(4), ToolStripButton)
        tsNewAnalysisReport = CType(TS_Analysis_PAN.Items(5), ToolStripButton) 'new report filter analysis

        AddHandler TSBtn_Market_Review.Click, AddressOf TSBtn_Market_Review_Click
        AddHandler Btn_OUTLET_REVIEW.Click, AddressOf Btn_OUTLET_REVIEW_Click
        AddHandler TSBtn_Exec_SUM.Click, AddressOf TSBtn_Exec_SUM_Click
        AddHandler TS_BTN_TREND.Click, AddressOf TS_BTN_TREND_Click
        AddHandler tsbFacMerch.Click, AddressOf TsbFacMerch_Click
        AddHandler tsNewAnalysisReport.Click, AddressOf TsbAnalisys_Click

        'SIMULATIONS
        Dim TS_sim_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_sim_PAN
            .Text = "Simulations"
            .AutoSize = True
            .Font = Font_Arial_9
            ' The strip is 330 wide for "CYLARIX" or "DORVANEX" and 230 otherwise. The same four
            ' buttons are added for every user either way.
            If ApplicationEmpresaUser = "CYLARIX" Or ApplicationEmpresaUser = "DORVANEX" Then
                .Size = New System.Drawing.Size(330, 33)
            Else
                .Size = New System.Drawing.Size(230, 33)
            End If

            ' The image scaling size of 35 by 25 is wider than it is tall, so SizeToFit icons on
            ' this strip are scaled to that shape.
            .ImageScalingSize = New System.Drawing.Size(35, 25)

            .Items.Add(New ToolStripButton("butTactics") With {
                .Text = "Tactics",
                .Size = New System.Drawing.Size(55, 33),
                .Image = Image.FromFile(Resources_Dir & "Tactics.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TSBnt_Unlock") With {
                .Text = "Unlock",
                .Size = New System.Drawing.Size(26, 26),
                .Image = Image.FromFile(Resources_Dir & "Unlock_small.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("tsTemplates") With {
                .Text = "Templates",
                .Size = New System.Drawing.Size(75, 33),
                .Image = Image.FromFile(Resources_Dir & "Template.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("tsAutomaticTactic") With {
                .Text = "Mass Tactics",
                .Size = New System.Drawing.Size(75, 33),
                .Image = Image.FromFile(Resources_Dir & "Process_small.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })


        End With

        Me.Planner.Panel.AddToolStrip(TS_sim_PAN)
        ' The slots are 0 Tactics, 1 Unlock, 2 Templates and 3 Mass Tactics. The handlers are
        ' attached in a different order than the slots, which has no effect, since each is bound
        ' through its own field.
        butTactics = CType(TS_sim_PAN.Items(0), ToolStripButton)
        TSBnt_Unlock = CType(TS_sim_PAN.Items(1), ToolStripButton)
        tsTemplates = CType(TS_sim_PAN.Items(2), ToolStripButton)
        tsAutomaticTactic = CType(TS_sim_PAN.Items(3), ToolStripButton)

        AddHandler butTactics.Click, AddressOf ButTactics_Click
        AddHandler TSBnt_Unlock.Click, AddressOf TSBnt_Unlock_Click
        AddHandler tsAutomaticTactic.Click, AddressOf Ts_btn_AutomaticTactic_Click
        AddHandler tsTemplates.Click, AddressOf Ts_btn_Template_Click

        'QUADRANT   <<<<<<<<<<<<<<<
        Dim TS_QUAD_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_QUAD_PAN
            .Text = "Quadrand Performance"
            .AutoSize = True
            .Font = Font_Arial_9

            .Size = New System.Drawing.Size(260, 33)
            .ImageScalingSize = New System.Drawing.Size(25, 25)

            ' The Quad and Smart Quad buttons show images, while Rank List and Summary are text
            ' only.
            .Items.Add(New ToolStripButton("TS_btn_Quad") With {
                .Text = "Quad",
                .Size = New System.Drawing.Size(55, 33),
                .Image = Image.FromFile(Resources_Dir & "QUADNew.png")
            })


            .Items.Add(New ToolStripButton("TS_btn_RankList") With {
                .Text = "Rank List"
            })


            .Items.Add(New ToolStripButton("TS_btn_Summaty") With {
                .Text = "Summary"
            })

            .Items.Add(New ToolStripButton("TS_btn_SmartQuad") With {
                .Text = "Smart Quad",
                .Image = Image.FromFile(Resources_Dir & "QUAD_small.png")
            })
        End With

        Me.Planner.Panel.AddToolStrip(TS_QUAD_PAN)
        TS_btn_Quad = CType(TS_QUAD_PAN.Items(0), ToolStripButton)
        TS_btn_RankList = CType(TS_QUAD_PAN.Items(1), ToolStripButton)
        ' The button's initial text "TS_btn_Summaty" was replaced by "Summary". The TS_btn_Summary
        ' field picks it up purely from index 2, so the spelling of that constructor string has no
        ' effect.
        TS_btn_Summary = CType(TS_QUAD_PAN.Items(2), ToolStripButton)
        TS_btn_SmartQuad = CType(TS_QUAD_PAN.Items(3), ToolStripButton)

        AddHandler TS_btn_Quad.Click, AddressOf Btn_New_Quad_Click
        AddHandler TS_btn_RankList.Click, AddressOf TS_BTN_QuadRank_Click
        AddHandler TS_btn_Summary.Click, AddressOf TS_BTN_QuadAllBrands_Click
        AddHandler TS_btn_SmartQuad.Click, AddressOf TS_btn_Smart_Quad_Click

        'SUPPORT TABS <<<<<<<<<<<<<<<<<

        Dim TS_support_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_support_PAN
            .Text = "Support"
            .AutoSize = True
            .Font = Font_Arial_9
            .Size = New System.Drawing.Size(650, 33)
            ' At 45 by 35, this is the largest image scaling size in the ribbon. Query is the only
            ' button here without SizeToFit, so its icon keeps its native size.
            .ImageScalingSize = New System.Drawing.Size(45, 35)


            .Items.Add(New ToolStripButton("TSBtn_Traslations") With {
                .Text = "Translations",
                .Image = Image.FromFile(Resources_Dir & "Translatio3.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TSBtn_Routing") With {
                .Text = "Routing",
                .Image = Image.FromFile(Resources_Dir & "routes-icon.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TSBtn_FindAddress") With {
                .Text = "Find Address",
                .Image = Image.FromFile(Resources_Dir & "base_mapflat.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TSBtn_QuerybyPics") With {
                .Text = "Query W/Pics",
                .Image = Image.FromFile(Resources_Dir & "List.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TSBTN_QUERY") With {
                .Text = "Query",
                .Image = Image.FromFile(Resources_Dir & "Query2_small.png")
            })

            .Items.Add(New ToolStripButton("TS_btn_Streetview") With {
                .Text = "StreetView",
                .Image = Image.FromFile(Resources_Dir & "streetview-icon.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TS_btn_ImportFiles") With {
                .Text = "Import",
                .Image = Image.FromFile(Resources_Dir & "import.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("butcompareJP") With {
                .Text = "Compare",
                .Image = Image.FromFile(Resources_Dir & "compare.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

        End With

        Me.Support.Panel.AddToolStrip(TS_support_PAN)
        ' The eight Support buttons are bound from slots 0 to 7 in the order they were added.
        ' Compare, in slot 7, is the last of them.
        TSBtn_Traslations = CType(TS_support_PAN.Items(0), ToolStripButton)
        TSBtn_Routing = CType(TS_support_PAN.Items(1), ToolStripButton)
        TSBtn_FindAddress = CType(TS_support_PAN.Items(2), ToolStripButton)
        TSBtn_QuerybyPics = CType(TS_support_PAN.Items(3), ToolStripButton)
        TSBTN_QUERY = CType(TS_support_PAN.Items(4), ToolStripButton)
        TS_btn_Streetview = CType(TS_support_PAN.Items(5), ToolStripButton)
        TS_btn_ImportFiles = CType(TS_support_PAN.Items(6), ToolStripButton)


        butcompareJP = CType(TS_support_PAN.Items(7), ToolStripButton)

        AddHandler TSBtn_Traslations.Click, AddressOf TSBtn_Traslations_Click
        AddHandler TSBtn_Routing.Click, AddressOf TS_Btn_Routing_Click
        AddHandler TSBtn_FindAddress.Click, AddressOf FindAddressTSButton_Click
        AddHandler TSBtn_QuerybyPics.Click, AddressOf TS_QUERYBYPIC_Click
        AddHandler TSBTN_QUERY.Click, AddressOf TSBTN_QUERY_Click
        AddHandler TS_btn_Streetview.Click, AddressOf TS_btn_StreetView_Click
        AddHandler TS_btn_ImportFiles.Click, AddressOf TS_btn_ImportFiles_Click
        AddHandler butcompareJP.Click, AddressOf TS_btn_CompareJP_Click
        ''''SUPPORT TAB CAN ONLY BE USED BY DORVANEX AT THIS TIME ################
        If ApplicationEmpresaUser = "DORVANEX" Then

            Dim TS_DB_Syn As New Syncfusion.Windows.Forms.Tools.ToolStripEx

            With TS_DB_Syn
                .Text = "DB Synchronize"
                .AutoSize = True
                .Font = Font_Arial_9
                .Size = New System.Drawing.Size(100, 33)
                .ImageScalingSize = New System.Drawing.Size(25, 25)

                .Items.Add(New ToolStripButton("SyncLocal") With {
                  .Text = "Local",
                  .Image = Image.FromFile(Resources_Dir & "arrow-icon12.gif"),
                  .ImageScaling = ToolStripItemImageScaling.SizeToFit
              })

                ' Web puts its text before the image and aligns the image to the right, so its
                ' arrow sits on the opposite side from the one on Local.
                .Items.Add(New ToolStripButton("SynctoWeb") With {
                  .Text = "Web",
                  .Image = Image.FromFile(Resources_Dir & "arrow-icon12b.gif"),
                  .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                   .ImageAlign = ContentAlignment.MiddleRight,
                   .TextImageRelation = TextImageRelation.TextBeforeImage
              })

            End With

            Me.Support.Panel.AddToolStrip(TS_DB_Syn)
            SyncLocal = CType(TS_DB_Syn.Items(0), ToolStripButton)
            SynctoWeb = CType(TS_DB_Syn.Items(1), ToolStripButton)


            AddHandler SyncLocal.Click, AddressOf SyncLocal_Click
            AddHandler SynctoWeb.Click, AddressOf SynctoWeb_Click
        End If

        'AREAS  <<<<<<<<<<<<<<<<<<<<<<<
        Dim TS_AREAPOLY_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_AREAPOLY_PAN

            .AutoSize = True
            .Font = Font_Arial_9
            .Size = New System.Drawing.Size(150, 33)
            .ImageScalingSize = New System.Drawing.Size(25, 25)
            .Text = "Areas"
            ' The View drop-down and the Draw check box are stored in their fields directly and
            ' added. This strip needs no read-back by index, and adding items before them cannot
            ' break their binding.
            TS_DD_ARE_POLY_SHOW = New ToolStripDropDownButton() With {
                .Text = "View",
                .TextAlign = ContentAlignment.MiddleCenter,
                .Image = Image.FromFile(Resources_Dir & "eye_small.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .ToolTipText = "Display area boundaries for analysis"
            }

            ' View is wired to Click only, and no drop-down items are added to it in this method.
            .Items.Add(TS_DD_ARE_POLY_SHOW)

            ' ImageCheckBox is off, and CheckedImage supplies polygon2.png for the checked state,
            ' so the Draw control can show a different icon while drawing mode is on. It is wired
            ' to CheckedChanged, so its handler runs both when drawing starts and when it stops.
            ckbx_Draw_Polygon = New ToolStripCheckBox() With {
                .Text = "Draw",
                .TextAlign = ContentAlignment.MiddleCenter,
                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                .Image = Image.FromFile(Resources_Dir & "polygon.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                .BackgroundImage = Image.FromFile(Resources_Dir & "polygon.png"),
                .CheckedImage = Image.FromFile(Resources_Dir & "polygon2.png"),
                .AutoSize = True,
                .BackColor = Color.Transparent,
                .ImageCheckBox = False,
                .ToolTipText = "Create a new area by consecutively clicking on the map"
            }

            .Items.Add(ckbx_Draw_Polygon)

        End With

        Me.Areas_Polygons.Panel.AddToolStrip(TS_AREAPOLY_PAN)

        AddHandler TS_DD_ARE_POLY_SHOW.Click, AddressOf TS_DD_AreasPoly_display_Click

        AddHandler ckbx_Draw_Polygon.CheckedChanged, AddressOf Ckbx_Draw_Polygon_CheckedChanged


        'AREAS RELATED TO HIGHWAY REPORTS  <<<<<<<<<<<<<<<<<

        Dim TS_HIWaY_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_HIWaY_PAN

            .Size = New System.Drawing.Size(155, 33)
            .AutoSize = True
            .Font = Font_Arial_9

            .ImageScalingSize = New System.Drawing.Size(25, 25)
            .Text = "Highway - Route Analysis"

            ' The three highway buttons are text only, even though the strip sets an image scaling
            ' size.
            .Items.Add(New ToolStripButton("TS_BTN_CREATE_BUFFER") With {
              .Text = "Create buffer"
          })

            .Items.Add(New ToolStripButton("TS_BTN_HIWAY_RPT1") With {
              .Text = "Report 1"
          })

            .Items.Add(New ToolStripButton("TS_BTN_HIWAY_RPT2") With {
              .Text = "Report 2"
          })

        End With

        Me.Areas_Polygons.Panel.AddToolStrip(TS_HIWaY_PAN)

        ' The create-buffer and first-report buttons are bound from slots 0 and 1 and wired to
        ' their click handlers.
        TS_BTN_CREATE_BUFFER = CType(TS_HIWaY_PAN.Items(0), ToolStripButton)
        TS_BTN_HIWAY_RPT1 = CType(TS_HIWaY_PAN.Items(1), ToolStripButton)

        AddHandler TS_BTN_CREATE_BUFFER.Click, AddressOf TS_BTN_CREATE_BUFFER_Click
        AddHandler TS_BTN_HIWAY_RPT1.Click, AddressOf TS_BTN_HIWAY_RPT1_Click


        'CLEAR TAB WITH CLEAR ONE ITEM AT A TIME ><<<<<<<<<<<<<<
        Dim TS_CLEAR_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_CLEAR_PAN
            ' A width of 510 is the starting size. AutoSize lets the nine Clear buttons widen or
            ' shrink the strip.
            .Size = New System.Drawing.Size(510, 33)
            .AutoSize = True
            .Font = Font_Arial_9

            .Text = "Clear Items from Map"
            .ImageScalingSize = New System.Drawing.Size(25, 25)

            .Items.Add(New ToolStripButton("Clear_Markers_TS_btn") With {
              .Text = "Markers",
              .Image = Image.FromFile(Resources_Dir & "map.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
          })

            .Items.Add(New ToolStripButton("Clear_Polygons_TS_btn") With {
              .Text = "Polygons",
              .Image = Image.FromFile(Resources_Dir & "polygon2.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
          })

            .Items.Add(New ToolStripButton("Clear_Circles_TS_btn") With {
              .Text = "Circles",
              .Image = Image.FromFile(Resources_Dir & "Circles3.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
          })

            .Items.Add(New ToolStripButton("Clear_Distance_TS_btn") With {
              .Text = "Distance",
              .Image = Image.FromFile(Resources_Dir & "EraseTransp.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
          })

            .Items.Add(New ToolStripButton("Clear_KML_TS_btn") With {
              .Text = "KML",
              .Image = Image.FromFile(Resources_Dir & "KML.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
          })

            .Items.Add(New ToolStripButton("Clear_POI_TS_btn") With {
              .Text = "POI",
              .Image = Image.FromFile(Resources_Dir & "POI.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
          })

            .Items.Add(New ToolStripButton("Clear_Ojects_TS_btn") With {
              .Text = "Objects",
              .Image = Image.FromFile(Resources_Dir & "object.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
          })

            .Items.Add(New ToolStripButton("Clear_Routes_TS_btn") With {
              .Text = "Routes",
              .Image = Image.FromFile(Resources_Dir & "routes-icon.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
          })


            .Items.Add(New ToolStripButton("Clear_Tactics_TS_btn") With {
              .Text = "Tactics",
              .Image = Image.FromFile(Resources_Dir & "Tactics.png"),
               .ImageScaling = ToolStripItemImageScaling.SizeToFit
          })
        End With

        Me.Clear.Panel.AddToolStrip(TS_CLEAR_PAN)

        ' The slots run 0 Markers, 1 Polygons, 2 Circles, 3 Distance, 4 KML, 5 POI, 6 Objects, 7
        ' Routes and 8 Tactics. All are buttons, so inserting one would shift each later handler
        ' by one slot without raising an error.
        Clear_Markers_TS_btn = CType(TS_CLEAR_PAN.Items(0), ToolStripButton)
        Clear_Polygons_TS_btn = CType(TS_CLEAR_PAN.Items(1), ToolStripButton)
        Clear_Circles_TS_btn = CType(TS_CLEAR_PAN.Items(2), ToolStripButton)
        Clear_Distance_TS_btn = CType(TS_CLEAR_PAN.Items(3), ToolStripButton)
        Clear_KML_TS_btn = CType(TS_CLEAR_PAN.Items(4), ToolStripButton)
        Clear_POI_TS_btn = CType(TS_CLEAR_PAN.Items(5), ToolStripButton)
        Clear_Ojects_TS_btn = CType(TS_CLEAR_PAN.Items(6), ToolStripButton)
        Clear_Routes_TS_btn = CType(TS_CLEAR_PAN.Items(7), ToolStripButton)
        Clear_Tactics_TS_btn = CType(TS_CLEAR_PAN.Items(8), ToolStripButton)


        AddHandler Clear_Markers_TS_btn.Click, AddressOf Markers_Clear_TS_BTN_Click
        AddHandler Clear_Polygons_TS_btn.Click, AddressOf Polygons_Clear_TS_BTN_Click
        AddHandler Clear_Circles_TS_btn.Click, AddressOf Circles_Clear_TS_BTN_Click
        AddHandler Clear_Distance_TS_btn.Click, AddressOf Distance_Clear_TS_BTN_Click
        AddHandler Clear_KML_TS_btn.Click, AddressOf KML_Clear_TS_BTN_Click
        ' The POI, Routes and Tactics clear buttons share handler names that differ in style from
        ' the other clear handlers. Each is still wired by its own field.
        AddHandler Clear_POI_TS_btn.Click, AddressOf TS_ClearPOI_Click
        AddHandler Clear_Ojects_TS_btn.Click, AddressOf Object_Clear_TS_BTN_Click_Click
        AddHandler Clear_Routes_TS_btn.Click, AddressOf TS_btn_ClearRoutes_Click
        AddHandler Clear_Tactics_TS_btn.Click, AddressOf TTS_Clear_tactic_Click

        'WINDOW TAB >>>>>>>>>>>>>>>>>>>>>>>>

        Dim TS_window_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        With TS_window_PAN

            ' This strip and the Production strip start 40 high instead of the 33 used elsewhere.
            .Size = New System.Drawing.Size(590, 40)
            .AutoSize = True
            .Font = Font_Arial_9
            .ImageScalingSize = New System.Drawing.Size(25, 25)

            .Text = "Window"

            .Items.Add(New ToolStripButton("TSBtn_SaveWinAS") With {
              .Text = "Save Window",
              .Image = Image.FromFile(Resources_Dir & "Save32.png"),
                   .ImageScaling = ToolStripItemImageScaling.SizeToFit
               })


            .Items.Add(New ToolStripButton("HelpToolStripButton43") With {
              .Text = "Help",
              .Image = Image.FromFile(Resources_Dir & "help.png"),
                   .ImageScaling = ToolStripItemImageScaling.SizeToFit
               })

            .Items.Add(New ToolStripButton("AboutToolStripButton50") With {
              .Text = "About",
              .Image = Image.FromFile(Resources_Dir & "Info.png"),
                   .ImageScaling = ToolStripItemImageScaling.SizeToFit
               })

            .Items.Add(New ToolStripButton("TS_WIN_TO_Clipboard") With {
              .Text = "Window to clipboard",
              .Image = Image.FromFile(Resources_Dir & "dopyClipboard3.png"),
                   .ImageScaling = ToolStripItemImageScaling.SizeToFit
               })

            .Items.Add(New ToolStripButton("tsbExport") With {
              .Text = "Export BD",
              .Image = Image.FromFile(Resources_Dir & "export.png"),
                   .ImageScaling = ToolStripItemImageScaling.SizeToFit
               })

            .Items.Add(New ToolStripButton("TSBtn_DrawStaticmap") With {
              .Text = "Draw Static Map",
              .Image = Image.FromFile(Resources_Dir & "drawMap.png"),
                   .ImageScaling = ToolStripItemImageScaling.SizeToFit
               })

            .Items.Add(New ToolStripButton("TS_SWITCH_MKT") With {
              .Text = "Switch Market",
              .Image = Image.FromFile(Resources_Dir & "Switch.png"),
                    .ImageScaling = ToolStripItemImageScaling.SizeToFit
                })

            .Items.Add(New ToolStripButton("TS_BTN_ExitPGM") With {
              .Text = "Exit",
              .Image = Image.FromFile(Resources_Dir & "Exit2.png"),
                    .ImageScaling = ToolStripItemImageScaling.SizeToFit
                })
        End With

        Me.Window.Panel.AddToolStrip(TS_window_PAN)
        ' The slots are 0 Save Window, 1 Help, 2 About, 3 Window to clipboard, 4 Export BD, 5 Draw
        ' Static Map, 6 Switch Market and 7 Exit.
        TSBtn_SaveWinAS = CType(TS_window_PAN.Items(0), ToolStripButton)
        HelpToolStripButton43 = CType(TS_window_PAN.Items(1), ToolStripButton)
        AboutToolStripButton50 = CType(TS_window_PAN.Items(2), ToolStripButton)
        TS_WIN_TO_Clipboard = CType(TS_window_PAN.Items(3), ToolStripButton)
        tsbExport = CType(TS_window_PAN.Items(4), ToolStripButton)
        TSBtn_DrawStaticmap = CType(TS_window_PAN.Items(5), ToolStripButton)
        TS_SWITCH_MKT = CType(TS_window_PAN.Items(6), ToolStripButton)
        TS_BTN_ExitPGM = CType(TS_window_PAN.Items(7), ToolStripButton)

        AddHandler TSBtn_SaveWinAS.Click, AddressOf TSBtn_SaveWinAS_Click
        AddHandler HelpToolStripButton43.Click, AddressOf HelpToolStripButton43_Click
        AddHandler AboutToolStripButton50.Click, AddressOf AboutToolStripButton50_Click
        AddHandler TS_WIN_TO_Clipboard.Click, AddressOf CopytoClipboard_Click
        AddHandler tsbExport.Click, AddressOf TsbExport_Click
        AddHandler TSBtn_DrawStaticmap.Click, AddressOf TSBtn_DrawStaticmap_Click
        AddHandler TS_SWITCH_MKT.Click, AddressOf Switch_MarketsTS_btn_Click
        AddHandler TS_BTN_ExitPGM.Click, AddressOf TS_BTN_ExitPGM_Click

        'PRODUCTION TAB FOR DORVANEX <<<<<<<<<
        Dim TS_DORVANEX_Prod_PAN As New Syncfusion.Windows.Forms.Tools.ToolStripEx

        ' The Production strip is built, attached and wired for every user. The DORVANEX Prod tab
        ' that holds it is added to the header only for "DORVANEX", so other users never see these
        ' buttons.
        With TS_DORVANEX_Prod_PAN
            .Size = New System.Drawing.Size(650, 40)
            .AutoSize = True
            .Font = Font_Arial_9
            .ImageScalingSize = New System.Drawing.Size(25, 25)
            .Text = "Production"

            .Items.Add(New ToolStripButton("TS_Btn_ErrorChecks") With {
              .Text = "Error Checks",
              .Image = Image.FromFile(Resources_Dir & "ErrorChecks.png"),
                   .ImageScaling = ToolStripItemImageScaling.SizeToFit
               })

            .Items.Add(New ToolStripButton("TS_Btn_MissingItems") With {
              .Text = "Missing Items",
              .Image = Image.FromFile(Resources_Dir & "MissingItems.jpg"),
                   .ImageScaling = ToolStripItemImageScaling.SizeToFit
               })

            .Items.Add(New ToolStripButton("TS_BTN_CheckFotos") With {
              .Text = "Check Photos",
              .Image = Image.FromFile(Resources_Dir & "MissingPhoto.jpg"),
                       .ImageScaling = ToolStripItemImageScaling.SizeToFit
                   })

            ' RO Printouts is a ToolStripDropDownButton, not a ToolStripButton. Its slot must be
            ' read back with the drop-down type, and its Click is not wired; its entries carry
            ' their own handlers.
            .Items.Add(New ToolStripDropDownButton("TS_Btn_RO_Prints") With {
            .Text = "RO Printouts",
            .Image = Image.FromFile(Resources_Dir & "add_order-512.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TS_BTN_Ro_Templates") With {
            .Text = "RO Templates",
            .Image = Image.FromFile(Resources_Dir & "Template.png"),
            .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

            .Items.Add(New ToolStripButton("TS_BTN_Segmnets") With {
              .Text = "Segments",
              .Image = Image.FromFile(Resources_Dir & "Template.png"),
                .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })


            .Items.Add(New ToolStripButton("TS_BTN_CSV") With {
              .Text = "CSV",
             .Image = Image.FromFile(Resources_Dir & "Template.png"),
             .ImageScaling = ToolStripItemImageScaling.SizeToFit
            })

        End With

        DORVANEX_PROD.Panel.AddToolStrip(TS_DORVANEX_Prod_PAN)

        TS_Btn_ErrorChecks = CType(TS_DORVANEX_Prod_PAN.Items(0), ToolStripButton)

        DORVANEX_PROD.Panel.AddToolStrip(TS_DORVANEX_Prod_PAN)

        TS_Btn_ErrorChecks = CType(TS_DORVANEX_Prod_PAN.Items(0), ToolStripButton)
        TS_BTN_CheckMissingItems = CType(TS_DORVANEX_Prod_PAN.Items(1), ToolStripButton)
        TS_BTN_CheckFotos = CType(TS_DORVANEX_Prod_PAN.Items(2), ToolStripButton)
        ' Slot 3 must be cast to ToolStripDropDownButton. Casting it to ToolStripButton would
        ' throw InvalidCastException, because the two types are siblings rather than one deriving
        ' from the other.
        TS_Btn_RO_Prints = CType(TS_DORVANEX_Prod_PAN.Items(3), ToolStripDropDownButton)


        TS_BTN_Ro_Templates = CType(TS_DORVANEX_Prod_PAN.Items(4), ToolStripButton)

        TS_BTN_Segmnets = CType(TS_DORVANEX_Prod_PAN.Items(5), ToolStripButton)
        TS_BTN_CSV = CType(TS_DORVANEX_Prod_PAN.Items(6), ToolStripButton)

        ' panel1 receives the five printout entries in this order: Colombia, Peru, SINGNV,
        ' Nicaragua and the reduced PR form. panel1 itself then becomes the single entry in the RO
        ' Printouts drop-down.
        panel1.Items.Add(RO_Colombia)
        panel1.Items.Add(RO_PERU)
        panel1.Items.Add(RO_SINGNV)
        panel1.Items.Add(RO_Nicaragua)
        panel1.Items.Add(RO_PRReduced)

        TS_Btn_RO_Prints.DropDownItems.Add(panel1)

        AddHandler TS_Btn_ErrorChecks.Click, AddressOf TS_BTNB_CheckMarketErrors_Click
        AddHandler TS_BTN_CheckMissingItems.Click, AddressOf TS_BTN_CheckMissingItems_Click
        AddHandler TS_BTN_CheckFotos.Click, AddressOf TS_BTN_CheckFotos_Click
        ' Each printout entry has its own click handler. The reduced PR entry uses
        ' frm1P_PRReduced_Click, whose name does not follow the RO_ pattern of the other four.
        AddHandler RO_Colombia.Click, AddressOf RO_Colombia_Click
        AddHandler RO_PERU.Click, AddressOf RO_Peru_Click
        AddHandler RO_SINGNV.Click, AddressOf RO_SINGNV_Click
        AddHandler RO_PRReduced.Click, AddressOf frm1P_PRReduced_Click
        AddHandler RO_Nicaragua.Click, AddressOf RO_Nicaragua_Click

        AddHandler TS_BTN_Ro_Templates.Click, AddressOf TS_BTN_Templates_Click
        AddHandler TS_BTN_Segmnets.Click, AddressOf Display_Segments_Click
        AddHandler TS_BTN_CSV.Click, AddressOf Consolidate_CSV_Click


        ' But_Save_Poly and SS_BTN_LAYER_CONTROL are not built by this method. They must already
        ' exist when it reaches this line, and only receive their icons here.
        But_Save_Poly.Image = Image.FromFile(Resources_Dir & "Save_Action_small.png")
        SS_BTN_LAYER_CONTROL.Image = Image.FromFile(Resources_Dir & "LAYER1.png")

    End Sub

End Class
