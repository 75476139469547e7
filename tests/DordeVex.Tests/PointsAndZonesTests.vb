Imports DordeVex

''' <summary>
''' Tests for the input, point-type and point-code dialogs, checked through args(0), args(1) and
''' Messages.
''' </summary>
Public Class PointTests
    ''' <summary>
    ''' Input type 9 lists four inputs, and the chosen index comes back as it is.
    ''' </summary>
    <Fact>
    Sub AlarmInputHandsBackTheChosenInput()
        Dim listed As Integer
        Dim args() As Object = {CShort(9), 0}
        Assert.Equal(0, Display(Of frmAlarmInput)("clsAlarmInput_NET.clsAlarmInput",
            Sub(f)
                listed = f.cmbAlarmInput.Items.Count
                f.cmbAlarmInput.SelectedIndex = 3
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(4, listed)
        Assert.Equal(3, CInt(args(1)))
    End Sub

    ''' <summary>
    ''' Type 8 with a stored 5 outside its list opens at index 0, and Cancel returns 1.
    ''' </summary>
    <Fact>
    Sub AlarmInputResetsAnIndexOutsideItsTypesListAndCancelKeepsRes()
        Dim shown As Integer = -1
        Dim args() As Object = {CShort(8), 5}
        Assert.Equal(1, Display(Of frmAlarmInput)("clsAlarmInput_NET.clsAlarmInput",
            Sub(f)
                shown = f.cmbAlarmInput.SelectedIndex
                f.cmdcancel.PerformClick()
            End Sub, args))
        Assert.Equal(0, shown)
    End Sub

    <Fact>
    Sub ExternalPowerHandsBackTheChosenInput()
        Dim args() As Object = {CShort(0), 0}
        Assert.Equal(0, Display(Of frmExternalPower)("clsExternalPowerInput_NET.clsExternalPowerInput",
            Sub(f)
                f.cmbExternalInput.SelectedIndex = 1
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(1, CInt(args(1)))
    End Sub

    ''' <summary>
    ''' Type 12 opens at index 11, and index 10 comes back as 11, because code 10 has no entry and
    ''' codes above it sit one place lower.
    ''' </summary>
    <Fact>
    Sub PointTypeSkipsCodeTen()
        Dim shown As Integer = -1
        Dim args() As Object = {CShort(12)}
        Assert.Equal(0, Display(Of frmPointtypesEZ300)("clsPointtypeEZ300_NET.clsPointtypeEZ300",
            Sub(f)
                shown = f.cmbPointtype.SelectedIndex
                f.cmbPointtype.SelectedIndex = 10
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(11, shown)
        Assert.Equal(11, CInt(args(0)))
    End Sub

    ''' <summary>
    ''' cmbDigit(3) is the third character. Index 13 puts D there, so "123" becomes "12D".
    ''' </summary>
    <Fact>
    Sub PointCodes2012HandsBackTheCodeOfTheChosenDigits()
        Dim args() As Object = {"12", "123"}
        Assert.Equal(0, Display(Of frmPointCodes2000)("clsPointCodes_2012_NET.clsPointCodes_2012",
            Sub(f)
                f.cmbDigit(3).SelectedIndex = 13
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal("12D", args(1))
    End Sub

    ''' <summary>
    ''' The first digit lists 11 entries. "100" with a third digit of 2 is refused with one message
    ''' and the dialog stays open. Changing the first digit to 3 makes "302" acceptable.
    ''' </summary>
    <Fact>
    Sub PointCodes2112RefusesAThirdDigitAfterTypeOneOrTwo()
        Dim listed As Integer
        Dim args() As Object = {"12", "100"}
        Assert.Equal(0, Display(Of frmPointCodes2000)("clsPointCodes_2112_NET.clsPointCodes_2112",
            Sub(f)
                listed = f.cmbDigit(1).Items.Count
                f.cmbDigit(3).SelectedIndex = 2
                f.cmdOK.PerformClick()
                Assert.True(f.Visible)
                f.cmbDigit(1).SelectedIndex = 3
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Single(Messages)
        Assert.Equal(11, listed)
        Assert.Equal("302", args(1))
    End Sub

    ''' <summary>
    ''' An untouched OK keeps "2350A", letter in the fifth place included.
    ''' </summary>
    <Fact>
    Sub PointCodes2212KeepTheLetterOfDigitFive()
        Dim args() As Object = {"17", "2350A"}
        Assert.Equal(0, Display(Of frmPointCodes2000)("clsPointCodes_2212_NET.clsPointCodes_2212",
            Sub(f) f.cmdOK.PerformClick(), args))
        Assert.Equal("2350A", args(1))
    End Sub

    ''' <summary>
    ''' A third digit of 5 ("10500") is refused with one message. A third digit of 9 and index 2 on
    ''' digit 5 give "1090C", so digit 5's list starts at A.
    ''' </summary>
    <Fact>
    Sub PointCodes2212ChecksTheDigitsByType()
        Dim args() As Object = {"12", "10000"}
        Assert.Equal(0, Display(Of frmPointCodes2000)("clsPointCodes_2212_NET.clsPointCodes_2212",
            Sub(f)
                f.cmbDigit(3).SelectedIndex = 5
                f.cmdOK.PerformClick()
                Assert.True(f.Visible)
                f.cmbDigit(3).SelectedIndex = 9
                f.cmbDigit(5).SelectedIndex = 2
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Single(Messages)
        Assert.Equal("1090C", args(1))
    End Sub

    ''' <summary>
    ''' Cancel returns 1 and leaves the code as it came, despite the changed digit.
    ''' </summary>
    <Fact>
    Sub PointCodesCancelLeavesTheCode()
        Dim args() As Object = {"12", "123"}
        Assert.Equal(1, Display(Of frmPointCodes2000)("clsPointCodes_2012_NET.clsPointCodes_2012",
            Sub(f)
                f.cmbDigit(3).SelectedIndex = 15
                f.cmdCancel.PerformClick()
            End Sub, args))
        Assert.Equal("123", args(1))
    End Sub
End Class

''' <summary>
''' Tests for the zone dialogs, covering returned values, locking by levels entries and digit
''' checks.
''' </summary>
Public Class ZoneTests
    ''' <summary>
    ''' Four options are listed, and the type, option and trouble-on indexes come back as chosen.
    ''' </summary>
    <Fact>
    Sub ZoneFunctions7400HandsBackTypeOptionAndTroubleOn()
        Dim options As Integer
        Dim args() As Object = {"Zone 3", 2, 1, 0, Levels("AuthorityLevel=5/5", "Trouble On=1/1")}
        Assert.Equal(0, Display(Of frmZoneFuncs7400)("clsZoneFunctions7400_NET.clsZoneFunctions7400",
            Sub(f)
                options = f.cmbOption.Items.Count
                f.cmbType.SelectedIndex = 4
                f.cmbOption.SelectedIndex = 3
                f.cmbTroubleOn.SelectedIndex = 2
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(4, options)
        Assert.Equal({4, 3, 2}, {CInt(args(1)), CInt(args(2)), CInt(args(3))})
    End Sub

    ''' <summary>
    ''' The "Output Response=6/1" entry hides cmbOption and "Type=1/6" disables cmbType. Cancel
    ''' keeps the type at 2.
    ''' </summary>
    <Fact>
    Sub ZoneFunctions7400HidesAndLocksWhatAStricterEntryGuards()
        Dim optionVisible, typeEnabled As Boolean
        Dim args() As Object = {"Zone 3", 2, 1, 0, Levels("AuthorityLevel=5/5", "Output Response=6/1", "Type=1/6")}
        Assert.Equal(1, Display(Of frmZoneFuncs7400)("clsZoneFunctions7400_NET.clsZoneFunctions7400",
            Sub(f)
                optionVisible = f.cmbOption.Visible
                typeEnabled = f.cmbType.Enabled
                f.cmdCancel.PerformClick()
            End Sub, args))
        Assert.False(optionVisible)
        Assert.False(typeEnabled)
        Assert.Equal(2, CInt(args(1)))
    End Sub

    ''' <summary>
    ''' Here cmbDigit starts at 0 and index i gives digit i+1. "2311" is refused with one message,
    ''' while "2116" (digit 4 at index 5) is accepted.
    ''' </summary>
    <Fact>
    Sub ZoneFunctions8112ChecksRunToRestoreByDialDigit()
        Dim args() As Object = {"7", "1111"}
        Assert.Equal(0, Display(Of frmZoneFuncs8112)("clsZoneFunctions8112_NET.clsZoneFunctions8112",
            Sub(f)
                f.cmbDigit(0).SelectedIndex = 1
                f.cmbDigit(1).SelectedIndex = 2
                f.cmdOK.PerformClick()
                Assert.True(f.Visible)
                f.cmbDigit(1).SelectedIndex = 0
                f.cmbDigit(3).SelectedIndex = 5
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Single(Messages)
        Assert.Equal("2116", args(1))
    End Sub

    ''' <summary>
    ''' Verification is disabled for function 1 and enabled once function 2 is chosen. The checked
    ''' box comes back as 1 in args(3).
    ''' </summary>
    <Fact>
    Sub ZoneFuncDesc7400HandsBackFunctionAndAlarmVerification()
        Dim verifyEnabled As Boolean
        ' args(1) holds the function names, args(2) the function and args(3) the verification
        ' flag.
        Dim args() As Object = {"Zone 4", New Object() {"", "Day", "Burg"}, 1, CShort(0), Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmZoneFuncDesc7400)("clsZoneFuncDesc7400_NET.clsZoneFuncDesc7400",
            Sub(f)
                Assert.False(f.ChkAlarmVerified.Enabled)
                f.cmbZoneFunc.SelectedIndex = 2
                verifyEnabled = f.ChkAlarmVerified.Enabled
                f.ChkAlarmVerified.Checked = True
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.True(verifyEnabled)
        Assert.Equal(2, CInt(args(2)))
        Assert.Equal(1, CInt(args(3)))
    End Sub

    ''' <summary>
    ''' Zone 140 with args(1) = 1 lists two types, and the stored 5 opens at index 1. Index 0 comes
    ''' back as 0.
    ''' </summary>
    <Fact>
    Sub ZoneType7400MapsTheChosenTypeToItsValue()
        Dim listed As Integer
        Dim args() As Object = {140, 1, 5, 0, Levels("AuthorityLevel=5/5", "Type=1/1")}
        Assert.Equal(0, Display(Of frmZoneType7400)("clsZoneType7400_NET.clsZoneType7400",
            Sub(f)
                listed = f.cmbZoneType.Items.Count
                Assert.Equal(1, f.cmbZoneType.SelectedIndex)
                f.cmbZoneType.SelectedIndex = 0
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(2, listed)
        Assert.Equal(0, CInt(args(2)))
    End Sub

    ''' <summary>
    ''' Zone 20 with args(1) = 0 opens the stored 5 at index 5 and returns 5.
    ''' </summary>
    <Fact>
    Sub ZoneType7400OpensOnTypeFiveOutsideTheWirelessBand()
        Dim shown As Integer = -1
        Dim args() As Object = {20, 0, 5, 0, Levels("AuthorityLevel=5/5", "Type=1/1")}
        Assert.Equal(0, Display(Of frmZoneType7400)("clsZoneType7400_NET.clsZoneType7400",
            Sub(f)
                shown = f.cmbZoneType.SelectedIndex
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(5, shown)
        Assert.Equal(5, CInt(args(2)))

        ' A wireless zone below 137 has one entry, which a stored 5 falls back to.
        args = {3, 1, 5, 0, Levels("AuthorityLevel=5/5", "Type=1/1")}
        Assert.Equal(0, Display(Of frmZoneType7400)("clsZoneType7400_NET.clsZoneType7400",
            Sub(f) f.cmdOK.PerformClick(), args))
        Assert.Equal(0, CInt(args(2)))
    End Sub

    ''' <summary>
    ''' The "Type=6/1" entry disables the type combo, and Cancel keeps 3.
    ''' </summary>
    <Fact>
    Sub ZoneType7400LocksTheTypeForAStricterEntry()
        Dim enabled As Boolean = True
        Dim args() As Object = {20, 0, 3, 0, Levels("AuthorityLevel=5/5", "Type=6/1")}
        Assert.Equal(1, Display(Of frmZoneType7400)("clsZoneType7400_NET.clsZoneType7400",
            Sub(f)
                enabled = f.cmbZoneType.Enabled
                f.cmdCancel.PerformClick()
            End Sub, args))
        Assert.False(enabled)
        Assert.Equal(3, CInt(args(2)))
    End Sub
End Class
