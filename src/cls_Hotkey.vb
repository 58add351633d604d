''' <summary>
''' Registers and unregisters system-wide hotkeys for a form through the user32 RegisterHotKey and
''' UnregisterHotKey functions, which make the form's window receive WM_HOTKEY messages carrying the
''' registration ID. RegisterAHotkey turns a modifier name and a key name into a KeyModifier flag
''' value and a virtual-key code. Numpad digits and named special keys are registered under the
''' caller's ID plus 10, while letters and top-row digits use the ID as given. A single digit key
''' name therefore produces two registrations, and a handler can tell them apart by ID.
''' </summary>
Public Class cls_Hotkey

    'CONSTANTS  
    Public Const WM_HOTKEY As Integer = &H312

    'ENUMERATION  
    Public Enum KeyModifier
        None = 0
        Alt = &H1
        Control = &H2
        ''' <summary>
        ''' Modifier flags combine by OR: ControlAlt is Control (2) plus Alt (1) = 3, and
        ''' ControlShift is Control (2) plus Shift (4) = 6.
        ''' </summary>
        ControlAlt = &H3
        Shift = &H4
        Winkey = &H8
        ControlShift = &H6
    End Enum

    'DECLARATIONS  
    Declare Function RegisterHotKey Lib "user32" _
    (ByVal hwnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer

    Declare Function UnregisterHotKey Lib "user32" _
    (ByVal hwnd As IntPtr, ByVal id As Integer) As Integer

    Public Shared Sub RegisterAHotkey(ByRef sourceForm As Form, ByVal hotkeyID As Integer, ByVal triggerKey As String, ByVal selectedModifier As String)

        Dim ModReg As KeyModifier
        ' Any modifier name other than the three matched below, including Nothing, keeps this
        ' Control+Alt value.
        ModReg = KeyModifier.ControlAlt 'default 

        Select Case selectedModifier
            Case "CTRL"
                ModReg = KeyModifier.Control
            Case "CTRL + ALT"
                ModReg = KeyModifier.ControlAlt
            Case "CTRL + SHIFT"
                ModReg = KeyModifier.ControlShift
        End Select

        'if we are using any of Numpad: 1,2,3,4,5,6,7,8,9,0, then register special key number for them, so that they don't interfere with normal key number.
        Select Case triggerKey
            Case "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"
                ' Numpad virtual keys run upward from Keys.NumPad0 (96), so "7" gives 7 + 96 =
                ' 103, which is NumPad7.
                RegisterHotKey(sourceForm.Handle, hotkeyID + 10, ModReg, CInt(Val(triggerKey) + Keys.NumPad0))
        End Select

        '========================REGISTER SPECIAL KEY HOTKEYS==================================================
        Select Case triggerKey
            Case "+"
                RegisterHotKey(sourceForm.Handle, hotkeyID + 10, ModReg, Keys.Add)
            Case "-"
                RegisterHotKey(sourceForm.Handle, hotkeyID + 10, ModReg, Keys.Subtract)
            Case "Backspace"
                RegisterHotKey(sourceForm.Handle, hotkeyID + 10, ModReg, Keys.Back)
            Case "Enter"
                RegisterHotKey(sourceForm.Handle, hotkeyID + 10, ModReg, Keys.Enter)
            Case "Up Arrow"
                RegisterHotKey(sourceForm.Handle, hotkeyID + 10, ModReg, Keys.Up)
            Case "Down Arrow"
                RegisterHotKey(sourceForm.Handle, hotkeyID + 10, ModReg, Keys.Down)
            Case "Left Arrow"
                RegisterHotKey(sourceForm.Handle, hotkeyID + 10, ModReg, Keys.Left)
            Case "Right Arrow"
                RegisterHotKey(sourceForm.Handle, hotkeyID + 10, ModReg, Keys.Right)
        End Select

        '========================REGISTER LETTER AND NUMBER HOTKEY SET ==================================================
        Dim asciiCode As Integer = If(Len(triggerKey) = 1, Asc(triggerKey), 0)
        If asciiCode >= 65 AndAlso asciiCode <= 90 Then
            RegisterHotKey(sourceForm.Handle, hotkeyID, ModReg, Asc(triggerKey.ToUpper))
        ElseIf asciiCode >= 48 AndAlso asciiCode <= 57 Then
            RegisterHotKey(sourceForm.Handle, hotkeyID, ModReg, Asc(triggerKey.ToUpper))
        End If

    End Sub

    ''' <summary>
    ''' Removes only the registration under this exact ID; numpad and special-key registrations sit
    ''' under the ID plus 10.
    ''' </summary>
    Public Shared Sub UnregisterAHotkey(ByRef sourceForm As Form, ByVal hotkeyID As Integer)
        UnregisterHotKey(sourceForm.Handle, hotkeyID)
    End Sub

End Class
