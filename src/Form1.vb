' Runs the built-in image servicing and system file check commands in a console window, one per
' button, and switches between two menu layouts by hiding and showing groups of controls. All
' commands go through one shared Process whose program is set once at load; each handler only
' changes its Arguments and then calls Go. Go blocks until the console is closed, so each command
' finishes before the next click is handled. Chosen file paths are kept in Inputfile and
' Outputfile between clicks, which the image export needs because its file picking and its run
' happen in separate handlers.
Public Class Form1
    Private Inputfile As String
    Private Outputfile As String
    ''' <summary>
    ''' Switch appended to every RestoreHealth command. Its leading space separates it from the
    ''' previous argument. The default matches CheckBox1, which starts checked, and
    ''' CheckBox1_CheckedChanged keeps the two in step afterwards.
    ''' </summary>
    Private LimitAccess As String = " /LimitAccess"
    ''' <summary>
    ''' Shared by every handler and reused for each run. It is created once and never replaced.
    ''' </summary>
    Private ReadOnly Proc As New Process()

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToScreen()
        ' Sets the starting layout to the main menu.
        ShowMainMenu()
        With Proc.StartInfo
            ' /k in each argument string keeps the console open after the command ends, so its
            ' output stays readable. Handlers set only Arguments, so these settings stay the same
            ' for every run.
            .FileName = "cmd.exe"
            .UseShellExecute = True
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ShowMainMenu()
        Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Cleanup-Image /CheckHealth")
        Go()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ShowMainMenu()
        Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Cleanup-Image /ScanHealth")
        Go()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ShowMainMenu()
        ' Only opens the restore source choices. The command itself runs from Button6, Button7 or
        ' Button8.
        GroupBox1.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ShowMainMenu()
        Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Cleanup-Image /AnalyzeComponentStore")
        Go()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ShowMainMenu()
        GroupBox4.Show()
        ' Keeps the StartComponentCleanup box fixed. Button16 always sends that switch whatever
        ' the box shows.
        CheckBox2.Enabled = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Cleanup-Image /RestoreHealth" + LimitAccess)
        Go()
        ' Go returns only after the console closes, so the group stays on screen until then.
        GroupBox1.Hide()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim objOpenFileDialog As New OpenFileDialog With {
            .Title = "Open File",
            .Multiselect = False,
            .DefaultExt = "wim",
            .Filter = "wim Files|*.wim"
        }
        If (objOpenFileDialog.ShowDialog() = DialogResult.OK) Then
            ' Quotes keep a path with spaces as one argument.
            Inputfile = """" + objOpenFileDialog.FileName + """"
            ' For example, D:\sources\install.wim with index 2 and LimitAccess on gives
            ' /source:wim:"D:\sources\install.wim":2 /LimitAccess. CStr turns the Decimal 2 into
            ' "2", and the control allows 1 to 9.
            Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Cleanup-Image /RestoreHealth /source:wim:" + Inputfile + ":" + CStr(NumericUpDown1.Value) + LimitAccess)
            Go()
        End If
        ' Runs whether or not a file was chosen, so cancelling also closes the group.
        GroupBox1.Hide()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim objOpenFileDialog As New OpenFileDialog With {
            .Title = "Open File",
            .Multiselect = False,
            .DefaultExt = "esd",
            .Filter = "esd Files|*.esd"
        }
        If (objOpenFileDialog.ShowDialog() = DialogResult.OK) Then
            Inputfile = """" + objOpenFileDialog.FileName + """"
            ' Built like the wim source, but with the esd: prefix.
            Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Cleanup-Image /RestoreHealth /source:esd:" + Inputfile + ":" + CStr(NumericUpDown1.Value) + LimitAccess)
            Go()
        End If
        GroupBox1.Hide()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ShowMainMenu()
        Proc.StartInfo.Arguments = ("/k Sfc /ScanNow")
        Go()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Returns to the main menu before the dialog opens, so cancelling leaves the main menu
        ' showing.
        ShowMainMenu()
        Dim objOpenFileDialog As New OpenFileDialog With {
            .Title = "Open File",
            .Multiselect = False,
            .DefaultExt = "cab",
            .Filter = "cab Files|*.cab"
        }
        If (objOpenFileDialog.ShowDialog() = DialogResult.OK) Then
            Inputfile = """" + objOpenFileDialog.FileName + """"
            Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Add-Package /PackagePath:" + Inputfile)
            Go()
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ShowMenu2()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim objOpenFileDialog As New OpenFileDialog With {
            .Title = "Open File",
            .Multiselect = False,
            .DefaultExt = "wim;esd",
            .Filter = "wim;esd Files|*.wim;*.esd"
        }
        If (objOpenFileDialog.ShowDialog() = DialogResult.OK) Then
            Inputfile = """" + objOpenFileDialog.FileName + """"
            ' The extension is read from the raw path, not from the quoted Inputfile. Only "esd"
            ' and "ESD" pick Get-WimInfo; any other ending, including mixed case such as "Esd",
            ' goes to Get-ImageInfo.
            Dim s As String = Strings.Right(objOpenFileDialog.FileName, 3)
            If s = "esd" Or s = "ESD" Then
                Proc.StartInfo.Arguments = ("/k Dism.exe /Get-WimInfo /WimFile:" + Inputfile)
                Else Proc.StartInfo.Arguments = ("/k Dism.exe /Get-ImageInfo /Imagefile:" + Inputfile)
            End If
            Go()
            End If
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' These controls are hidden even if a dialog below is cancelled.
        GroupBox2.Hide()
        Button12.Hide()
        Dim objOpenFileDialog As New OpenFileDialog With {
            .Title = "Open File",
            .Multiselect = False,
            .DefaultExt = "esd",
            .Filter = "esd Files|*.esd"
        }
        If (objOpenFileDialog.ShowDialog() = DialogResult.OK) Then
            Inputfile = """" + objOpenFileDialog.FileName + """"
            ' Opens only after a source was chosen. Cancelling either dialog leaves Button14
            ' hidden, so no export can start without both paths.
            Dim objSaveFileDialog As New SaveFileDialog With {
            .Title = "Save File",
            .FileName = "Install.wim",
            .DefaultExt = "wim",
            .Filter = "wim Files|Install.wim"
        }
            If (objSaveFileDialog.ShowDialog() = DialogResult.OK) Then
                Outputfile = """" + objSaveFileDialog.FileName + """"
                Button15.Hide()
                ' The export waits for Button14, so the user can set the index in GroupBox7 first.
                Button14.Show()
                GroupBox7.Show()

            End If
        End If
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Uses the Inputfile and Outputfile saved by Button13 and the index from NumericUpDown2 (1
        ' to 9). Index 3 gives /SourceIndex:3.
        Proc.StartInfo.Arguments = ("/k Dism.exe /export-image /SourceImageFile:" + Inputfile + " /SourceIndex:" + CStr(NumericUpDown2.Value) + " /DestinationImageFile:" + Outputfile + " /Compress:Max /CheckIntegrity")
        Go()
        ' Runs only after the console closes, and then returns to the main menu.
        ShowMainMenu()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ShowMainMenu()
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' The three reserved storage buttons sit in GroupBox2, which only ShowMenu2 makes visible, so
        ' they do not change the layout.
        Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Get-ReservedStorageState")
        Go()
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Set-ReservedStorageState /State:Enabled")
        Go()
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Set-ReservedStorageState /State:Disabled")
        Go()
    End Sub

    ''' <summary>
    ''' Runs Proc with its current Arguments. WaitForExit blocks the form until the console window
    ''' is closed, because /k keeps cmd running. Close frees the finished run's resources before the
    ''' shared object is started again.
    ''' </summary>
    Private Sub Go()
        Proc.Start()
        Proc.WaitForExit()
        Proc.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The empty string drops the switch, so RestoreHealth may also use Windows Update sources.
        If CheckBox1.Checked Then
            LimitAccess = " /LimitAccess"
        Else LimitAccess = ""
        End If
    End Sub

    ''' <summary>
    ''' Main menu layout. It hides every sub-panel and both menu-2 navigation buttons, then shows
    ''' the Online, Other and Menu 2 controls. Selecting PictureBox1 moves focus off the button that
    ''' was clicked.
    ''' </summary>
    Private Sub ShowMainMenu()
        PictureBox1.Select()
        Button14.Hide()
        Button15.Hide()
        GroupBox1.Hide()
        GroupBox2.Hide()
        GroupBox4.Hide()
        GroupBox6.Hide()
        GroupBox7.Hide()
        GroupBox3.Show()
        Button11.Show()
        GroupBox5.Show()
    End Sub
    ''' <summary>
    ''' Menu 2 layout, the mirror of ShowMainMenu. It shows the offline image and reserved storage groups
    ''' plus the Main Menu button, and hides the Online and Other groups. Button14 stays hidden
    ''' until Button13 has collected both paths.
    ''' </summary>
    Private Sub ShowMenu2()
        GroupBox1.Hide()
        GroupBox2.Show()
        Button12.Show()
        GroupBox3.Hide()
        Button11.Hide()
        GroupBox5.Hide()
        GroupBox6.Show()
        Button14.Hide()
        Button15.Show()
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        ' Warns only when the box is checked; unchecking shows nothing.
        If CheckBox3.Checked Then
            MessageBox.Show("Using the /ResetBase switch with the /StartComponentCleanup parameter of DISM.exe on a running version of Windows 10 removes all superseded versions of every component in the component store." & vbCrLf & vbCrLf & "All existing service packs and updates cannot be uninstalled after this command is completed. This will not block the uninstallation of future service packs or updates.")
        End If
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' /ResetBase is added only when CheckBox3 is checked. StartComponentCleanup is always
        ' sent.
        If CheckBox3.Checked Then
            Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Cleanup-Image /StartComponentCleanup /ResetBase")
        Else
            Proc.StartInfo.Arguments = ("/k Dism.exe /Online /Cleanup-Image /StartComponentCleanup")
        End If
        Go()
        End Sub
    End Class
