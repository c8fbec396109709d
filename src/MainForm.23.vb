Option Strict Off
Option Explicit On

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one value covers every MainForm instance. The T preset name boxes read it on each
    ''' key press, so a change takes effect on the next key.
    ''' </summary>
    Public Shared ShowDeveloper As Boolean
    ''' <summary>
    ''' Set by every first-name key press, whether the key was kept, blocked or was Backspace. It is
    ''' one flag for all presets, so it shows that some name was edited, not which one.
    ''' </summary>
    Private NameL1KeyPressed As Boolean

    ''' <summary>
    ''' Caps the first name line of preset 9 at 28 characters. The length is checked before the key
    ''' lands, so 27 characters accept one more key and 28 block the next. Backspace is always let
    ''' through so a full name can still be shortened.
    ''' </summary>
    Private Sub Preset9NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset9NameL1.KeyPress
        ' RTrim means trailing spaces are not counted: 26 letters plus 4 spaces measure 26, so
        ' further keys are still accepted. And does not short-circuit, so sender.Text is always
        ' read, and with Option Strict Off that read is resolved at run time. The check ignores
        ' any selection, so at 28 characters typing over selected text is blocked too.
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            ' Replacing the key with the null character keeps it out of the text box, so the text
            ' stays at its current length.
            e.KeyChar = Chr(0)
            ' WriteStatus runs once for every blocked key, so holding a key down at the limit
            ' calls it on each repeat. Accepted keys and Backspace never call it, and nothing here
            ' reports when the name drops back under 28.
            WriteStatus("28 Characters Max")
        End If
        ' Placed after the If, so a blocked key still counts as an edit.
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' The handlers for presets 10 through 25 below repeat the preset 9 rule exactly. A change to
    ''' the limit or the message has to be made in each of them.
    ''' </summary>
    Private Sub Preset10NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset10NameL1.KeyPress
        ' For example, a name of 28 letters and a typed "x" gives 28 >= 28 and a key that is not
        ' Backspace, so the key is blocked. The same name with Backspace makes the second term
        ' False, so the key passes and leaves 27 characters.
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            ' Only Backspace is exempt, so any other character that reaches KeyPress at the limit
            ' is replaced as well, control characters included.
            e.KeyChar = Chr(0)
            ' The status text carries no preset number, so it reads the same whichever box raised
            ' it.
            WriteStatus("28 Characters Max")
        End If
        ' The flag is set even when the box is empty and the key is Backspace, so it can be True
        ' while no text changed.
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' Handles binds this method to Preset11NameL1 alone, so sender is always that box and its Text
    ''' is the value measured.
    ''' </summary>
    Private Sub Preset11NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset11NameL1.KeyPress
        ' Comparison operators bind tighter than Not in Visual Basic, so Not applies to the whole
        ' test. The term therefore means "the key is not Backspace", not a negation of KeyChar.
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' Only trailing spaces are trimmed. Two leading spaces plus 26 letters measure 28 and block
    ''' the next key, while 26 letters followed by two spaces measure 26.
    ''' </summary>
    Private Sub Preset12NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset12NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            ' A box holding only spaces measures 0 after RTrim, so it accepts keys whatever its
            ' raw length.
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' If the box already holds more than 28 characters, for example 31 letters put there by code,
    ''' every key but Backspace is blocked. Four Backspaces bring it to 27, and the next typed key
    ''' is accepted again.
    ''' </summary>
    Private Sub Preset13NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset13NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' Delete and the arrow keys raise no KeyPress event, so they never reach this test. Delete can
    ''' shorten the name without setting NameL1KeyPressed.
    ''' </summary>
    Private Sub Preset14NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset14NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    Private Sub Preset15NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset15NameL1.KeyPress
        ' e.KeyChar is a Char and vbBack is a String. With Option Strict Off the comparison
        ' converts between them, and both hold character code 8, so Backspace matches.
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' The test has to run in KeyPress because replacing KeyChar here keeps the character from ever
    ''' entering the text. Any later event would see the text already lengthened.
    ''' </summary>
    Private Sub Preset16NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset16NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' This handler reads only its own box, and no other field of preset 17 is measured.
    ''' </summary>
    Private Sub Preset17NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset17NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' The body names no control and reads only sender, so its text is the same in every handler
    ''' from preset 9 to 25.
    ''' </summary>
    Private Sub Preset18NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset18NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    Private Sub Preset19NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset19NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' An empty box measures 0, so the first key typed is always accepted and the flag becomes
    ''' True.
    ''' </summary>
    Private Sub Preset20NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset20NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' Len counts UTF-16 code units, so a character outside the Basic Multilingual Plane counts as
    ''' 2 toward the 28.
    ''' </summary>
    Private Sub Preset21NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset21NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' A key typed at 27 characters is accepted without any message. The status stays unchanged
    ''' until a 29th key is attempted.
    ''' </summary>
    Private Sub Preset22NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset22NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    Private Sub Preset23NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset23NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    Private Sub Preset24NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset24NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' This is the last of the fixed-limit handlers. Unlike the T presets below, no checkbox or
    ''' shared setting turns this limit off.
    ''' </summary>
    Private Sub Preset25NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preset25NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = True
    End Sub
    ''' <summary>
    ''' Preset T1 applies the limit only while AdvancedProperties is checked and ShowDeveloper is
    ''' True. With either one off, keys pass through unchecked and the name can grow past 28
    ''' characters.
    ''' </summary>
    Private Sub PresetT1NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT1NameL1.KeyPress
        ' Every term is evaluated each time, since And does not short-circuit, so the text length
        ' is read even when the developer options are off.
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            ' For example, with a 40-character name, AdvancedProperties checked and ShowDeveloper
            ' True, a typed key makes all four terms True and is blocked. With AdvancedProperties
            ' unchecked, the same key is accepted and the name grows to 41.
            e.KeyChar = Chr(0)
            ' All four terms must be True, so this message appears only with both developer
            ' options on. With either one off, a long name gets no status message.
            WriteStatus("28 Characters Max")
        End If
        ' Assigns rather than sets, so a key press made with developer options off clears a True
        ' left by earlier edits in any preset, including presets 9 to 25.
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    ''' <summary>
    ''' The handlers for T2 through T27 below (T27's also serves T28 to T50) repeat the T1 rule
    ''' exactly, including the flag assignment that can clear NameL1KeyPressed.
    ''' </summary>
    Private Sub PresetT2NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT2NameL1.KeyPress
        ' AdvancedProperties.Checked is read on each key press, so checking the box applies the
        ' limit from the next key. Text already typed is left as it is, even past 28.
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        ' The two Booleans combine with And into one Boolean, so with both options on, every key
        ' sets the flag True, whether it was blocked or not.
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    ''' <summary>
    ''' ShowDeveloper is Shared, so setting it on any MainForm changes this check on every open
    ''' form. AdvancedProperties belongs to this form alone.
    ''' </summary>
    Private Sub PresetT3NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT3NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        ' With either option off, the flag ends False even though the key was accepted and the
        ' text changed.
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT4NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT4NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    ''' <summary>
    ''' Backspace passes in both modes. In developer mode it still sets the flag True, and otherwise
    ''' it sets it False.
    ''' </summary>
    Private Sub PresetT5NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT5NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT6NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT6NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT7NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT7NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT8NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT8NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT9NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT9NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    ''' <summary>
    ''' A name longer than 28 typed while developer options were off starts being blocked as soon as
    ''' both are turned on. From then on only Backspace is accepted until the name measures 27.
    ''' </summary>
    Private Sub PresetT10NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT10NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT11NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT11NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT12NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT12NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT13NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT13NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT14NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT14NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    ''' <summary>
    ''' Trailing spaces are ignored here as in presets 9 to 25, so in developer mode 28 letters
    ''' followed by spaces still block the next key.
    ''' </summary>
    Private Sub PresetT15NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT15NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT16NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT16NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT17NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT17NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT18NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT18NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT19NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT19NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    ''' <summary>
    ''' The order of key presses across boxes decides the flag. An edit in preset 12 followed by a
    ''' key in T20 with options off leaves it False.
    ''' </summary>
    Private Sub PresetT20NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT20NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT21NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT21NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT22NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT22NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT23NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT23NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT24NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT24NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    Private Sub PresetT25NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT25NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    ''' <summary>
    ''' This is the last single-box T handler. The one below covers the remaining boxes together.
    ''' </summary>
    Private Sub PresetT26NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT26NameL1.KeyPress
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            WriteStatus("28 Characters Max")
        End If
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub
    ''' <summary>
    ''' Handles lists T27 through T50, 24 boxes in all. Sender is whichever of them raised the
    ''' event, so the length test measures that box, and any box added to the list gets the same
    ''' rule.
    ''' </summary>
    Private Sub PresetT27NameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetT27NameL1.KeyPress, _
        PresetT28NameL1.KeyPress, PresetT29NameL1.KeyPress, PresetT30NameL1.KeyPress, PresetT31NameL1.KeyPress, PresetT32NameL1.KeyPress, PresetT33NameL1.KeyPress, PresetT34NameL1.KeyPress, PresetT35NameL1.KeyPress, PresetT36NameL1.KeyPress, PresetT37NameL1.KeyPress, PresetT38NameL1.KeyPress, PresetT39NameL1.KeyPress, _
        PresetT40NameL1.KeyPress, PresetT41NameL1.KeyPress, PresetT42NameL1.KeyPress, PresetT43NameL1.KeyPress, PresetT44NameL1.KeyPress, PresetT45NameL1.KeyPress, PresetT46NameL1.KeyPress, PresetT47NameL1.KeyPress, PresetT48NameL1.KeyPress, PresetT49NameL1.KeyPress, PresetT50NameL1.KeyPress
        ' For example, in developer mode, T35 holding 28 characters blocks a typed key while T40
        ' holding 10 accepts one, though both run through this method.
        If Len(RTrim(sender.Text)) >= 28 And Not e.KeyChar = vbBack And AdvancedProperties.Checked And ShowDeveloper Then
            e.KeyChar = Chr(0)
            ' The status message does not say which of the 24 boxes was full.
            WriteStatus("28 Characters Max")
        End If
        ' The flag is shared with every other preset box, so the last key pressed in any of them,
        ' here or above, decides its value.
        NameL1KeyPressed = AdvancedProperties.Checked And ShowDeveloper
    End Sub

End Class
