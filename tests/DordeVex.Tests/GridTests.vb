Imports DordeVex

''' <summary>
''' Drives the grid dialogs frmErrorSIA_GV2 and frmVerifyPasscodes through Display, editing cells of
''' their AxVSFlexGrid the way a user would.
''' </summary>
Public Class GridTests
    ''' <summary>Edits a cell as a user does: selecting it starts the edit where the form allows it
    ''' (else EditCell is asked for), then the text is typed and Enter pressed.</summary>
    Private Shared Sub EditCell(grid As AxVSFlex8U.AxVSFlexGrid, row As Integer, col As Integer, text As String)
        grid.Select(row, col)
        grid.EditCell()
        grid.EditText = text
        grid.FinishEdit(True)
    End Sub

    <Fact>
    Sub ErrorMessagesRefuseAValueOffItsStepAndHandBackTheAcceptedOnes()
        Dim rows As Integer
        ' Args: error numbers 29 and 27, their values 10 and 20, a security level granting view
        ' and edit at 5, then a short and a Boolean passed unchanged by these tests.
        Dim args() As Object = {New Object() {29, 27}, New Object() {10, 20}, Levels("AuthorityLevel=5/5"), CShort(51), False}
        ' The dialog returns 2 when it closes after Accept changes.
        Assert.Equal(2, Display(Of frmErrorSIA_GV2)("clsErrorMessageGV2_NET.clsErrorMessageGV2",
            Sub(f)
                rows = f.VSFlexGrid.Rows
                EditCell(f.VSFlexGrid, 1, 5, "61")
                ' 61 is off the value's step, and the cell shows 60 instead of the typed text.
                Assert.Equal("60", f.VSFlexGrid.TextMatrix(1, 5))
                EditCell(f.VSFlexGrid, 2, 5, "7")
                EditCell(f.VSFlexGrid, 1, 5, "100")
                f.OptAccept.Checked = True
                f.btnAcceptChanges.PerformClick()
            End Sub, args))
        ' Three rows: one row for each of the two error numbers, plus the header row.
        Assert.Equal(3, rows)
        Assert.Equal(2, Messages.Count)
        ' The accepted values come back in the second argument, in the order of the error numbers:
        ' row 1's 100 and row 2's 7.
        Assert.Equal({100, 7}, CType(args(1), Object()).Select(Function(v) CInt(v)))
    End Sub

    <Fact>
    Sub ErrorMessagesStayOpenWhenTheCancelPromptIsAnsweredNo()
        Dim args() As Object = {New Object() {29}, New Object() {10}, Levels("AuthorityLevel=5/5"), CShort(51), False}
        Assert.Equal(2, Display(Of frmErrorSIA_GV2)("clsErrorMessageGV2_NET.clsErrorMessageGV2",
            Sub(f)
                ' Cancel brings up a prompt, which the message closer answers by closing it; the
                ' dialog stays open.
                f.btnCancel.PerformClick()
                f.OptAccept.Checked = True
                ' BeginInvoke queues the Accept click until after drive returns, and the return
                ' value of 2 shows that this later click closed the dialog.
                f.BeginInvoke(Sub() f.btnAcceptChanges.PerformClick())
            End Sub, args))
    End Sub

    <Fact>
    Sub ErrorMessagesShowAndHandBackItemsSixtyThreeAndSixtyFour()
        Dim names As String() = Nothing
        Dim args() As Object = {New Object() {163, 264}, New Object() {0, 0}, Levels("AuthorityLevel=5/5"), CShort(51), False}
        Assert.Equal(2, Display(Of frmErrorSIA_GV2)("clsErrorMessageGV2_NET.clsErrorMessageGV2",
            Sub(f)
                names = {f.VSFlexGrid.TextMatrix(1, 0), f.VSFlexGrid.TextMatrix(2, 0)}
                f.OptAccept.Checked = True
                f.btnAcceptChanges.PerformClick()
            End Sub, args))
        ' The first column must hold a name for each of these two numbers.
        Assert.DoesNotContain("", names)
        ' Both values were passed as 0 and come back as "1".
        Assert.Equal({"1", "1"}, CType(args(1), Object()).Select(Function(v) CStr(v)))
    End Sub

    <Fact>
    Sub PasscodesRefuseAWrongLengthAndHandBackTheEditedOnes()
        Dim users As Integer
        ' There are 250 code slots, and only the first three users have codes.
        Dim codes = Enumerable.Repeat(CObj(""), 250).ToArray()
        codes(0) = "1234" : codes(1) = "1111" : codes(2) = "2222"
        Dim args() As Object = {codes, Enumerable.Repeat(CObj(""), 250).ToArray(), CShort(0), CShort(4), CShort(3), CShort(0), CShort(0), Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmVerifyPasscodes)("clspasscodeLen_NET.clspasscodeLen",
            Sub(f)
                users = f.fa.Rows
                Assert.Equal("1111", f.fa.TextMatrix(2, 1))
                EditCell(f.fa, 2, 1, "12")
                ' "12" has the wrong length, so it is refused and the cell keeps 1111; that
                ' refusal is the single message checked below.
                Assert.Equal("1111", f.fa.TextMatrix(2, 1))
                EditCell(f.fa, 2, 1, "5678")
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(5, users)
        Assert.Single(Messages)
        Assert.Equal(1, CInt(args(2)))
        ' The edited code replaces the second slot, and the other codes are unchanged.
        Assert.Equal({"1234", "5678", "2222"}, CType(args(0), Object()).Take(3).Select(Function(v) CStr(v)))
    End Sub

    ''' <summary>The codes entered but not verified are listed at open: what Display fills, the
    ''' form's own set-up must not clear.</summary>
    <Fact>
    Sub PasscodesListTheUnverifiedOnesAtOpen()
        Dim matches As String() = Nothing
        Dim present = Enumerable.Repeat(CObj(""), 250).ToArray()
        present(1) = "1111"
        Dim args() As Object = {Enumerable.Repeat(CObj(""), 250).ToArray(), present, CShort(0), CShort(4), CShort(3), CShort(0), CShort(0), Levels("AuthorityLevel=5/5")}
        Display(Of frmVerifyPasscodes)("clspasscodeLen_NET.clspasscodeLen",
            Sub(f)
                ' Each entry in lstMatch pairs a slot's index with its code; present(1) therefore
                ' lists as "1   : 1111".
                matches = f.lstMatch.Items.Cast(Of Object)().Select(Function(item) CStr(item)).ToArray()
                ' Closing the form ends Display without OK, and its result is not checked.
                f.Close()
            End Sub, args)
        Assert.Contains("1   : 1111", matches)
    End Sub
End Class
