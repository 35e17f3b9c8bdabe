''' <summary>
''' Edits the user's preferences, all kept as values under one registry key in HKEY_CURRENT_USER. On
''' load, the form copies the stored flags and the Grub version code into four check boxes and three
''' radio buttons. ButtonX2 writes the controls back to the same key and closes, while ButtonX1
''' closes without writing. The two handlers share only the key and value names, so a name changed
''' in one must change in the other.
''' </summary>
Public Class settings

    Private Sub settings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Missing values read as the string "0" and convert to False. Saved Booleans come back as
        ' "True"/"False" strings.
        Dim f As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "ShowFolder", "0")
        Dim c As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "ShowCmd", "0")
        Dim s As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "SelectTheme", "0")
        CheckBox4.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "ShowDrive", "0")
        ' Always starts at the first item, GRLDR.
        ComboBox1.SelectedIndex = 0
        CheckBox1.Checked = f
        CheckBox2.Checked = c
        ' SelectTheme is stored inverted. A checked CheckBox3 saves "False", and on the next load
        ' s is False, so Not s checks the box again.
        CheckBox3.Checked = Not s
        ' Grub maps 1, 2, 3 to versions 0.4.4, 0.4.5b, 0.4.6a. Any other value leaves the designer
        ' default, 0.4.6a.
        Dim grub As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "Grub", "3")
        Select Case grub
            Case 1
                RadioButton2.Checked = True
            Case 2
                RadioButton3.Checked = True
            Case 3
                RadioButton4.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Any edits made on the form are dropped, since nothing is written.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonX1.Click
        Me.Close()
    End Sub

    Private Sub ButtonX2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonX2.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "ShowFolder", CheckBox1.Checked)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "ShowCmd", CheckBox2.Checked)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "SelectTheme", Not CheckBox3.Checked)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "ShowDrive", CheckBox4.Checked)
        ' The value is stored as the zero-based list index, not the item text.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "Boot", ComboBox1.SelectedIndex)
        ' Writes the code of the first checked version. If none is checked, the stored Grub stays
        ' unchanged.
        Select Case True
            Case RadioButton2.Checked
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "Grub", 1)
            Case RadioButton3.Checked
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "Grub", 2)
            Case RadioButton4.Checked
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "Grub", 3)
        End Select
        ' The message box appears after the form has closed. It tells the user to restart the
        ' program for the changes to take effect.
        Me.Close()
        MsgBox("Для того, чтобы изменения вступили в силу, пожалуйста перезапустите программу", vbInformation)
    End Sub


End Class
