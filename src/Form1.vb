''' <summary>
''' Guides the user through a fixed three-step sequence that edits an INI settings file and then
''' starts an external program. The first-step buttons (1, 2, 7, 10, 11) each write one hdlnr value
''' and unlock only the server buttons allowed for that choice. The server buttons (5, 6, 9) then
''' write DefaultWebServer, lock both earlier groups and unlock the launch buttons (3, 4). Button8
''' restores the starting layout and is the only way back to the first step once a server is chosen.
''' The order matters because Button5 picks its server by reading back the hdlnr value written in
''' the first step.
''' </summary>
Public Class Form1
    Dim appo, appo2 As String
    Dim appo3, appo4 As Boolean
    ''' <summary>
    ''' Sets the starting layout: only the first-step buttons are enabled and white, while the
    ''' server buttons start disabled and grey.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        appo3 = False
        appo4 = False
        Button1.BackColor = Color.White
        Button2.BackColor = Color.White
        Button7.BackColor = Color.White
        Button10.BackColor = Color.White
        Button11.BackColor = Color.White
        Button5.BackColor = Color.LightGray
        Button6.BackColor = Color.LightGray
        Button9.BackColor = Color.LightGray
        Button1.Enabled = True
        Button2.Enabled = True
        Button7.Enabled = True
        Button10.Enabled = True
        Button11.Enabled = True
        ' The launch buttons stay disabled until a server button has been clicked.
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Button9.Enabled = False

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Each first-step handler writes a fixed hdlnr value and then reads the same key back from
        ' the file.
        appo2 = IniWrite("C:\cross2\install.ini", "Settings", "hdlnr", "949", False)
        appo = IniRead("C:\cross2\install.ini", "Settings", "hdlnr", "", False)
        appo3 = False
        ' Green marks the current choice. The other first-step buttons turn grey but stay enabled,
        ' so the user can still change the choice before picking a server.
        Button1.BackColor = ColorTranslator.FromHtml("#00ff00")
        Button2.BackColor = Color.LightGray
        Button7.BackColor = Color.LightGray
        Button10.BackColor = Color.LightGray
        Button11.BackColor = Color.LightGray
        ' Button1's value is the only one that unlocks all three server buttons.
        Button5.Enabled = True
        Button6.Enabled = True
        Button9.Enabled = True
        Button5.BackColor = Color.White
        Button6.BackColor = Color.White
        Button9.BackColor = Color.White
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        appo2 = IniWrite("C:\cross2\install.ini", "Settings", "hdlnr", "635", False)
        appo = IniRead("C:\cross2\install.ini", "Settings", "hdlnr", "", False)
        appo3 = False
        Button2.BackColor = ColorTranslator.FromHtml("#00ff00")
        Button1.BackColor = Color.LightGray
        Button7.BackColor = Color.LightGray
        Button10.BackColor = Color.LightGray
        Button11.BackColor = Color.LightGray
        Button5.Enabled = True
        Button6.Enabled = True
        ' Button2 allows Button5 and Button6, but not Button9.
        Button9.Enabled = False
        Button5.BackColor = Color.White
        Button6.BackColor = Color.White
        Button9.BackColor = Color.LightGray
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        appo2 = IniWrite("C:\cross2\install.ini", "Settings", "hdlnr", "384", False)
        appo = IniRead("C:\cross2\install.ini", "Settings", "hdlnr", "", False)
        appo3 = False
        Button7.BackColor = ColorTranslator.FromHtml("#00ff00")
        Button1.BackColor = Color.LightGray
        Button2.BackColor = Color.LightGray
        Button10.BackColor = Color.LightGray
        Button11.BackColor = Color.LightGray
        Button5.Enabled = True
        ' Button7, like Button10 and Button11, allows only Button5.
        Button6.Enabled = False
        Button9.Enabled = False
        Button5.BackColor = Color.White
        Button6.BackColor = Color.LightGray
        Button9.BackColor = Color.LightGray
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        appo2 = IniWrite("C:\cross2\install.ini", "Settings", "hdlnr", "81000", False)
        appo = IniRead("C:\cross2\install.ini", "Settings", "hdlnr", "", False)
        appo3 = False
        Button10.BackColor = ColorTranslator.FromHtml("#00ff00")
        Button1.BackColor = Color.LightGray
        Button2.BackColor = Color.LightGray
        Button7.BackColor = Color.LightGray
        Button11.BackColor = Color.LightGray
        Button5.Enabled = True
        Button6.Enabled = False
        Button9.Enabled = False
        Button5.BackColor = Color.White
        Button6.BackColor = Color.LightGray
        Button9.BackColor = Color.LightGray
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Locks the first step so that hdlnr cannot change after a server is chosen until Button8
        ' resets the form.
        Button1.Enabled = False
        Button2.Enabled = False
        Button7.Enabled = False
        Button10.Enabled = False
        Button11.Enabled = False
        appo = IniRead("C:\cross2\install.ini", "Settings", "hdlnr", "", False)
        ' The branch depends on the hdlnr value in the file at this moment, not on which button
        ' was clicked. For example, after Button7 writes 384 the first branch is taken; after
        ' Button1 writes 949 or Button2 writes 635 the Else branch is taken.
        If appo = "81000" Or appo = "384" Or appo = "651" Then
            appo2 = IniWrite("C:\cross2\install.ini", "Settings", "DefaultWebServer", "10.112.220.121", False)
        Else
            appo2 = IniWrite("C:\cross2\install.ini", "Settings", "DefaultWebServer", "10.112.220.49", False)
        End If
        appo = IniRead("C:\cross2\install.ini", "Settings", "DefaultWebServer", "", False)
        ' Yellow marks the chosen server. All three server buttons are disabled, so
        ' DefaultWebServer is written once per pass through the steps.
        Button5.BackColor = ColorTranslator.FromHtml("#ffff00")
        Button6.BackColor = Color.LightGray
        Button9.BackColor = Color.LightGray
        Button5.Enabled = False
        Button6.Enabled = False
        Button9.Enabled = False
        ' Only now can either launch mode be started.
        Button3.Enabled = True
        Button4.Enabled = True
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button1.Enabled = False
        Button2.Enabled = False
        Button7.Enabled = False
        Button10.Enabled = False
        Button11.Enabled = False
        appo = IniRead("C:\cross2\install.ini", "Settings", "hdlnr", "", False)
        ' Unlike Button5, this write does not depend on hdlnr. Button6 is reachable only after
        ' Button1 or Button2.
        appo2 = IniWrite("C:\cross2\install.ini", "Settings", "DefaultWebServer", "10.112.220.37", False)
        appo = IniRead("C:\cross2\install.ini", "Settings", "DefaultWebServer", "", False)
        Button6.BackColor = ColorTranslator.FromHtml("#ffff00")
        Button5.BackColor = Color.LightGray
        Button9.BackColor = Color.LightGray
        Button5.Enabled = False
        Button6.Enabled = False
        Button9.Enabled = False
        Button3.Enabled = True
        Button4.Enabled = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Disables every earlier step but leaves both launch buttons enabled, so the program can
        ' be started again, in either mode, with the same settings.
        Button1.Enabled = False
        Button2.Enabled = False
        Button7.Enabled = False
        Button10.Enabled = False
        Button11.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Button9.Enabled = False
        ' Shell starts the program with the NGE mode argument and returns without waiting for it
        ' to finish.
        Shell("c:\cross2\xstart.exe NGE")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Button1.Enabled = False
        Button2.Enabled = False
        Button7.Enabled = False
        Button10.Enabled = False
        Button11.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Button9.Enabled = False
        ' This is the same launch as Button3, but with the TWE mode argument.
        Shell("c:\cross2\xstart.exe TWE")
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Resets only the buttons, to the same layout as Form1_Load. The values already written to
        ' the INI file stay in place until a first-step button overwrites them.
        Button1.BackColor = Color.White
        Button2.BackColor = Color.White
        Button5.BackColor = Color.LightGray
        Button6.BackColor = Color.LightGray
        Button9.BackColor = Color.LightGray
        Button7.BackColor = Color.White
        Button10.BackColor = Color.White
        Button11.BackColor = Color.White
        Button1.Enabled = True
        Button2.Enabled = True
        Button7.Enabled = True
        Button10.Enabled = True
        Button11.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Button9.Enabled = False
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Button1.Enabled = False
        Button2.Enabled = False
        Button7.Enabled = False
        Button10.Enabled = False
        Button11.Enabled = False
        appo = IniRead("C:\cross2\install.ini", "Settings", "hdlnr", "", False)
        ' Button9 is reachable only after Button1, because no other first-step handler enables it.
        appo2 = IniWrite("C:\cross2\install.ini", "Settings", "DefaultWebServer", "10.112.220.32", False)
        appo = IniRead("C:\cross2\install.ini", "Settings", "DefaultWebServer", "", False)
        Button9.BackColor = ColorTranslator.FromHtml("#ffff00")
        Button6.BackColor = Color.LightGray
        Button5.BackColor = Color.LightGray
        Button5.Enabled = False
        Button6.Enabled = False
        Button9.Enabled = False
        Button3.Enabled = True
        Button4.Enabled = True
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' 651 is one of the three values that send Button5 to its first branch.
        appo2 = IniWrite("C:\cross2\install.ini", "Settings", "hdlnr", "651", False)
        appo = IniRead("C:\cross2\install.ini", "Settings", "hdlnr", "", False)
        appo3 = False
        Button11.BackColor = ColorTranslator.FromHtml("#00ff00")
        Button2.BackColor = Color.LightGray
        Button7.BackColor = Color.LightGray
        Button10.BackColor = Color.LightGray
        Button1.BackColor = Color.LightGray
        Button5.Enabled = True
        Button6.Enabled = False
        Button9.Enabled = False
        Button5.BackColor = Color.White
        Button6.BackColor = Color.LightGray
        Button9.BackColor = Color.LightGray
    End Sub
End Class
