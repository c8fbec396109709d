' Copies option settings from the form's controls into an in-memory EEPROM word image, and checks
' that image and the preset tables for unsaved edits. It also filters keystrokes for many
' controls. Each EEPROM address holds a 16-bit word, and EEPROMlsb and EEPROMmsb hold its low and
' high bytes. SaveOptions writes greeting text, option bits and byte pairs into addresses &H40 to
' &H58, then writes a checksum at &H5F. CheckOptionsChanged reads the same addresses with the same
' conversion helpers. Any field added to or changed in one of these two methods must also change
' in the other, or the change flag will go wrong.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Fills words &amp;H42 to &amp;H4F with greeting text, then rebuilds each option field from
	''' the controls. The words at &amp;H40 and &amp;H55 are first read back into bit arrays, so
	''' their undefined bits keep whatever value they already had. The checksum at the end covers
	''' words written here, so it must stay the last step. Bit fields are rebuilt with bintoint and
	''' then passed to CalcEEPROMHL. Byte-pair fields go the other way: their lsb and msb are set
	''' first and then combined as msb * 256 + lsb.
	''' </summary>
	Sub SaveOptions()
		
		' Short is wide enough for every address used here, since the highest is &H5F.
		Dim LoopCounter As Short
		Dim BCount As Short
		Dim TempByteVar As Integer
		Dim CharCount As Short
		
		' Their upper bounds give 9 and 17 elements. Both arrays are later replaced whole by the
		' results of Dectobin and Inttobin.
		Dim TempByte(8) As Boolean
		Dim TempBytes(16) As Boolean
		
		Dim ValidGreetingS As String
		
		ValidGreetingS = ValidGreeting(GreetingL1.Text)
		CharCount = 1
		For LoopCounter = &H42 To &H49 Step 1
			' The first character of each pair is the low byte and the second is the high byte.
			' For example, "AB" gives 65 + 256 * 66 = 16961.
			EEPROM(LoopCounter) = Asc(Mid(ValidGreetingS, CharCount, 1)) + (256 * Asc(Mid(ValidGreetingS, CharCount + 1, 1)))
			' The extra parentheses pass LoopCounter by value, so CalcEEPROMHL cannot change the
			' loop variable. It runs after every word that is set whole.
			CalcEEPROMHL((LoopCounter))
			' CharCount steps 1, 3, 5 and so on up to 15, so each pass reads the next two
			' characters.
			CharCount = CharCount + 2
		Next LoopCounter
		ValidGreetingS = ValidGreeting(GreetingL2.Text)
		CharCount = 1
		For LoopCounter = &H4A To &H4F Step 1
			If LoopCounter <> &H4F Then
				EEPROM(LoopCounter) = Asc(Mid(ValidGreetingS, CharCount, 1)) + (256 * Asc(Mid(ValidGreetingS, CharCount + 1, 1)))
			Else
				' Only the low byte of &H4F comes from the greeting. The current EEPROMmsb(&H4F)
				' is kept as the high byte, so whatever else is stored there survives.
				EEPROM(LoopCounter) = Asc(Mid(ValidGreetingS, CharCount, 1)) + (256 * EEPROMmsb(LoopCounter))
			End If
			CalcEEPROMHL((LoopCounter))
			CharCount = CharCount + 2
		Next LoopCounter

		' *********************************************************************************
		' OPTIONS1 - OPTS1 = &H0 READ/WRITE
		
		'OPTS1		BIT 0	1=EURO DECIMAL
		'OPTS1		BIT 1	1=CLICK ON
		'OPTS1		BIT 2	1=SAVE CHANGES
		'OPTS1 	BIT 3	undefined
		'OPTS1 	BIT 4	3 BITS VOLUME SETTING
		'OPTS1 	BIT 5	3 BITS VOLUME SETTING
		'OPTS1 	BIT 6	3 BITS VOLUME SETTING
		'OPTS1 	BIT 7	3 BITS AUTO SCROLL SECONDS
		
		'OPTS1		BIT 8	3 BITS AUTO SCROLL SECONDS
		'OPTS1		BIT 9	3 BITS AUTO SCROLL SECONDS
		'OPTS1		BIT 10	1=QUICK START
		'OPTS1 	BIT 11	undefined
		'OPTS1 	BIT 12	undefined
		'OPTS1 	BIT 13	undefined
		'OPTS1 	BIT 14	undefined
		'OPTS1 	BIT 15	Undefined
		
		' Get Current Lo/Hi Byte Info for Options 1
		TempBytes = Inttobin(EEPROM(&H40))
		' Decimal to Value
		If AScrollSec.Text = "None" Then
			' "None" stores zero auto-scroll seconds in bits 7 to 9.
			BCount = 0
		Else
			' RVal parses the list text, and a negative result is clamped to 0 before it becomes
			' bits.
			BCount = RVal(AScrollSec.Text)
			If BCount < 0 Then
				BCount = 0
			End If
		End If
		
		' Convert to 3 Bits
		TempByte = Dectobin(BCount)
		' 3 Bytes from the Decimal Value
		TempBytes(7) = TempByte(0)
		' Only elements 0 to 2 of Dectobin's result are copied, so the field is three bits wide
		' and any higher bits are dropped.
		TempBytes(8) = TempByte(1)
		TempBytes(9) = TempByte(2)
		
		' The volume goes through the same three-bit conversion and lands in bits 4 to 6.
		TempByte = Dectobin(VolumetoNum(Volume.Text))
		' 3 Bytes from the Decimal Value
		TempBytes(4) = TempByte(0)
		TempBytes(5) = TempByte(1)
		TempBytes(6) = TempByte(2)
		
		' Each check box writes one bit directly. Bits 3 and 11 to 15 are left as they were read
		' from the stored word.
		TempBytes(0) = EuropeanDecimal.Checked
		TempBytes(1) = ClickON.Checked
		TempBytes(2) = SaveChanges.Checked
		TempBytes(10) = QuickStart.Checked
		
		' bintoint turns the 17-element array back into one word, and CalcEEPROMHL is then called
		' for that address.
		EEPROM(&H40) = bintoint(TempBytes)
		CalcEEPROMHL(&H40)

		
		' *********************************************************************************
		'	REGENMAXAMPS / REGENVSET - Address(&H41)

		EEPROMlsb(&H41) = System.Math.Abs(RVal(RegenMaxAmpsList.Text) * 2)
		' The regeneration current is stored in half-amp steps as a positive byte. For example,
		' "-12.5" becomes Abs(-25), which is 25. The change check negates the stored value again,
		' so it expects the list value to be negative.
		EEPROMmsb(&H41) = SupplyCutOffVoltstoNum(RegenVSetList.Text)
		' This word is built from its two bytes, so there is no CalcEEPROMHL call here.
		EEPROM(&H41) = CInt(EEPROMmsb(&H41) * 256 + EEPROMlsb(&H41))

		' *********************************************************************************
		'	ASCROLLSPD / ASCROLLDELAY1 - Address(&H52) READ/WRITE
		EEPROMlsb(&H52) = ScrollSPDtoVal(ScrollSPD.Text)
		' The one ScrollSPD selection drives the scroll speed, the first delay here, and the
		' second delay at &H53. Because of that, the three values cannot be chosen separately.
		EEPROMmsb(&H52) = ScrollDelay1toVal(ScrollSPD.Text)
		EEPROM(&H52) = CInt(EEPROMmsb(&H52) * 256 + EEPROMlsb(&H52))
		' *********************************************************************************
		'	ASCROLLDELAY2	/ NAMEL2SECVAL  - Address(&H53) READ/WRITE
		EEPROMlsb(&H53) = ScrollDelay2toVal(ScrollSPD.Text)
		' NameL2SecVal turns the NameL2Sec selection into a code that sits in the high byte next
		' to the second scroll delay.
		EEPROMmsb(&H53) = NameL2SecVal()
		EEPROM(&H53) = EEPROMmsb(&H53) * 256 + EEPROMlsb(&H53)
		' *********************************************************************************
		'	SUPPLYCLIMIT	SUPPLYCUTOFF - ADDRESS(&H54) READ/WRITE
		EEPROMlsb(&H54) = CInt(RVal(SupplyCLimitList.Text) * 2)
		' The supply current limit is also stored in half-amp units. For example, "7.5" becomes
		' 15, and the change check recovers Round(15 * 0.5, 1) = 7.5.
		EEPROMmsb(&H54) = SupplyCutOffVoltstoNum(SupplyCutOffList.Text)
		EEPROM(&H54) = CInt(EEPROMmsb(&H54) * 256 + EEPROMlsb(&H54))
		' *********************************************************************************
		'	OPTIONS2 - ADDRESS (&H55) READ/WRITE
		
		'OPTS2[0]		BIT 0	SETTING = 	TRUE	CELL %	(000.5V)
		'								FALSE	CELL %	(00.05V)
		'OPTS2[1]		BIT 1	QUIET CHARGING [ Newer Controllers Onlyl ]
		'OPTS2[2]		BIT 2	Open
		'OPTS2[3]		BIT 3	Open
		'OPTS2[4]		BIT 4	BatteryEnabled
		'OPTS2[5]		BIT 5	Undefined
		'OPTS2[6]		BIT 6	SHOW WARNDOD
		'OPTS2[7]		BIT 7	ENABLEREGEN
		'OPTS2[8]		BIT 8	CHOOSE SOURCE
		'OPTS2[9]		BIT 9	SUPPRESSUSEBANANAS
		'OPTS2[10]		BIT 10	TRUE	= XH/EH Wiring	<False = HXM WIRING>
		'OPTS2[11]		BIT 11	DISABLENETWORK
		'OPTS2[12]		BIT 12	UNDEFINED
		'OPTS2[13]		BIT 13	UNDEFINED
		'OPTS2[14]		BIT 14	UNDEFINED
		'OPTS2[15]		BIT 15	UNDEFINED
		
		TempBytes = Inttobin(EEPROM(&H55))
		
		' The first equals sign assigns and the second compares, so bit 0 is True only when
		' CellDecimals shows exactly "000V".
		TempBytes(0) = CellDecimals.Text = "000V"
		TempBytes(1) = QuietCharging.Checked
		TempBytes(4) = BatteryEnabled.Checked
		TempBytes(6) = WarnDOD.Checked
		TempBytes(7) = EnableRegen.Checked
		TempBytes(8) = ChooseSource.Checked
		TempBytes(9) = SuppressUseBananas.Checked
		' Bit 10 is set only for the exact text "XH/EH Wiring". Any other text clears it.
		TempBytes(10) = XHNodeWiring.Text = "XH/EH Wiring"
		TempBytes(11) = DisableNetwork.Checked

		' uses 1 word
		EEPROM(&H55) = bintoint(TempBytes)
		' The undefined OPTIONS2 bits (2, 3, 5 and 12 to 15) pass through unchanged from the
		' earlier Inttobin read.
		CalcEEPROMHL(&H55)
		' *********************************************************************************
		'	BEEPS	--> BEEPSTONUM(DONEBEEPS.TEXT) - ADDRESS(&H56) READ/WRITE
		EEPROMlsb(&H56) = BeepstoNum(DoneBeeps.Text)
		' Only the low byte is replaced, and the current EEPROMmsb(&H56) is kept as the high byte.
		EEPROM(&H56) = EEPROMmsb(&H56) * 256 + EEPROMlsb(&H56)
		' *********************************************************************************
		'	BATTERYCLIMIT	BATTERYCUTOFF - ADDRESS(&H57) READ/WRITE
		EEPROMlsb(&H57) = CInt(RVal(BatteryCLimitList.Text) * 2)
		' This uses the same half-amp scaling as the supply limit. For example, "10" becomes 20.
		' The cutoff voltage uses the same converter as the supply and regeneration fields.
		EEPROMmsb(&H57) = SupplyCutOffVoltstoNum(BatteryCutOffList.Text)
		EEPROM(&H57) = CInt(EEPROMmsb(&H57) * 256 + EEPROMlsb(&H57))
		' *********************************************************************************
		'	BATTERY TYPE --> BATTERYTYPETONUM(BATTERYTYPELIST.TEXT) - ADDRESS(&H58) READ/WRITE
		EEPROMlsb(&H58) = BatteryTypetoNum(BatteryTypeList.Text)
		' Only the low byte holds the battery type, and the high byte is kept from the stored
		' value.
		EEPROM(&H58) = EEPROMmsb(&H58) * 256 + EEPROMlsb(&H58)
		' *********************************************************************************
		
		TempByteVar = 0
		' The checksum adds the 29 words from &H40 to &H5C, including the greeting words. Words
		' &H5D and &H5E are not included, and the checksum word &H5F is outside the range.
		For LoopCounter = &H40 To &H5C Step 1
			TempByteVar = TempByteVar + EEPROM(LoopCounter)
			' The sum wraps to 16 bits after each addition. For example, 65530 + 20 = 65550
			' becomes 14. One subtraction is enough only while every word stays within 0 to 65535.
			If TempByteVar > 65535 Then
				TempByteVar = TempByteVar - 65536
			End If
		Next LoopCounter
		' The checksum is written after every field above, so it reflects the values just saved.
		EEPROM(&H5F) = CInt(TempByteVar)
		CalcEEPROMHL(&H5F)
		' The status label shows the checksum as hex with an "h" suffix.
		OptionsChecksumOUT.Text = "Checksum = " & InttoHex(EEPROM(&H5F)) & "h"
	End Sub
	
	''' <summary>
	''' Maps the NameL2Sec text to a byte code: "1 Sec" gives 2, "2 Sec" gives 3, "3 Sec" gives 4
	''' and "5 Sec" gives 6. Any other text, including an empty one, gives the default of 5.
	''' SaveOptions stores this code in the high byte of &amp;H53, and CheckOptionsChanged compares
	''' against it.
	''' </summary>
	Function NameL2SecVal() As Short
		
		NameL2SecVal = 5
		' Select Case True takes the first case whose comparison is True. Since the texts are
		' distinct, at most one case can match.
		Select Case True
			Case NameL2Sec.Text = "1 Sec"
				NameL2SecVal = 2
				
			Case NameL2Sec.Text = "2 Sec"
				NameL2SecVal = 3
				
			Case NameL2Sec.Text = "3 Sec"
				NameL2SecVal = 4
				
			Case NameL2Sec.Text = "5 Sec"
				NameL2SecVal = 6
		End Select
	End Function
	''' <summary>
	''' Sets PresetsChanged when any bit of any preset in PresetData differs from the snapshot in
	''' InitPresetData. Presets 1 to 75 are checked, and each covers 50 entries starting at PStart
	''' of that preset, with 16 bits per entry.
	''' </summary>
	Sub CheckPresetsChanged()
		Dim LoopCounter As Short
		Dim ByteCounter As Short
		Dim BitCounter As Short
		Dim HiCounter As Short
		PresetsChanged = False
		For LoopCounter = 1 To 75 Step 1
			' HiCounter marks the last of the 50 entries for this preset, from PStart to PStart +
			' 49.
			HiCounter = CShort(PStart(LoopCounter) + 49)
			For ByteCounter = PStart(LoopCounter) To HiCounter Step 1
				For BitCounter = 0 To 15 Step 1
					If PresetData(ByteCounter, BitCounter) <> InitPresetData(ByteCounter, BitCounter) Then
						' There is no early exit, so the whole table is scanned even after the
						' first difference. The result does not depend on where the difference is.
						PresetsChanged = True
					End If
				Next BitCounter
			Next ByteCounter
		Next LoopCounter
	End Sub
	''' <summary>
	''' Sets OptionsChanged when the controls differ from the EEPROM image, using the same addresses
	''' and converters as SaveOptions. Bit fields are compared bit by bit, so undefined bits never
	''' count as a change. Current limits are compared after converting the stored half-amp byte
	''' back to amps, and for regeneration the stored value is also negated. The checksum word is
	''' not compared.
	''' </summary>
	Sub CheckOptionsChanged()
		Dim LoopCounter As Short
		Dim ChrCounter As Short
		Dim TempByte(8) As Boolean
		Dim TempBytes(16) As Boolean
		
		Dim ValidGreetingS As String
		' The flag is cleared first, so it stays False when options have not been loaded.
		OptionsChanged = False
		' Before options are loaded, the EEPROM image does not reflect the device, so nothing is
		' compared.
		If OptionsLoaded Then
			
			' *********************************************************************************

			ValidGreetingS = ValidGreeting(GreetingL1.Text)

			ChrCounter = 1
			For LoopCounter = &H42 To &H49 Step 1
				' Each word is compared against the same two-character packing that SaveOptions
				' writes.
				If EEPROM(LoopCounter) <> Asc(Mid(ValidGreetingS, ChrCounter, 1)) + (256 * Asc(Mid(ValidGreetingS, ChrCounter + 1, 1))) Then
					OptionsChanged = True
				End If
				ChrCounter = ChrCounter + 2
			Next LoopCounter
			ValidGreetingS = ValidGreeting(GreetingL2.Text)
			ChrCounter = 1
			For LoopCounter = &H4A To &H4F Step 1
				If LoopCounter <> &H4F Then
					If EEPROM(LoopCounter) <> Asc(Mid(ValidGreetingS, ChrCounter, 1)) + (256 * Asc(Mid(ValidGreetingS, ChrCounter + 1, 1))) Then
						OptionsChanged = True
					End If
				Else
					' For the last greeting word, only the low byte is compared, because the high
					' byte does not come from the greeting.
					If EEPROMlsb(LoopCounter) <> Asc(Mid(ValidGreetingS, ChrCounter, 1)) Then
						OptionsChanged = True
					End If
				End If
				ChrCounter = ChrCounter + 2

			Next LoopCounter

			' *********************************************************************************

			'	OPTIONS1 - OPTS1 = &H0 READ/WRITE

			' Get Current Lo/Hi Byte Info for Options 1

			TempBytes = Inttobin(EEPROM(&H40))
			
			Dim BCount As Short
			
			' Decimal to Value
			If AScrollSec.Text = "None" Then
				BCount = 0
			Else
				' The clamp for "None" and negative values mirrors SaveOptions, so both methods
				' see the same three bits.
				BCount = RVal(AScrollSec.Text)
				If BCount < 0 Then
					BCount = 0
				End If
			End If
			
			' Convert to 3 Bits
			TempByte = Dectobin(BCount)
			' 3 Bytes from the Decimal Value
			If TempBytes(7) <> TempByte(0) Or TempBytes(8) <> TempByte(1) Or TempBytes(9) <> TempByte(2) Then OptionsChanged = True
			
			TempByte = Dectobin(VolumetoNum(Volume.Text))
			' 3 Bytes from the Decimal Value
			If TempBytes(4) <> TempByte(0) Or TempBytes(5) <> TempByte(1) Or TempBytes(6) <> TempByte(2) Then OptionsChanged = True

			' Comparing a stored bit with a check box value matches SaveOptions, which wrote
			' Checked directly into the bit.
			If TempBytes(1) <> ClickON.Checked Then OptionsChanged = True
			If TempBytes(0) <> EuropeanDecimal.Checked Then OptionsChanged = True
			If TempBytes(2) <> SaveChanges.Checked Then OptionsChanged = True
			If TempBytes(10) <> QuickStart.Checked Then OptionsChanged = True

			' *********************************************************************************
			'	REGENMAXAMPS / REGENVSET - Address(&H41)
			If RVal(RegenMaxAmpsList.Text) <> -System.Math.Round(EEPROMlsb(&H41) * 0.5, 1) Then OptionsChanged = True
			' The regeneration voltage byte is compared through the same SupplyCutOffVoltstoNum
			' mapping used when saving.
			If EEPROMmsb(&H41) <> SupplyCutOffVoltstoNum(RegenVSetList.Text) Then OptionsChanged = True
			' *********************************************************************************
			'	ASCROLLSPD / ASCROLLDELAY1 - Address(&H52) READ/WRITE
			If EEPROMlsb(&H52) <> ScrollSPDtoVal(ScrollSPD.Text) Then OptionsChanged = True
			' Both bytes of &H52 come from the one ScrollSPD text, so changing that selection can
			' flag both lines.
			If EEPROMmsb(&H52) <> ScrollDelay1toVal(ScrollSPD.Text) Then OptionsChanged = True

			' *********************************************************************************
			'	ASCROLLDELAY2	/ NAMEL2SECVAL  - Address(&H53) READ/WRITE
			If EEPROMlsb(&H53) <> ScrollDelay2toVal(ScrollSPD.Text) Then OptionsChanged = True
			' The high byte of &H53 is checked against NameL2SecVal, so unlisted texts compare as
			' the default 5.
			If EEPROMmsb(&H53) <> NameL2SecVal() Then OptionsChanged = True

			' *********************************************************************************
			'	SUPPLYCLIMIT	SUPPLYCUTOFF - ADDRESS(&H54) READ/WRITE
			If RVal(SupplyCLimitList.Text) <> System.Math.Round(EEPROMlsb(&H54) * 0.5, 1) Then OptionsChanged = True
			' The supply limit line above converts the stored byte back to amps. For example, 15
			' gives 7.5, which must equal RVal of the list text.
			If EEPROMmsb(&H54) <> SupplyCutOffVoltstoNum(SupplyCutOffList.Text) Then OptionsChanged = True
			' *********************************************************************************

			TempBytes = Inttobin(EEPROM(&H55))
			
			
			' The parentheses make the text test a Boolean before it is compared with the stored
			' bit.
			If TempBytes(0) <> (CellDecimals.Text = "000V") Then OptionsChanged = True
			If TempBytes(1) <> QuietCharging.Checked Then OptionsChanged = True
			If TempBytes(4) <> BatteryEnabled.Checked Then OptionsChanged = True
			If TempBytes(6) <> WarnDOD.Checked Then OptionsChanged = True
			If TempBytes(7) <> EnableRegen.Checked Then OptionsChanged = True
			If TempBytes(8) <> ChooseSource.Checked Then OptionsChanged = True
			If TempBytes(9) <> SuppressUseBananas.Checked Then OptionsChanged = True
			' The wiring bit is compared the same way, using a text test as in SaveOptions.
			If TempBytes(10) <> (XHNodeWiring.Text = "XH/EH Wiring") Then OptionsChanged = True
			If TempBytes(11) <> DisableNetwork.Checked Then OptionsChanged = True


			' *********************************************************************************
			'	BEEPS	--> BEEPSTONUM(DONEBEEPS.TEXT) - ADDRESS(&H56) READ/WRITE
			If EEPROMlsb(&H56) <> BeepstoNum(DoneBeeps.Text) Then OptionsChanged = True
			' *********************************************************************************
			'	BATTERYCLIMIT	BATTERYCUTOFF - ADDRESS(&H57) READ/WRITE
			If RVal(BatteryCLimitList.Text) <> System.Math.Round(EEPROMlsb(&H57) * 0.5, 1) Then OptionsChanged = True
			' For the battery fields, only the current limit and cutoff bytes are checked.
			If EEPROMmsb(&H57) <> SupplyCutOffVoltstoNum(BatteryCutOffList.Text) Then OptionsChanged = True
			' *********************************************************************************
			'	BATTERY TYPE --> BATTERYTYPETONUM(BATTERYTYPELIST.TEXT) - ADDRESS(&H58) READ/WRITE
			If EEPROMlsb(&H58) <> BatteryTypetoNum(BatteryTypeList.Text) Then OptionsChanged = True

			' *********************************************************************************
		End If
	End Sub

	''' <summary>
	''' Remembers the tab the user last selected, in LastPresetTab.
	''' </summary>
	Private Sub PresetTabs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetTabs.Click
		LastPresetTab = PresetTabs.SelectedTab
	End Sub
	
	Private Sub PresetTabs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetTabs.KeyPress
		' Typed characters on the tab strip are discarded by replacing them with Chr(0). The one
		' exception is when PackCapacityList has focus, so keys still reach that control.
		If Not PackCapacityList.Focused Then
			e.KeyChar = Chr(0)
		End If
	End Sub
	

	''' <summary>
	''' The error box gets every keystroke replaced with Chr(0), so users cannot type into it.
	''' </summary>
	Private Sub ErrorBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ErrorBox.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	''' <summary>
	''' This handler and every other Preset ShowList handler below do the same thing: they replace
	''' each typed character with Chr(0), so the lists cannot be edited from the keyboard.
	''' </summary>
	Private Sub Preset1ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset1ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset2ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset2ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset3ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset3ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset4ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset4ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset5ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset5ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset6ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset6ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset7ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset7ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset8ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset8ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset9ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset9ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub Preset10ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset10ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub Preset11ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset11ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub Preset12ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset12ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub Preset13ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset13ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset14ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset14ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub Preset15ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset15ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub Preset16ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset16ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub Preset17ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset17ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub Preset18ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset18ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub Preset19ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset19ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset20ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset20ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset21ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset21ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset22ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset22ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset23ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset23ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset24ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset24ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub Preset25ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset25ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	''' <summary>
	''' The PresetT ShowList handlers, T1 through T50, block typing in the same way as the numbered
	''' preset lists above.
	''' </summary>
	Private Sub PresetT1ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT1ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT2ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT2ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT3ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT3ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT4ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT4ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT5ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT5ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT6ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT6ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT7ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT7ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT8ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT8ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT9ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT9ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT10ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT10ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT11ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT11ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT12ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT12ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT13ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT13ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT14ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT14ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT15ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT15ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT16ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT16ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT17ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT17ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT18ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT18ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT19ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT19ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT20ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT20ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT21ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT21ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT22ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT22ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT23ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT23ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT24ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT24ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT25ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT25ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT26ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT26ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT27ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT27ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT28ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT28ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT29ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT29ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT30ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT30ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT31ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT31ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT32ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT32ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT33ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT33ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT34ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT34ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub PresetT35ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT35ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT36ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT36ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT37ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT37ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT38ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT38ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT39ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT39ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT40ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT40ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT41ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT41ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT42ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT42ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT43ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT43ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT44ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT44ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT45ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT45ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT46ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT46ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT47ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT47ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT48ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT48ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT49ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT49ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub PresetT50ShowList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT50ShowList.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub GreetingL2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GreetingL2.KeyPress
		
		' Once the trimmed text reaches 11 characters, any key other than backspace, Chr(8), is
		' discarded. This matches the 11 characters SaveOptions packs into words &H4A to &H4F.
		' RTrim means trailing spaces are not counted, and the test does not look at any selected
		' text being replaced.
		If Len(RTrim(sender.Text)) >= 11 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			' The status line explains why the key was dropped.
			WriteStatus("11 Characters Max")
		End If
		
	End Sub
	
	Private Sub GreetingL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GreetingL1.KeyPress
		' Sixteen characters fill the eight greeting words &H42 to &H49 that SaveOptions writes.
		If Len(RTrim(sender.Text)) >= 16 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			WriteStatus("16 Characters Max")
		End If
	End Sub
	
	Private Sub Preset1NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset1NameL1.KeyPress
		If Len(RTrim(sender.Text)) >= 28 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			WriteStatus("28 Characters Max")
		End If
		' NameL1KeyPressed is set on every key, including ones rejected by the length limit.
		NameL1KeyPressed = True
	End Sub
	
	Private Sub Preset2NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset2NameL1.KeyPress
		
		' This uses the same 28-character limit and backspace exception as the preset 1 handler.
		If Len(RTrim(sender.Text)) >= 28 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			WriteStatus("28 Characters Max")
		End If
		' The shared NameL1KeyPressed flag does not record which preset was typed into.
		NameL1KeyPressed = True
	End Sub
	
	Private Sub Preset3NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset3NameL1.KeyPress
		
		' This is the same length rule, applied to preset 3's name.
		If Len(RTrim(sender.Text)) >= 28 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			WriteStatus("28 Characters Max")
		End If
		NameL1KeyPressed = True
	End Sub
	
	Private Sub Preset4NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset4NameL1.KeyPress
		
		' This is the same length rule, applied to preset 4's name.
		If Len(RTrim(sender.Text)) >= 28 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			WriteStatus("28 Characters Max")
		End If
		NameL1KeyPressed = True
	End Sub
	
	Private Sub Preset5NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset5NameL1.KeyPress
		
		' This is the same length rule, applied to preset 5's name.
		If Len(RTrim(sender.Text)) >= 28 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			WriteStatus("28 Characters Max")
		End If
		NameL1KeyPressed = True
	End Sub
	
	Private Sub Preset6NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset6NameL1.KeyPress
		
		' This is the same length rule, applied to preset 6's name.
		If Len(RTrim(sender.Text)) >= 28 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			WriteStatus("28 Characters Max")
		End If
		NameL1KeyPressed = True
	End Sub
	
	Private Sub Preset7NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset7NameL1.KeyPress
		
		' This is the same length rule, applied to preset 7's name.
		If Len(RTrim(sender.Text)) >= 28 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			WriteStatus("28 Characters Max")
		End If
		NameL1KeyPressed = True
	End Sub
	
	Private Sub Preset8NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset8NameL1.KeyPress
		
		' This is the same length rule, applied to preset 8's name, and the flag is then set as in
		' the other handlers.
		If Len(RTrim(sender.Text)) >= 28 And e.KeyChar <> Chr(8) Then
			e.KeyChar = Chr(0)
			WriteStatus("28 Characters Max")
		End If
		NameL1KeyPressed = True
	End Sub
	
End Class
