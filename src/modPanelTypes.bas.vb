' Defines the numeric panel type IDs that select panel-specific behaviour, such as labels, dialog
' layout and OK validation in the phone options form. It also provides a range test for IDs.
Option Strict Off
Option Explicit On

Module modPanelTypes

    ''' <summary>
    ''' IDs are fixed numbers and must not be renumbered. 48 and 53 are skipped.
    ''' </summary>
    Public Enum ePanelType
        pnl9412 = 1
        pnl9112 = 2
        pnl7412 = 3
        pnl7212 = 4
        pnl5800 = 5
        pnl5900 = 6
        pnl7024 = 7
        pnl6412 = 8
        pnl8112G2 = 9
        pnl9400 = 10
        pnl8112E1 = 11
        pnl8112E = 12
        pnl8112F = 13
        pnl8112G = 14
        pnl8112G1 = 15
        pnl8112A = 16
        pnl9112B1 = 17
        pnl7212B1 = 18
        pnl7400 = 19
        pnl7512 = 20
        pnl2212 = 21
        pnl2112 = 22
        pnl2012 = 23
        pnl7240 = 24
        pnl7240_teltavio = 25
        pnl4412 = 26
        pnl3412 = 27
        pnl7220 = 28
        pnl7210 = 29
        pnl7240_spa = 30
        pnl7240_hun = 31
        pnl7240_uk = 32
        pnl7240_spa_2 = 33
        pnl7220_spa_2 = 34
        pnl7240_swe = 35
        pnl7240_nor = 36
        pnl9512G = 37
        pnl7512G = 38
        pnl7312G = 39
        pnl7240_aus = 40
        pnl7240_exp = 41
        pnl7240_csc = 42
        pnl7240_exp_v2 = 43
        pnl7240_swe_v2 = 44
        pnl7240_uk_v2 = 45
        pnl7220_exp_v2 = 46
        pnl7220_uk_v2 = 47
        pnl9412GV2 = 49
        pnl7412GV2 = 50
        pnl7212GV2 = 51
        pnl7220_swe_v2 = 52
        pnl7220_FRA_v2 = 54
        pnl7240_FRA_v2 = 55
    End Enum

    ''' <summary>
    ''' This is a public field, not a constant, so changing it moves the upper bound used by
    ''' IsExistingPanelTypeID.
    ''' </summary>
    Public LAST_VALID_PANEL_TYPE_ID As Integer = 55
    Public Function IsExistingPanelTypeID(lID As Integer) As Boolean
        ' This is a plain range test. For example, 48 and 53 return True although the enum names
        ' neither, while 0 and 56 return False.
        Return lID >= 1 And lID <= LAST_VALID_PANEL_TYPE_ID
    End Function

End Module
