Option Strict Off
Option Explicit On

Namespace Strings

    ''' <summary>
    ''' List and screen texts. The Load*Range lists show them and the Save* routines compare the
    ''' chosen item with them, so each set must hold distinct texts. Texts the code does not give
    ''' are marked "chosen".
    ''' </summary>
    Module Texts

        'Battery types, list positions 0 to 6 (the type comments in LoadBatteryCutOffRange).
        'B0Type, which takes the default ranges, is chosen.
        Public Const B0Type As String = "None"
        Public Const B1Type As String = "BMS"
        Public Const B2Type As String = "LiFePO4"
        Public Const B3Type As String = "LiFePO4 1/4"
        Public Const B4Type As String = "PbA Gel"
        Public Const B5Type As String = "PbA Gel Deep Cyl."
        Public Const B6Type As String = "PbA Flooded Deep Cyl."

        'LCD scroll speed; the pause variants hold each screen (second scroll delay 5).
        Public Const FastScrollNoPause As String = "Fast"
        Public Const MedScrollNoPause As String = "Medium"
        Public Const SlowScrollNoPause As String = "Slow"
        Public Const FastScroll As String = "Fast with Pause"
        Public Const MedScroll As String = "Medium with Pause"
        Public Const SlowScroll As String = "Slow with Pause"

        'Optimization codes 0 to 5. Chosen.
        Public Const Optimization0Str As String = "None"
        Public Const Optimization1Str As String = "Level 1"
        Public Const Optimization2Str As String = "Level 2"
        Public Const Optimization3Str As String = "Level 3"
        Public Const Optimization4Str As String = "Level 4"
        Public Const Optimization5Str As String = "Level 5"

        'Power modes as the preset checks name them (MainForm.47).
        Public Const PowerMode0Str As String = "OFF (No Charging)"
        Public Const PowerMode1Str As String = "CCCV"
        Public Const PowerMode2Str As String = "Constant Current"

        ''' <summary>Automatic charge rate 0. SaveAutoChgRate reads it back with RVal, so it must read as 0.</summary>
        Public Const AutoChgRate0Str As String = "No Auto Charge"

        'Discharge mode 0 is also the text every discharge option shows while discharge is off.
        Public Const DischargeMode0Str As String = "No Discharge"
        Public Const DischargeMode1Str As String = "Discharge Enabled"
        'Discharge profile bit. Chosen.
        Public Const DischargeProfile0Str As String = "Profile 0"
        Public Const DischargeProfile1Str As String = "Profile 1"

        'Charger a preset was made for. Code 3 is this program's charger (CheckPresetErrors); the
        'others are chosen.
        Public Const CreatedON0Str As String = "Charger Type 0"
        Public Const CreatedON1Str As String = "Charger Type 1"
        Public Const CreatedON2Str As String = "Charger Type 2"
        Public Const CreatedON3Str As String = "PowerLab Touch & Bump Controller"
        Public Const CreatedON4Str As String = "Charger Type 4"

        'Charger screens 1 to 14: the two 16-character LCD lines LoadScreenText shows, and the help
        'LoadScreenHelp shows. Screens 5 and 6 take "Enter to Confirm" as line 2 and screen 14 is
        'written out in LoadScreenRange.
        Public Const LCD1L1Str As String = "----Greeting----"
        Public Const LCD1L2Str As String = "--Screen---V1.00"
        Public Const LCD2L1Str As String = "  CHARGING  0S  "
        Public Const LCD2L2Str As String = "Set 0.00A 0.000V"
        Public Const LCD3L1Str As String = "CHEM +0.00A 0000"
        Public Const LCD3L2Str As String = "0S  00:00 00.00V"
        Public Const LCD4L1Str As String = "DC Power Supply "
        Public Const LCD4L2Str As String = " 00.0V  @  00.0A"
        Public Const LCD5L1Str As String = "CHEM  CHEM  CHEM"
        Public Const LCD6L1Str As String = "Cell Count= 00S "
        Public Const LCD7L1Str As String = "CHEM----NAME----"
        Public Const LCD7L2Str As String = "  CHG:0.00A 0Cyc"
        Public Const LCD8L1Str As String = "Elapsed 00:00:00"
        Public Const LCD8L2Str As String = "CHEM ---MODE----"
        Public Const LCD9L1Str As String = "00S Pack=00.000V"
        Public Const LCD9L2Str As String = "Fuel Level= 100%"
        Public Const LCD10L1Str As String = "Start Fuel= 100%"
        Public Const LCD10L2Str As String = "Start LCel=0.00V"
        Public Const LCD11L1Str As String = "Cap= 0000mAh In "
        Public Const LCD11L2Str As String = "Cap= 0000mAh Out"
        Public Const LCD12L1Str As String = "1=0.000V 2=0.000"
        Public Const LCD12L2Str As String = "3=0.000V 4=0.000"
        Public Const LCD13L1Str As String = "1=00.0mΩ  2=00.0"
        Public Const LCD13L2Str As String = "3=00.0mΩ  4=00.0"
        Public Const LCD1Help As String = "Greeting screen: the greeting text and the firmware version."
        Public Const LCD2Help As String = "Charging screen: cell count, set current and charge voltage."
        Public Const LCD3Help As String = "Status screen: chemistry, current, capacity, cell count, elapsed time and pack voltage."
        Public Const LCD4Help As String = "Supply screen: DC power supply voltage and current."
        Public Const LCD5Help As String = "Safety screen: the chemistry must be confirmed with Enter before charging starts."
        Public Const LCD6Help As String = "Safety screen: the detected cell count must be confirmed with Enter before charging starts."
        Public Const LCD7Help As String = "Preset screen: chemistry, preset name, charge current and cycles."
        Public Const LCD8Help As String = "Elapsed time, chemistry and the running mode."
        Public Const LCD9Help As String = "Cell count, pack voltage and fuel level."
        Public Const LCD10Help As String = "Fuel level and lowest cell voltage at the start."
        Public Const LCD11Help As String = "Capacity put in and taken out."
        Public Const LCD12Help As String = "Voltages of cells 1 to 4."
        Public Const LCD13Help As String = "Internal resistance of cells 1 to 4."
        Public Const LCD14Help As String = "Balancer bypass of each cell in percent."

    End Module

End Namespace
