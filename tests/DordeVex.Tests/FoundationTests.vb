Imports DordeVex
Imports Microsoft.Win32

''' <summary>
''' Checks clsListItems and clsRanges: items come back in the order added, and a
''' Serialize/DeSerialize round trip carries both the items and the list's own settings.
''' </summary>
Public Class DataClassTests
    <Fact>
    Sub ListItemsAddEnumerateAndRoundTrip()
        Dim items As New clsListItems
        items.iDisplayValueSelection = 1
        ' Color is set on the item that Add returns, so the copy's Color check shows that the
        ' round trip carries it.
        items.Add("A", "Alpha", CShort(1)).Color = 255
        items.Add("B", "Beta", CShort(2))
        Assert.Equal({"Alpha", "Beta"}, items.Cast(Of clsListItem)().Select(Function(i) i.Item))

        Dim copy As New clsListItems
        copy.DeSerialize(items.Serialize())
        Assert.Equal(1, copy.iDisplayValueSelection)
        Assert.Equal(2, copy.Count)
        Assert.Equal("Alpha", copy("A").Item)
        Assert.Equal(255, copy("A").Color)
        Assert.Equal(CShort(2), copy("B").Value)
        ' A key the list lacks reads as Nothing through the default property, rather than
        ' throwing.
        Assert.Null(copy("missing"))
        ' "a" is refused while "A" is held, so keys are compared without regard to case.
        Assert.Throws(Of ArgumentException)(Sub() items.Add("a"))

        ' A key the list already holds is skipped, and the item read before it keeps its data.
        Dim into As New clsListItems
        into.Add("B", "Old")
        into.DeSerialize(items.Serialize())
        Assert.Equal("Alpha", into("A").Item)
        Assert.Equal("Old", into("B").Item)
    End Sub

    <Fact>
    Sub RangesAddEnumerateAndRoundTrip()
        Dim ranges As New clsRanges
        ranges.Add("1", 1, 127)
        ranges.Add("2", 129, 247)
        Assert.Equal({"1", "2"}, ranges.Cast(Of clsRange)().Select(Function(r) r.Key))

        Dim stream = ranges.Serialize()
        Dim back As New clsRange
        ' The second range added is read back from element 2 of what Serialize returns.
        back.DeSerialize(stream(2))
        Assert.Equal("2", back.Key)
        Assert.Equal(129, back.Min)
        Assert.Equal(247, back.Max)
        ' An empty clsRanges serializes to Nothing, not to an empty array.
        Assert.Null((New clsRanges).Serialize())
    End Sub
End Class

Public Class ModuleTests
    <Fact>
    Sub ReplaceVariableReplacesEveryOccurrenceCaseSensitively()
        ' Both %N% are replaced, so every occurrence is taken, not only the first.
        Assert.Equal("Zone 3 of 3", modGeneral.ReplaceVariable("Zone %N% of %N%", "N", "3"))
        ' %n% is left as it stands: the name is matched with its case.
        Assert.Equal("Zone %n%", modGeneral.ReplaceVariable("Zone %n%", "N", "3"))
    End Sub

    <Fact>
    Sub IsExistingPanelTypeIDAtItsEdges()
        ' The valid IDs run from 1 to 55; each bound is checked, along with the value just outside
        ' it.
        Assert.False(modPanelTypes.IsExistingPanelTypeID(0))
        Assert.True(modPanelTypes.IsExistingPanelTypeID(1))
        Assert.True(modPanelTypes.IsExistingPanelTypeID(55))
        Assert.False(modPanelTypes.IsExistingPanelTypeID(56))
    End Sub

    <Fact>
    Sub InitApplicationVariablesReadsTheWarningLevel()
        ' The host's settings are written first, so the only value this test sets itself is
        ' WarningLevel under SetupKey.
        InstallHostSettings()
        Using setup = Registry.LocalMachine.CreateSubKey(SetupKey)
            setup.SetValue("WarningLevel", "3")
            Assert.Equal(0, modGeneral.InitApplicationVariables())
            Assert.Equal(CShort(3), modGeneral.gWarningLevel)
            Assert.NotNull(modDbObj.gDbObj)

            ' A missing value is level 0, as the host writes it.
            modGeneral.gErrObj = Nothing
            setup.DeleteValue("WarningLevel")
            Assert.Equal(0, modGeneral.InitApplicationVariables())
            Assert.Equal(CShort(0), modGeneral.gWarningLevel)
            ' The value is set back to 0 because later tests read the same registry key.
            setup.SetValue("WarningLevel", "0")
        End Using
    End Sub
End Class

''' <summary>
''' Opens frmCircuitStyle through its ProgId; args are passed by reference, so res comes back in
''' args(1).
''' </summary>
Public Class CircuitStyleTests
    Private Const ProgId As String = "clsCircuitStyle_NET.clsCircuitStyle"

    <Fact>
    Sub OkHandsBackTheChosenStyle()
        Dim res As Object = 0
        ' Choosing the second entry (index 1) gives res 2, so here res is the selected index plus
        ' one.
        Dim args() As Object = {CShort(0), res}
        Dim listed As Integer
        Dim result = Display(Of frmCircuitStyle)(ProgId,
            Sub(f)
                listed = f.cmbCircuitStyle.Items.Count
                f.cmbCircuitStyle.SelectedIndex = 1
                f.cmdOK.PerformClick()
            End Sub, args)
        ' In these tests Display returns 0 after OK and 1 after Cancel.
        Assert.Equal(0, result)
        Assert.Equal(2, listed)
        Assert.Equal(2, args(1))
    End Sub

    <Fact>
    Sub CancelLeavesResAsItWas()
        ' res 2 opens with index 1 selected, the same mapping read backwards; Cancel then keeps
        ' res at 2 even though index 0 was chosen.
        Dim args() As Object = {CShort(0), 2}
        Dim shown As Integer = -1
        Dim result = Display(Of frmCircuitStyle)(ProgId,
            Sub(f)
                shown = f.cmbCircuitStyle.SelectedIndex
                f.cmbCircuitStyle.SelectedIndex = 0
                f.cmdcancel.PerformClick()
            End Sub, args)
        Assert.Equal(1, result)
        Assert.Equal(1, shown)
        Assert.Equal(2, args(1))
    End Sub
End Class
