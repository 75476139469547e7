Imports DordeVex

''' <summary>
''' Tests for the 9000-family and B1 schedule dialogs, covering parameter ranges, list values and
''' bit lists.
''' </summary>
Public Class ScheduleTests
    ''' <summary>Opens function 3 ("on for minutes"), whose minutes are stored less one and whose
    ''' ranges differ by panel: the refused value keeps the dialog open, the accepted one comes
    ''' back less one.</summary>
    <Theory>
    <InlineData("clsSkedFunc_9412_NET.clsSkedFunc_9412", 128, 200)>
    <InlineData("clsSkedFunc_9412GV2_NET.clsSkedFunc_9412GV2", 248, 129)>
    <InlineData("clsSkedFunc_9112_NET.clsSkedFunc_9112", 128, 247)>
    <InlineData("clsSkedFunc_5900_NET.clsSkedFunc_5900", 0, 127)>
    <InlineData("clsSkedFunc_7412_NET.clsSkedFunc_7412", 76, 75)>
    <InlineData("clsSkedFunc_7412GV2_NET.clsSkedFunc_7412GV2", 100, 2)>
    <InlineData("clsSkedFunc_7212_NET.clsSkedFunc_7212", 76, 30)>
    <InlineData("clsSkedFunc_7212GV2_NET.clsSkedFunc_7212GV2", 41, 40)>
    <InlineData("clsSkedFunc_5800_NET.clsSkedFunc_5800", 76, 60)>
    Sub ScheduleFunctionMinutesCheckedAgainstThePanelsRanges(progId As String, refused As Integer, accepted As Integer)
        Dim shown As String = Nothing
        Dim stayedOpen As Boolean
        ' Function 3 with a stored 9 opens showing "10", the stored value plus one.
        Dim args() As Object = {3, 9, 0}
        Assert.Equal(0, Display(Of frmSkedFuncs9000)(progId,
            Sub(f)
                Assert.Equal(3, f.List1.SelectedIndex)
                shown = f.txtParameter1.Text
                f.txtParameter1.Text = CStr(refused)
                f.cmdOk.PerformClick()
                stayedOpen = f.Visible
                f.txtParameter1.Text = CStr(accepted)
                f.cmdOk.PerformClick()
            End Sub, args))
        Assert.Equal("10", shown)
        Assert.True(stayedOpen)
        ' The accepted minutes come back less one, so 200 on the 9412 returns 199. args(2) stays
        ' 0.
        Assert.Equal({3, accepted - 1, 0}, {CInt(args(0)), CInt(args(1)), CInt(args(2))})
    End Sub

    ''' <summary>
    ''' Function 9 shows a second list. Index 0 on the first list comes back as 1 and index 1 on the
    ''' second comes back as 0, so list positions map to values and are not returned as they are.
    ''' </summary>
    <Fact>
    Sub ScheduleFunctionListsHandBackTheChosenItemsValue()
        Dim args() As Object = {0, 0, 0}
        Assert.Equal(0, Display(Of frmSkedFuncs9000)("clsSkedFunc_9412_NET.clsSkedFunc_9412",
            Sub(f)
                f.List1.SelectedIndex = 9
                Assert.True(f.lstParameter2.Visible)
                f.lstParameter1.SelectedIndex = 0
                f.lstParameter2.SelectedIndex = 1
                f.cmdOk.PerformClick()
            End Sub, args))
        Assert.Equal({9, 1, 0}, {CInt(args(0)), CInt(args(1)), CInt(args(2))})
    End Sub

    ''' <summary>A list function's incoming bytes are selected at open and come back after an
    ''' untouched OK; changing one list changes its byte alone.</summary>
    <Fact>
    Sub ScheduleFunctionListsKeepTheIncomingBytes()
        Dim args() As Object = {11, 3, 131}
        Assert.Equal(0, Display(Of frmSkedFuncs9000)("clsSkedFunc_9412_NET.clsSkedFunc_9412",
            Sub(f)
                f.lstParameter1.SelectedIndex = 3
                f.cmdOk.PerformClick()
            End Sub, args))
        ' Only args(1) changes: index 3 is written as 4, while 131 in args(2) is untouched.
        Assert.Equal({11, 4, 131}, {CInt(args(0)), CInt(args(1)), CInt(args(2))})

        Dim selected As Integer
        ' The B1 form selects an item for the incoming bytes, and an untouched OK returns {9,1,1}.
        args = {9, 1, 1}
        Assert.Equal(0, Display(Of frmSkedFuncsB1)("clsSkedFunc_9112B1_NET.clsSkedFunc_9112B1",
            Sub(f)
                selected = f.lstParameter1.SelectedIndex
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.NotEqual(-1, selected)
        Assert.Equal({9, 1, 1}, {CInt(args(0)), CInt(args(1)), CInt(args(2))})
    End Sub

    ''' <summary>
    ''' Function 1 on the 7212GV2 lists four bit items, and an untouched OK keeps 160. On the 9412,
    ''' switching to function 9 and cancelling keeps both bytes.
    ''' </summary>
    <Fact>
    Sub ScheduleFunctionBitsKeepTheIncomingBitsAndCancelKeepsTheBytes()
        Dim items As Integer
        Dim args() As Object = {1, 160, 0}
        Assert.Equal(0, Display(Of frmSkedFuncs9000)("clsSkedFunc_7212GV2_NET.clsSkedFunc_7212GV2",
            Sub(f)
                items = f.lstMSParam1.Items.Count
                f.cmdOk.PerformClick()
            End Sub, args))
        Assert.Equal(4, items)
        Assert.Equal({1, 160}, {CInt(args(0)), CInt(args(1))})

        args = {1, 160, 0}
        Assert.Equal(1, Display(Of frmSkedFuncs9000)("clsSkedFunc_9412_NET.clsSkedFunc_9412",
            Sub(f)
                f.List1.SelectedIndex = 9
                f.cmdCancel.PerformClick()
            End Sub, args))
        Assert.Equal({1, 160}, {CInt(args(0)), CInt(args(1))})
    End Sub

    <Theory>
    <InlineData("clsSkedFunc_9112B1_NET.clsSkedFunc_9112B1", 72, 135)>
    <InlineData("clsSkedFunc_7212B1_NET.clsSkedFunc_7212B1", 49, 48)>
    Sub ScheduleFunctionB1MinutesCheckedAgainstThePanelsRanges(progId As String, refused As Integer, accepted As Integer)
        Dim stayedOpen As Boolean
        ' The stored 4 shows as "5". As in the 9000 family, a refused value keeps the form open
        ' and the accepted one comes back less one.
        Dim args() As Object = {3, 4, 0}
        Assert.Equal(0, Display(Of frmSkedFuncsB1)(progId,
            Sub(f)
                Assert.Equal("5", f.txtParameter1.Text)
                f.txtParameter1.Text = CStr(refused)
                f.cmdOK.PerformClick()
                stayedOpen = f.Visible
                f.txtParameter1.Text = CStr(accepted)
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.True(stayedOpen)
        Assert.Equal({3, accepted - 1}, {CInt(args(0)), CInt(args(1))})
    End Sub
End Class
