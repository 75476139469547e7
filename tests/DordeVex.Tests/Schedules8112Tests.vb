Imports DordeVex

''' <summary>
''' Tests for the 8112 schedule dialogs, covering the time, the day bits, dates and the function
''' code.
''' </summary>
Public Class Schedule8112Tests
    ''' <summary>The days' entries are keyed by texts 1537 to 1543, which the stand-in's string
    ''' table lacks, so they are keyed as it shows them.</summary>
    Private Shared Function DayLevels() As Collection
        ' The result holds the authority entry plus one "[n]=1/1" entry for each n from 1537 to
        ' 1543, seven in all.
        Return Levels({"AuthorityLevel=5/5"}.Concat(Enumerable.Range(1537, 7).Select(Function(i) "[" & i & "]=1/1")).ToArray())
    End Function

    ''' <summary>
    ''' Stored days 5 check Sunday, and checking Saturday adds 64. A hour step turns 08:30 into
    ''' 09:30, and code index 2 comes back as "003".
    ''' </summary>
    <Fact>
    Sub Schedule8112AHandsBackTimeDaysAndFunction()
        Dim sundayChecked As Boolean
        Dim described As New List(Of String)
        Dim args() As Object = {17, 2, "08:30", 0, 5, "011", DayLevels()}
        Assert.Equal(0, Display(Of frmSkedFuncs8112)("clsSkedFunc_8112A_NET.clsSkedFunc_8112A",
            Sub(f)
                described = f.cmbSkedCode.Items.Cast(Of Object)().Select(Function(i) CStr(i)).Where(Function(i) i.StartsWith("149  ") OrElse i.StartsWith("157  ")).Select(Function(i) i.Substring(5)).ToList()
                ' chkDOW(i) follows bit i of args(4), and 5 has bit 0 set.
                sundayChecked = f.chkDOW(0).Checked
                Assert.True(f.optDOW.Checked)
                ' CheckState, as a click sets it: Mono raises CheckStateChanged for it alone.
                f.chkDOW(6).CheckState = CheckState.Checked
                ' Focus picks which box udTime steps: the hour here, the minute in the G2 test.
                f.txtHour.Focus()
                f.udTime.StepBy(1)
                f.cmbSkedCode.SelectedIndex = 2
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.True(sundayChecked)
        ' Codes 149 and 157 start two level blocks, each with its own text.
        Assert.Equal(2, described.Distinct().Count())
        Assert.Equal(2, CInt(args(1)))
        Assert.Equal("09:30", args(2))
        ' 5 is bits 0 and 2, and chkDOW(6) adds 2^6 = 64, so the result is 69.
        Assert.Equal(5 + 64, CInt(args(4)))
        Assert.Equal("003", args(5))
    End Sub

    ''' <summary>
    ''' A date schedule "12/25" with no function is refused with one message. Month index 12 is
    ''' December. Day index 0 gives "**", code index 0 gives "001", and a minute step down turns
    ''' 23:59 into 23:58.
    ''' </summary>
    <Fact>
    Sub Schedule8112G2RefusesADateScheduleWithoutAFunction()
        Dim args() As Object = {3, 1, "23:59", 1, "12/25", "", DayLevels()}
        Assert.Equal(0, Display(Of frmSkedFuncs8112)("clsSkedFunc_8112G2_NET.clsSkedFunc_8112G2",
            Sub(f)
                Assert.Equal(12, f.cmbMonth.SelectedIndex)
                f.cmdOK.PerformClick()
                Assert.True(f.Visible)
                f.cmbDay.SelectedIndex = 0
                f.cmbSkedCode.SelectedIndex = 0
                f.txtMinute.Focus()
                f.udTime.StepBy(-1)
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Single(Messages)
        Assert.Equal("12/**", args(4))
        Assert.Equal("23:58", args(2))
        Assert.Equal("001", args(5))
        Assert.Equal(1, CInt(args(3)))
    End Sub
End Class
