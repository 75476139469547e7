Imports DordeVex

''' <summary>
''' Tests for panel-level dialogs, each run through Display and checked through args or the Messages
''' collection.
''' </summary>
Public Class PanelTests
    ''' <summary>
    ''' Typing 13 hours is undone at once and the box shows 5 again. At 12 hours the minutes come
    ''' back 0 although 30 came in. args(2) and args(3) both come back 1 after the panel-time box is
    ''' checked.
    ''' </summary>
    <Fact>
    Sub PanelGMTTakesTwelveHoursWithNoMinutesAndRefusesMore()
        Dim args() As Object = {CShort(5), CShort(30), CShort(0), CShort(1), Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmPanelGMT)("clsPanelGMT_NET.clsPanelGMT",
            Sub(f)
                f.txthrsfromGMT.Text = "13"
                Assert.Equal("5", f.txthrsfromGMT.Text)
                f.txthrsfromGMT.Text = "12"
                f.chkPanelTime.CheckState = CheckState.Checked
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal({12, 0, 1, 1}, {CInt(args(0)), CInt(args(1)), CInt(args(2)), CInt(args(3))})
    End Sub

    ''' <summary>
    ''' Minutes step from 58 to 59 and stop there. Eight hour steps from 5 would pass 12, so the
    ''' hours hold at 12 and the minutes reset to 0, which gives "59 12:0".
    ''' </summary>
    <Fact>
    Sub PanelGMTArrowsStepTheBoxesWithinTheirRange()
        Dim shown As String = Nothing
        Dim args() As Object = {CShort(5), CShort(58), CShort(0), CShort(0), Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmPanelGMT)("clsPanelGMT_NET.clsPanelGMT",
            Sub(f)
                f.udMinfromGMT.StepBy(1)
                f.udMinfromGMT.StepBy(1)
                shown = f.txtminfromGMT.Text
                ' Seven steps already reach 5+7 = 12, so the eighth step is held at the limit.
                For i = 1 To 8
                    f.udHrsfromGMT.StepBy(1)
                Next
                shown &= " " & f.txthrsfromGMT.Text & ":" & f.txtminfromGMT.Text
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal("59 12:0", shown)
        Assert.Equal({12, 0}, {CInt(args(0)), CInt(args(1))})
    End Sub

    <Fact>
    Sub PanelNotesSaveASystemNoteAndReadItBackReplaceAndDeleteIt()
        ' A new Guid gives each run its own panel key, so no note saved by an earlier run is read
        ' back.
        Dim panel = "{" & System.Guid.NewGuid().ToString() & "}"
        Dim shown As String = Nothing
        ' Each call opens the dialog with an empty note and records what it shows. It then types
        ' the given note and presses OK, so every call both reads the stored note and replaces it.
        Dim open = Function(note As String)
                       Dim args() As Object = {panel, "System", 3, "", "", False}
                       Assert.Equal(0, Display(Of frmPanelNotes)("clsPanelNotes_NET.clsPanelNotes",
                           Sub(f)
                               shown = f.txtPanelNotes.Text
                               f.txtPanelNotes.Text = note
                               f.cmdOK.PerformClick()
                           End Sub, args))
                       Return args
                   End Function
        ' The first open shows "" for the new panel, and args(4) receives only the first line of
        ' the saved note.
        Dim saved = open("Line one" & vbCrLf & "Line two")
        Assert.Equal("", shown)
        Assert.Equal("Line one", saved(4))
        ' The second open shows the two-line note saved by the first.
        open("Replaced")
        Assert.Equal("Line one" & vbCrLf & "Line two", shown)
        ' Saving "" after "Replaced" is shown deletes the note, so the fourth open shows "".
        open("")
        Assert.Equal("Replaced", shown)
        open("")
        Assert.Equal("", shown)
    End Sub

    ''' <summary>
    ''' A zone note comes back in args(3) but a second open shows "", so it was not stored. When
    ''' args(5) is True, the text in args(3) is shown instead.
    ''' </summary>
    <Fact>
    Sub PanelNotesKeepZoneNotesAndInMemoryNotesOutOfTheDatabase()
        Dim panel = "{" & System.Guid.NewGuid().ToString() & "}"
        Dim shown As String = Nothing
        Dim args() As Object = {panel, "Zone 4", 1, "", "", False}
        Assert.Equal(0, Display(Of frmPanelNotes)("clsPanelNotes_NET.clsPanelNotes",
            Sub(f)
                f.txtPanelNotes.Text = "Zone note"
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal("Zone note", args(3))

        args = {panel, "Zone 4", 1, "", "", False}
        Display(Of frmPanelNotes)("clsPanelNotes_NET.clsPanelNotes",
            Sub(f)
                shown = f.txtPanelNotes.Text
                f.cmdCancel.PerformClick()
            End Sub, args)
        Assert.Equal("", shown)

        args = {panel, "Zone 4", 1, "In memory", "", True}
        Display(Of frmPanelNotes)("clsPanelNotes_NET.clsPanelNotes",
            Sub(f)
                shown = f.txtPanelNotes.Text
                f.cmdCancel.PerformClick()
            End Sub, args)
        Assert.Equal("In memory", shown)
    End Sub

    ''' <summary>
    ''' The "6/1" entry hides Check1. With Check3 on and Check2 off, OK raises one message and
    ''' leaves the dialog open. Turning Check2 on lets OK close it with {0,1,1}.
    ''' </summary>
    <Fact>
    Sub PhoneOptionsRefuseOneFaultResponseWithoutSupervisionAndHideAStricterCheck()
        Dim check1Visible As Boolean = True
        Dim args() As Object = {0, 1, 0, Levels("AuthorityLevel=5/5", "Enable Supervision (System Trouble at Cmd Ctr)=6/1"), CInt(ePanelType.pnl6412)}
        Assert.Equal(0, Display(Of frmPhoneOptions6412)("clsPhoneOptions_6412_NET.clsPhoneOptions_6412",
            Sub(f)
                check1Visible = f.Check1.Visible
                f.Check3.CheckState = CheckState.Checked
                f.Check2.CheckState = CheckState.Unchecked
                f.cmdOK.PerformClick()
                Assert.True(f.Visible)
                f.Check2.CheckState = CheckState.Checked
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.False(check1Visible)
        Assert.Single(Messages)
        Assert.Equal({0, 1, 1}, {CInt(args(0)), CInt(args(1)), CInt(args(2))})
    End Sub

    ''' <summary>
    ''' Option 1 starts checked because args(0) is 1, and the checked option's index comes back in
    ''' args(0).
    ''' </summary>
    <Fact>
    Sub ReportRoutingHandsBackTheCheckedRoute()
        Dim args() As Object = {1, Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmReportroutingez)("clsReportroutingez_NET.clsReportroutingez",
            Sub(f)
                Assert.True(f.optOption(1).Checked)
                f.optOption(3).Checked = True
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(3, CInt(args(0)))
    End Sub

    ''' <summary>
    ''' Mode index 0 disables cmbAlarm and writes 0 over the four report values, which came in as 1.
    ''' </summary>
    <Fact>
    Sub AltCommConfigurationLocksTheReportsWhenModeIsNone()
        Dim alarmEnabled As Boolean = True
        Dim args() As Object = {"Item 5", 1, 1, 1, 1, Levels("AuthorityLevel=5/5"), CShort(5)}
        Assert.Equal(0, Display(Of frmAltCommConfiguration)("clsAltCommConfiguration_NET.clsAltCommConfiguration",
            Sub(f)
                f.cmbMode.SelectedIndex = 0
                alarmEnabled = f.cmbAlarm.Enabled
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.False(alarmEnabled)
        Assert.Equal({0, 0, 0, 0}, {CInt(args(1)), CInt(args(2)), CInt(args(3)), CInt(args(4))})
    End Sub

    ''' <summary>
    ''' Incoming value 2 shows as "01:00", and the chosen list index 48 comes back. An incoming -1
    ''' comes back untouched after an untouched OK.
    ''' </summary>
    <Fact>
    Sub DisplayStringListHandsBackTheChosenValue()
        Dim shown As String = Nothing
        Dim args() As Object = {CShort(3), 2}
        Assert.Equal(0, Display(Of frmCustDisplayStringList)("clsLstTime_9412_NET.clsLstTime_9412",
            Sub(f)
                shown = f.txtValue.Text
                f.List1.SelectedIndex = 48
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal("01:00", shown.Trim())
        Assert.Equal(48, CInt(args(1)))

        args = {CShort(3), -1}
        Assert.Equal(0, Display(Of frmCustDisplayStringList)("clsLstTime_9412_NET.clsLstTime_9412",
            Sub(f) f.cmdOK.PerformClick(), args))
        Assert.Equal(-1, args(1))
    End Sub

    ''' <summary>
    ''' 125 minutes shows as 02:05 (2*60+5), and 02:30 comes back as 150 (2*60+30).
    ''' </summary>
    <Fact>
    Sub FirePanelTimeHandsBackMinutesSinceMidnight()
        Dim shown As String = Nothing
        Dim args() As Object = {CShort(125), 0}
        Assert.Equal(0, Display(Of frmTime)("clsTime_FirePanels_NET.clsTime_FirePanels",
            Sub(f)
                shown = f.txtHour.Text & ":" & f.txtMinute.Text
                ' A pasted hour past 23 is refused, and the dialog stays open.
                f.txtHour.Text = "99"
                f.cmdOK.PerformClick()
                Assert.True(f.Visible)
                f.txtHour.Text = "02"
                f.txtMinute.Text = "30"
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal("02:05", shown)
        Assert.Equal(150, CInt(args(1)))
    End Sub
End Class
