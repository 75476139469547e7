Imports DordeVex

Public Class WirelessTests
    ''' <summary>
    ''' Builds the free-slot flags as an Object array of count Booleans, True only at the listed
    ''' indices, so Free(4, 0, 2) gives {True, False, True, False}; indices outside 0 to count - 1
    ''' are ignored.
    ''' </summary>
    Private Shared Function Free(count As Integer, ParamArray freeOnes() As Integer) As Object()
        Return Enumerable.Range(0, count).Select(Function(i) CObj(freeOnes.Contains(i))).ToArray()
    End Function

    <Fact>
    Sub CustomWirelessIDValidationMapsTypesAndTheMappedOutput()
        Dim shown As Integer
        ' Device type 8, point type 6, 2, outputs 0 and 2 free, mapped output 2; the form writes
        ' its results back into this same array.
        Dim args() As Object = {8, 6, 2, Free(4, 0, 2), 2}
        ' The test expects Display to return 0 when OK closes the form, and both device type 8 and
        ' point type 6 to be preselected at list index 4.
        Assert.Equal(0, Display(Of frmCustomWirelessIDValidation)("clsCustomWirelessIDValidation_NET.clsCustomWirelessIDValidation",
            Sub(f)
                shown = f.cmbMappedOutput.SelectedIndex
                Assert.Equal(4, f.cmbDevicetype.SelectedIndex)
                Assert.Equal(4, f.cmbPointtype.SelectedIndex)
                f.cmbMappedOutput.SelectedIndex = 0
                f.cmbPointtype.SelectedIndex = 9
                f.cmdOK.PerformClick()
            End Sub, args))
        ' Mapped output 2 appears at index 1, since the list holds the free outputs 0 and 2 in
        ' that order.
        Assert.Equal(1, shown)
        ' Point type index 9 comes back as 12 and mapped output index 0 as 0, while args(0) and
        ' args(2) keep their values.
        Assert.Equal({8, 12, 2, 0}, {CInt(args(0)), CInt(args(1)), CInt(args(2)), CInt(args(4))})

        ' The same form shown again after an OK lists each point type once, and closing it is no OK.
        Dim form As New frmCustomWirelessIDValidation
        ' Captured inside the callback because the item count is read while the form is still
        ' open.
        Dim listed As Integer
        ' The first display confirms with OK on the reused instance, so the second display starts
        ' from a form that has already been filled once.
        Display(Of frmCustomWirelessIDValidation)(form, Sub(f) f.cmdOK.PerformClick(), args)
        Assert.Equal(1, Display(Of frmCustomWirelessIDValidation)(form,
            Sub(f)
                listed = f.cmbPointtype.Items.Count
                f.Close()
            End Sub, args))
        ' After two loads the list still holds 12 point types, so reloading does not append them
        ' again.
        Assert.Equal(12, listed)
    End Sub

    <Fact>
    Sub CustomWirelessIDValidationKeepsDeviceTypeThirtyOne()
        ' All four outputs are free and the device type is 31; pressing OK without any change must
        ' hand back 31 unchanged.
        Dim args() As Object = {31, 1, 0, Free(4, 0, 1, 2, 3), 0}
        Assert.Equal(0, Display(Of frmCustomWirelessIDValidation)("clsCustomWirelessIDValidation_NET.clsCustomWirelessIDValidation",
            Sub(f) f.cmdOK.PerformClick(), args))
        Assert.Equal(31, CInt(args(0)))
    End Sub

    <Fact>
    Sub WirelessDeviceTypeHandsBackTheChosenType()
        ' The type goes in as a Short and comes back as an Integer-convertible value.
        Dim args() As Object = {CShort(0), 0, Free(4), 0}
        Assert.Equal(0, Display(Of frmWirelessDevicetypeEz300)("clsWirelessDeviceEZ300_NET.clsCircuitStyle",
            Sub(f)
                f.cmbDevicetype.SelectedIndex = 9
                f.cmdOK.PerformClick()
            End Sub, args))
        ' Device type list index 9 maps to type 14.
        Assert.Equal(14, CInt(args(0)))
    End Sub

    <Fact>
    Sub WirelessPointIDHandsBackBothOptionsAndLocksForAStricterEntry()
        Dim enabled As Boolean = True
        ' Two options as Shorts, a label and one authority entry; the first call writes both
        ' options back into args(0) and args(1).
        Dim args() As Object = {CShort(3), CShort(4), "Point 5", Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmWirelessPointID)("clsWirelessPointID_NET.clsWirelessPointID",
            Sub(f)
                f.udOption1.Value = 7
                f.cmdOK.PerformClick()
            End Sub, args))
        ' Option 1 takes the edited 7, and option 2 returns its untouched 4.
        Assert.Equal({7, 4}, {CInt(args(0)), CInt(args(1))})

        ' Reuses the written-back values but adds a "Point=1/6" entry, and cancelling is expected
        ' to return 1.
        Assert.Equal(1, Display(Of frmWirelessPointID)("clsWirelessPointID_NET.clsWirelessPointID",
            Sub(f)
                enabled = f.udOption1.Enabled
                f.cmdCancel.PerformClick()
            End Sub, args(0), args(1), args(2), Levels("AuthorityLevel=5/5", "Point=1/6")))
        ' With the extra entry the first option's control starts disabled.
        Assert.False(enabled)
    End Sub

    <Fact>
    Sub WirelessIDDeviceTypeRefusesIDZeroForADevice()
        ' Device ID tests: each refused OK leaves the form open, and only the last value is
        ' accepted.
        Dim args() As Object = {CShort(0), 0, 0, Free(4), 0}
        Assert.Equal(0, Display(Of frmWirelessIDDevicetypeEZ300)("clsWirlessIDDevicetypeEZ300_NET.clsWirlessIDPointtypeEZ300",
            Sub(f)
                f.cmbDevicetype.SelectedIndex = 5
                f.btnOk.PerformClick()
                ' OK with the initial text is refused without closing the form.
                Assert.True(f.Visible)
                f.txtValue.Text = "1E5"
                f.btnOk.PerformClick()
                Assert.True(f.Visible)
                ' This value is larger than an Integer can hold, so it is read back with CLng.
                f.txtValue.Text = "281474976710655"
                f.btnOk.PerformClick()
            End Sub, args))
        ' The test expects exactly two messages, one for each refused OK.
        Assert.Equal(2, Messages.Count)
        ' Device type list index 5 maps to type 8.
        Assert.Equal(8, CInt(args(0)))
        Assert.Equal(281474976710655L, CLng(args(1)))
    End Sub

    <Fact>
    Sub WirelessIDPointTypeRefusesAnIDOutsideItsRange()
        ' Point type 6 with ID 12; as in the first test, type 6 is preselected at index 4.
        Dim args() As Object = {CShort(6), 12}
        Assert.Equal(0, Display(Of frmWirelessIDPointtypeEZ300)("clsWirlessIDPointtypeEZ300_NET.clsWirlessIDPointtypeEZ300",
            Sub(f)
                Assert.Equal(4, f.cmbPointtype.SelectedIndex)
                ' A fractional ID is refused and the form stays open.
                f.txtValue.Text = "1.5"
                f.btnOk.PerformClick()
                Assert.True(f.Visible)
                f.txtValue.Text = "99"
                f.cmbPointtype.SelectedIndex = 8
                f.btnOk.PerformClick()
            End Sub, args))
        ' Only the "1.5" entry raised a message, so 99 with the new type passes the range check.
        Assert.Single(Messages)
        ' Point type index 8 maps to type 11, and the ID comes back as the Long 99.
        Assert.Equal(11, CInt(args(0)))
        Assert.Equal(99L, CLng(args(1)))
    End Sub

    <Fact>
    Sub WSNDeviceTypeOutputMapsTheChosenType()
        Dim shown As Integer
        ' 32 inputs with only input 3 free; device type 5 is expected at list index 1, and index 2
        ' maps back to type 8.
        Dim args() As Object = {5, 0, 1, Free(32, 3), Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmWSNDeviceTypeOutput)("clsWSNDeviceTypeOutput_NET.clsWSNDeviceTypeOutput",
            Sub(f)
                shown = f.cmbDeviceType.SelectedIndex
                f.cmbDeviceType.SelectedIndex = 2
                f.btnOK.PerformClick()
            End Sub, args))
        Assert.Equal(1, shown)
        Assert.Equal(8, CInt(args(0)))

        ' Mapped points are the input numbers from 1: free inputs 0 and 3 are points 1 and 4.
        args = {8, 4, 2, Free(32, 0, 3), Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmWSNDeviceTypeOutput)("clsWSNDeviceTypeOutput_NET.clsWSNDeviceTypeOutput",
            Sub(f)
                ' Mapped point 4, which is free input 3, sits at index 1 after point 1.
                shown = f.cmbMappedPoint.SelectedIndex
                f.cmbMappedPoint.SelectedIndex = 0
                f.btnOK.PerformClick()
            End Sub, args))
        Assert.Equal(1, shown)
        ' Index 0 gives point 1, and args(2) keeps its 2.
        Assert.Equal({1, 2}, {CInt(args(1)), CInt(args(2))})
    End Sub

    ''' <summary>frmWirelessSensorSensitivity, which no class opens: Enter in the list (handled by
    ''' the form's ProcessDialogKey, as a key press is) confirms the choice, and Escape cancels.</summary>
    <Fact>
    Sub WirelessSensorSensitivityTakesEnterAsOKAndEscapeAsCancel()
        ' Calls the protected Form.ProcessDialogKey through reflection so no real keyboard input
        ' is needed; Invoke dispatches to the form's override.
        Dim press = Sub(f As Form, key As Keys) GetType(Form).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {key})
        ' The same array feeds both displays, so the second call starts from the 5 the first wrote
        ' back.
        Dim args() As Object = {CShort(2), 3, Levels("AuthorityLevel=5/5")}
        Assert.Equal(0, Display(Of frmWirelessSensorSensitivity)(New frmWirelessSensorSensitivity,
            Sub(f)
                f.cmbType2.Focus()
                f.cmbType2.SelectedIndex = 5
                press(f, Keys.Enter)
            End Sub, args))
        Assert.Equal(5, CInt(args(1)))
        ' Escape returns 1 and leaves args(1) at 5, discarding the index 1 chosen before it.
        Assert.Equal(1, Display(Of frmWirelessSensorSensitivity)(New frmWirelessSensorSensitivity,
            Sub(f)
                f.cmbType2.SelectedIndex = 1
                press(f, Keys.Escape)
            End Sub, args))
        Assert.Equal(5, CInt(args(1)))
    End Sub

    <Fact>
    Sub WSNSensorSensitivityMapsMotionAndInertiaIndexes()
        ' Motion sensitivity 4 shows at index 1 with the inertia frame hidden, and index 0 comes
        ' back as 0.
        Dim args() As Object = {CShort(NET_RpsTLB.dsMOTIONSENSITIVITY), 4}
        Assert.Equal(0, Display(Of frmTransceiverConfiguration)("clsWSNSensorSensitivity_NET.clsWSNSensorSensitivity",
            Sub(f)
                Assert.Equal(1, f.cmbMotionSensor.SelectedIndex)
                Assert.False(f.fraInertiaSensor.Visible)
                f.cmbMotionSensor.SelectedIndex = 0
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(0, CInt(args(1)))

        ' For inertia, value 7 shows at index 3 and index 5 comes back as 9.
        args = {CShort(NET_RpsTLB.dsINERTIA), 7}
        Assert.Equal(0, Display(Of frmTransceiverConfiguration)("clsWSNSensorSensitivity_NET.clsWSNSensorSensitivity",
            Sub(f)
                Assert.Equal(3, f.cmbInertiaSensor.SelectedIndex)
                f.cmbInertiaSensor.SelectedIndex = 5
                f.cmdOK.PerformClick()
            End Sub, args))
        Assert.Equal(9, CInt(args(1)))
    End Sub
End Class
