Option Strict Off
Option Explicit On

Namespace Constants

    ''' <summary>
    ''' Fixed numbers the forms share. Values the code does not fix are marked "chosen" and are
    ''' the plainest ones their callers work with.
    ''' </summary>
    Module Values

        'ADC full scales of the status frame (ConvertData, MainForm.15). Chosen, the same as the
        'charger stand-in encodes with: cell volts at 4095 (16x averaged at 65536), and supply and
        'pack volts at 4095.
        Public Const BADCMult As Single = 5.0!
        ''' <summary>BADCMult in mV, for the 3-decimal cell voltages.</summary>
        Public Const MAXCELLDEC As Single = BADCMult * 1000
        Public Const HADC As Single = 45.0!
        ''' <summary>Battery negative lead: 3.3 V reference over a gain of 15 ('3.3/4095/15).</summary>
        Public Const HNegADC As Single = 3.3! / 15.0!

        'Limits. Each of BalDeadBandMax, B5ChgAmpsRec and B5ChgAmpsMax also stands for a preset
        'number in MainForm.49/.50 (T38 = 63, T12 = 37, T21 = 46), which fixes its value.
        Public Const BalDeadBandMax As Single = 63
        ''' <summary>Upper limit of the safety charge difference in mV ("should be &lt;= 350mV").</summary>
        Public Const SafetyChgDiffMax As Single = 350
        ''' <summary>Regen volts for battery type 4. Chosen: the same as types 1 to 3.</summary>
        Public Const B4ChgVoltsRec As Single = 14.4!
        Public Const B4ChgVoltsMax As Single = 15
        Public Const B5ChgAmpsRec As Single = 37
        Public Const B5ChgAmpsMax As Single = 46

        'Charger modes in the status frame (Mode). The slave viewer (MainForm.19) names what the
        'master viewer (MainForm.18) tests by number: 0 off, 6 charge, 7 trickle, 8 discharge.
        Public Const OFF_MODE As Short = 0
        Public Const CHARGE_MODE As Short = 6
        Public Const MFG_CHARGE_MODE As Short = 7
        Public Const MFG_CAL_MODE As Short = 8
        ''' <summary>The mode the master viewer shows as "Slave Mode".</summary>
        Public Const SLAVE_MODE As Short = 30

        'Chemistry codes (LoadChemistryVal) the slave viewer names; the master viewer tests the same
        'rows as 6, 7 and 11.
        Public Const LiFePO4 As Short = 6
        Public Const Lipro4 As Short = 7
        Public Const Supercap As Short = 11

    End Module

End Namespace
