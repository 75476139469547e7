Imports DordeVex

''' <summary>
''' Each test builds an args array, opens a dialog through Display with a class name, and drives the
''' form's controls from the lambda. It then checks what the dialog wrote back into args. Display
''' returns 0 when OK closes the dialog and 1 when Cancel does, and the levels collection always
''' comes last in args.
''' </summary>
Public Class OutputTests
    ''' <summary>
    ''' Function code 0B (11) opens at list index 10, and index 12 comes back as 0D (13). For type
    ''' 1, codes above 10 sit one place lower in the list than their value, because code 10 has no
    ''' entry.
    ''' </summary>
    <Fact>
    Sub OctalRelaysShowAndSkipFunctionTenOfTypeOne()
        Dim shown As Integer
        Dim listShown As Boolean
        ' The args are the name, the type, a third value, the function code as two hex digits, and
        ' then the levels.
        Dim args() As Object = {"Relay 1", 1, 0, "0B", Levels("AuthorityLevel=5/5", "Output Follows=1/1")}
        Assert.Equal(0, Display(Of frmOctalRelays7400)("clsOctalRelays7400_NET.clsOctalRelays7400",
            Sub(f)
                listShown = f.cmbFunction.Visible
                shown = f.cmbFunction.SelectedIndex
                ' Index 12 traces back to code 13 through the skipped code 10, so OK writes "0D"
                ' into args(3).
                f.cmbFunction.SelectedIndex = 12
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.True(listShown)
        Assert.Equal(10, shown)
        Assert.Equal("0D", args(3))
    End Sub

    ''' <summary>
    ''' Function 05 stepped up twice reads 7 and comes back as "07". The "Type=6/1" entry hides
    ''' cmbType, and the type in args(1) comes back unchanged at 3.
    ''' </summary>
    <Fact>
    Sub OctalRelaysStepTheFunctionWithItsArrowsAndLockWhatAStricterEntryGuards()
        Dim typeVisible As Boolean = True
        Dim args() As Object = {"Relay 2", 3, 1, "05", Levels("AuthorityLevel=5/5", "Function=1/1", "Type=6/1")}
        Assert.Equal(0, Display(Of frmOctalRelays7400)("clsOctalRelays7400_NET.clsOctalRelays7400",
            Sub(f)
                typeVisible = f.cmbType.Visible
                ' Each up step adds one to the function, so the text goes 5, 6, 7.
                f.udFunction.StepBy(1)
                f.udFunction.StepBy(1)
                Assert.Equal("7", f.txtFunction.Text)
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.False(typeVisible)
        Assert.Equal("07", args(3))
        Assert.Equal(3, CInt(args(1)))
    End Sub

    ''' <summary>
    ''' Type 14 opens at index 13, and index 12 comes back as type 13, so for these two types the
    ''' list position is the type less one. The index of the checked option button comes back in
    ''' args(2).
    ''' </summary>
    <Fact>
    Sub OnboardOutputsMapTypesThirteenAndFourteen()
        Dim shown As Integer
        Dim args() As Object = {"Output 1", 14, 0, Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmOnboardOutputs7400)("clsOnboardOutputs7400_NET.clsOnboardOutputs7400",
            Sub(f)
                shown = f.cmbType.SelectedIndex
                f.cmbType.SelectedIndex = 12
                f.optOption(2).Checked = True
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(13, shown)
        Assert.Equal(13, CInt(args(1)))
        Assert.Equal(2, CInt(args(2)))

        ' Cancel hands the type back as it came, not shifted to its list position.
        Assert.Equal(1, Display(Of frmOnboardOutputs7400)("clsOnboardOutputs7400_NET.clsOnboardOutputs7400",
            Sub(f) f.cmdCancel.PerformClick(), args))
        ' args(1) still holds the 13 written by the first run, because Cancel leaves it as it came
        ' in.
        Assert.Equal(13, CInt(args(1)))
    End Sub

    ''' <summary>
    ''' A zone text with a non-digit leaves args(3) at its incoming "14". In the second run, 300 is
    ''' past the 248 cap, so it comes back as F8, which is 248 in hex.
    ''' </summary>
    <Fact>
    Sub OctalRelaysKeepTheFollowedZoneToDigitsUpTo248()
        Dim args() As Object = {"Relay 3", 4, 0, "14", Levels("AuthorityLevel=5/5", "Follows Zone=1/1")}
        Assert.Equal(0, Display(Of frmOctalRelays7400)("clsOctalRelays7400_NET.clsOctalRelays7400",
            Sub(f)
                f.txtFollowZone.Text = "20x"
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal("14", args(3))

        ' The second run starts on type 3 with a "Function" entry and switches to type index 4
        ' before it types the zone.
        args = {"Relay 3", 3, 0, "05", Levels("AuthorityLevel=5/5", "Function=1/1", "Follows Zone=1/1")}
        Assert.Equal(0, Display(Of frmOctalRelays7400)("clsOctalRelays7400_NET.clsOctalRelays7400",
            Sub(f)
                f.cmbType.SelectedIndex = 4
                f.txtFollowZone.Text = "300"
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal("F8", args(3))
    End Sub

    ''' <summary>
    ''' In this dialog type 14 opens at index 12, not at the onboard dialog's 13. The second zone,
    ''' given as hex 14, shows as decimal 20, and a typed 300 is capped to F8. The first zone "0A"
    ''' passes through unchanged.
    ''' </summary>
    <Fact>
    Sub OutputFunctions7400HandBackTypeAndZonesCappedAt248()
        Dim args() As Object = {"Output 2", 14, 0, "0A", "14", Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmOutputFuncs7400)("clsOutputFunctions7400_NET.clsOutputFunctions7400",
            Sub(f)
                Assert.Equal(12, f.cmbType.SelectedIndex)
                Assert.True(f.txtSecondZone.Visible)
                ' Hex 14 is 1*16+4 = 20, so the box shows the zone in decimal.
                Assert.Equal("20", f.txtSecondZone.Text)
                f.txtSecondZone.Text = "300"
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(14, CInt(args(1)))
        Assert.Equal("0A", args(3))
        Assert.Equal("F8", args(4))
    End Sub

    ''' <summary>
    ''' The code arrives as a plain number, and the args carry no levels collection. An untouched OK
    ''' hands back the same 35.
    ''' </summary>
    <Fact>
    Sub OutputFunctions6412OpenOnACodeGivenAsANumber()
        Dim args() As Object = {"Output 3", 35, CInt(ePanelType.pnl6412)}
        Assert.Equal(0, Display(Of frmOutputFuncs6412)("clsOutputFunctions_6412_NET.clsOutputFunctions_6412",
            Sub(f) f.cmdOK.PerformClick(), args))
        Assert.Equal(35, CInt(args(1)))
    End Sub

    ''' <summary>
    ''' With an empty code, OK starts disabled and becomes usable once digits are typed. Each typed
    ''' digit becomes one hex digit of the returned code.
    ''' </summary>
    <Fact>
    Sub OutputFunctions6412HandBackTheCodeOfTheTypedDigits()
        Dim okAtFirst As Boolean = True
        Dim args() As Object = {"Output 3", "", CInt(ePanelType.pnl6412)}
        Assert.Equal(0, Display(Of frmOutputFuncs6412)("clsOutputFunctions_6412_NET.clsOutputFunctions_6412",
            Sub(f)
                okAtFirst = f.cmdOK.Enabled
                f.txtDigit1.Text = "2"
                f.txtDigit2.Text = "3"
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.False(okAtFirst)
        ' Digits 2 then 3 give &H23, which is 2*16+3 = 35.
        Assert.Equal(&H23, CInt(args(1)))
    End Sub

    ''' <summary>
    ''' Function 24 opens at index 23, but index 2 comes back as 2, so only some functions are
    ''' shifted from their list position. The form lists 6 points even though args carry 8 slots.
    ''' </summary>
    <Fact>
    Sub RelayParams2012MapFunctionTwentyFourAndHandBackTheCheckedPoints()
        Dim shown, points As Integer
        ' The args are two numbers, the function, one flag per point, and the levels.
        Dim args() As Object = {1, 1, 24, New Object() {0, 0, 0, 0, 0, 0, 0, 0}, Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmRelayParams2000)("clsRelayParam_2012_NET.clsRelayParam_2012",
            Sub(f)
                shown = f.cmbFunction.SelectedIndex
                f.cmbFunction.SelectedIndex = 2
                points = f.lstMSParam.Items.Count
                f.lstMSParam.SetItemChecked(1, True)
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(23, shown)
        Assert.Equal(6, points)
        Assert.Equal(2, CInt(args(2)))
        ' The checked point comes back as 1, and codes past the listed points as 0. (The other
        ' points are left unasserted: their texts are missing from the stand-in's string table,
        ' so they read alike, and Mono's CheckedListBox checks alike items together.)
        Assert.Equal(1, CInt(args(3)(1)))
        ' Slots 6 and 7 have no listed point, so they come back 0.
        Assert.Equal({0, 0}, {CInt(args(3)(6)), CInt(args(3)(7))})
    End Sub

    ''' <summary>
    ''' Function 9 lists eight entries. Cancel then keeps args(2) at 9 even though index 3 was
    ''' selected.
    ''' </summary>
    <Fact>
    Sub RelayParams2112ListTheUsersOfTheirCodeAndCancelKeepsIt()
        Dim users As Integer
        Dim args() As Object = {2, 1, 9, New Object() {1, 0, 0, 0, 0, 0, 0, 0}, Levels("AuthorityLevel=5/5")}
        Assert.Equal(1, Display(Of frmRelayParams2000)("clsRelayParam_2112_NET.clsRelayParam_2112",
            Sub(f)
                users = f.lstMSParam.Items.Count
                f.cmbFunction.SelectedIndex = 3
                f.cmdCancel.PerformClick()
            End Sub, args))
        Assert.Equal(8, users)
        Assert.Equal(9, CInt(args(2)))
    End Sub

    ''' <summary>
    ''' This dialog lists 24 points, matching the 24-slot array. The "Function 2=1/6" entry disables
    ''' cmbFunction.
    ''' </summary>
    <Fact>
    Sub RelayParams2212ListTwentyFourPointsAndLockAStricterFunction()
        Dim points As Integer
        Dim functionEnabled As Boolean = True
        Dim args() As Object = {3, 2, 1, New Object(23) {}, Levels("AuthorityLevel=5/5", "Function 2=1/6")}
        ' New Object(23) leaves its 24 slots as Nothing, so each one is set to 0 before the dialog
        ' reads them.
        For i = 0 To 23 : args(3)(i) = 0 : Next
        Assert.Equal(1, Display(Of frmRelayParams2000)("clsRelayParam_2212_NET.clsRelayParam_2212",
            Sub(f)
                points = f.lstMSParam.Items.Count
                functionEnabled = f.cmbFunction.Enabled
                f.cmdCancel.PerformClick()
            End Sub, args))
        Assert.Equal(24, points)
        Assert.False(functionEnabled)
    End Sub

    ''' <summary>
    ''' Count 0 opens at index 1, and index 0 comes back as count 1, so the first two counts trade
    ''' places between value and list position.
    ''' </summary>
    <Fact>
    Sub PulseCount6412SwapsTheFirstTwoCounts()
        Dim shown As Integer
        Dim args() As Object = {"Output 4", 5, 10, 0, 0, Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmPulseCount6412)("clsPulseCount_6412_NET.clsPulseCount_6412",
            Sub(f)
                shown = f.cbPulseCount.SelectedIndex
                f.cbPulseCount.SelectedIndex = 0
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(1, shown)
        Assert.Equal(1, CInt(args(3)))
        Assert.Equal(0, CInt(args(4)))
    End Sub

    ''' <summary>
    ''' The 7240 class uses the same form but lists 16 times. Both chosen indexes come back as they
    ''' are in args(3) and args(4).
    ''' </summary>
    <Fact>
    Sub PulseCount7240HandsBackCountAndTime()
        Dim times As Integer
        Dim args() As Object = {"Output 5", 5, 10, 2, 1, Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmPulseCount6412)("clsPulseCount_7240_NET.clsPulseCount_7240",
            Sub(f)
                f.cbPulseCount.SelectedIndex = 4
                times = f.cbPulseCountTime.Items.Count
                f.cbPulseCountTime.SelectedIndex = 9
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(16, times)
        Assert.Equal(4, CInt(args(3)))
        Assert.Equal(9, CInt(args(4)))
    End Sub
End Class
